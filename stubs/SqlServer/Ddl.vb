' A stand-in for SQL Server, written for GalroNex: CREATE, ALTER, DROP and TRUNCATE in PostgreSQL terms.
' Column names keep their T-SQL spelling in PostgreSQL column comments (the result names of SELECT *).

Module Ddl
    ''' <summary>
    ''' Turns tokenized T-SQL DDL into PostgreSQL statements: Translate reads the verb and object
    ''' kind, then builds the statement list itself or through CreateTable, AlterTable and
    ''' Definition, with COMMENT ON statements carrying the T-SQL table and column names; procedures
    ''' are kept as text rows in tsql.procs.
    ''' </summary>
    Private ReadOnly Storage As New HashSet(Of String)("CLUSTERED NONCLUSTERED ASC DESC ROWGUIDCOL".Split(" "c))

    Function Translate(t As List(Of Tok), s As Session, x As Translator) As List(Of String)
        Dim verb = t(0).Upper
        Dim i = 1
        Dim unique = False
        While i < t.Count AndAlso t(i).IsWord("UNIQUE", "CLUSTERED", "NONCLUSTERED")
            If t(i).IsWord("UNIQUE") Then unique = True
            i += 1
        End While
        If i >= t.Count Then Throw New TsqlException(102, "Incorrect syntax near '" & t(0).Text & "'.")
        Dim what = t(i).Text.ToUpperInvariant()
        If what = "PROC" Then what = "PROCEDURE"
        Dim nameAt = i + 1
        Select Case verb & " " & what
            Case "CREATE TABLE" : Return CreateTable(t, nameAt, x)
            Case "CREATE TYPE"
                Dim name = LastName(t, nameAt)
                Dim fromAt = t.FindIndex(Function(k) k.IsWord("FROM"))
                If fromAt < 0 Then Throw New TsqlException(102, "Incorrect syntax near 'TYPE'.")
                Dim typeToks = t.GetRange(fromAt + 1, t.Count - fromAt - 1).Where(Function(k) Not k.IsWord("NULL", "NOT")).ToList()
                Return New List(Of String) From {"CREATE DOMAIN " & Quote(name) & " AS " & Translator.MapType(typeToks, True)}
            Case "CREATE INDEX"
                Dim name = LastName(t, nameAt)
                Dim onAt = t.FindIndex(nameAt, Function(k) k.IsWord("ON"))
                Dim tableEnd = Translator.NameEnd(t, onAt + 1)
                ' CLUSTERED, NONCLUSTERED, ASC and DESC are dropped from the key columns, so a
                ' DESC key is built ascending here, unlike SQL Server, which keeps each column's
                ' sort order.
                Dim cols = t(tableEnd).Items.Where(Function(k) Not Storage.Contains(k.Upper)).ToList()
                Return New List(Of String) From {"CREATE " & If(unique, "UNIQUE ", "") & "INDEX " & Quote(name) & " ON " &
                    Quote(t(tableEnd - 1).Text) & " (" & Render(cols.Select(Function(k) If(k.IsName, New Tok(TK.Raw, Quote(k.Text)), k)).ToList()) & ")"}
            Case "CREATE VIEW", "ALTER VIEW"
                Dim name = LastName(t, nameAt)
                Dim asAt = t.FindIndex(nameAt, Function(k) k.IsWord("AS"))
                Dim tr = x.Translate(t.GetRange(asAt + 1, t.Count - asAt - 1))
                Dim r As New List(Of String) From {"CREATE OR REPLACE VIEW " & Quote(name) & " AS " & tr.Sql}
                If verb = "ALTER" Then r.Insert(0, "DROP VIEW IF EXISTS " & Quote(name))
                If tr.Names IsNot Nothing Then
                    For Each n In tr.Names.Where(Function(k) Not String.IsNullOrEmpty(k))
                        r.Add("COMMENT ON COLUMN " & Quote(name) & "." & Quote(n) & " IS '" & n.Replace("'", "''") & "'")
                    Next
                End If
                Return r
            Case "CREATE PROCEDURE", "ALTER PROCEDURE"
                Dim name = LastName(t, nameAt)
                Dim body = Render(t).Replace("'", "''")
                If verb = "ALTER" Then body = "CREATE" & body.Substring(5)
                ' ALTER here inserts the procedure when none exists, whereas SQL Server raises an
                ' error for ALTER PROCEDURE on a missing procedure.
                Return New List(Of String) From {"INSERT INTO tsql.procs VALUES ('" & s.CurrentSchema.Replace("'", "''") & "', '" &
                    name.ToLowerInvariant().Replace("'", "''") & "', '" & body & "')" &
                    If(verb = "ALTER", " ON CONFLICT (schema_name, name) DO UPDATE SET body = excluded.body", "")}
            Case "DROP PROCEDURE"
                ' Dropping a procedure that does not exist deletes no row and gives no error here,
                ' whereas SQL Server raises an error.
                Return New List(Of String) From {"DELETE FROM tsql.procs WHERE schema_name = '" & s.CurrentSchema.Replace("'", "''") &
                    "' AND name = '" & LastName(t, nameAt).ToLowerInvariant().Replace("'", "''") & "'"}
            Case "CREATE DATABASE" : Return s.CreateDatabaseSql(t(nameAt).Text)
            Case "DROP DATABASE" : Return s.DropDatabaseSql(t(nameAt).Text)
            Case "DROP TABLE", "DROP VIEW", "DROP TYPE", "DROP INDEX"
                Dim kind = If(what = "TYPE", "DOMAIN", what)
                Dim r As New List(Of String)
                Dim ifExists = nameAt + 1 < t.Count AndAlso t(nameAt).IsWord("IF") AndAlso t(nameAt + 1).IsWord("EXISTS")
                If ifExists Then nameAt += 2
                For Each part In Translator.SplitCommas(t.GetRange(nameAt, t.Count - nameAt))
                    ' DROP INDEX table.index and DROP INDEX index ON table both name the index.
                    Dim nm = If(what = "INDEX" AndAlso part.Count > 2 AndAlso part(1).IsWord("ON"), part(0).Text, part(part.Count - 1).Text)
                    r.Add("DROP " & kind & If(ifExists, " IF EXISTS ", " ") & Quote(nm))
                Next
                Return r
            Case "TRUNCATE TABLE"
                Return New List(Of String) From {"TRUNCATE TABLE " & Quote(LastName(t, nameAt)) & " RESTART IDENTITY"}
            Case "ALTER TABLE" : Return AlterTable(t, nameAt, x)
        End Select
        Throw New TsqlException(102, "The stand-in does not take " & verb & " " & what & ".")
    End Function

    Private Function LastName(t As List(Of Tok), i As Integer) As String
        Return t(Translator.NameEnd(t, i) - 1).Text
    End Function

    Private Function CreateTable(t As List(Of Tok), nameAt As Integer, x As Translator) As List(Of String)
        Dim nameEnd = Translator.NameEnd(t, nameAt)
        Dim table = t(nameEnd - 1).Text
        If nameEnd >= t.Count OrElse t(nameEnd).Kind <> TK.Group Then Throw New TsqlException(102, "Incorrect syntax near '" & table & "'.")
        Dim defs As New List(Of String)
        Dim comments As New List(Of String)
        For Each d In Translator.SplitCommas(t(nameEnd).Items)
            If d.Count = 0 Then Continue For
            defs.Add(Definition(d, table, x, comments))
        Next
        Dim r As New List(Of String) From {"CREATE TABLE " & Quote(table) & " (" & String.Join(", ", defs) & ")",
            "COMMENT ON TABLE " & Quote(table) & " IS '" & table.Replace("'", "''") & "'"}
        r.AddRange(comments)
        Return r
    End Function

    Private Function AlterTable(t As List(Of Tok), nameAt As Integer, x As Translator) As List(Of String)
        Dim nameEnd = Translator.NameEnd(t, nameAt)
        Dim table = t(nameEnd - 1).Text
        Dim i = nameEnd
        If i + 1 < t.Count AndAlso t(i).IsWord("WITH") Then i += 2
        Dim head = "ALTER TABLE " & Quote(table) & " "
        Dim comments As New List(Of String)
        Dim r As New List(Of String)
        If i < t.Count AndAlso t(i).IsWord("ADD") Then
            For Each d In Translator.SplitCommas(t.GetRange(i + 1, t.Count - i - 1))
                ' ADD [CONSTRAINT name] DEFAULT value FOR column is a column default in PostgreSQL.
                Dim forAt = d.FindIndex(Function(k) k.IsWord("FOR"))
                Dim defAt = d.FindIndex(Function(k) k.IsWord("DEFAULT"))
                If forAt > defAt AndAlso defAt >= 0 AndAlso forAt + 1 < d.Count Then
                    r.Add(head & "ALTER COLUMN " & Quote(d(forAt + 1).Text) & " SET DEFAULT " & x.Expression(d.GetRange(defAt + 1, forAt - defAt - 1)))
                    Continue For
                End If
                Dim def = Definition(d, table, x, comments)
                r.Add(head & "ADD " & If(d(0).IsWord("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK"), "", "COLUMN ") & def)
            Next
        ElseIf i + 2 < t.Count AndAlso t(i).IsWord("ALTER") AndAlso t(i + 1).IsWord("COLUMN") Then
            Dim col = Quote(t(i + 2).Text)
            Dim rest = t.GetRange(i + 3, t.Count - i - 3)
            Dim notNull = rest.Exists(Function(k) k.IsWord("NOT"))
            Dim typeToks = rest.Where(Function(k) Not k.IsWord("NULL", "NOT")).ToList()
            r.Add(head & "ALTER COLUMN " & col & " TYPE " & Translator.MapType(typeToks, True) & ", ALTER COLUMN " & col & If(notNull, " SET", " DROP") & " NOT NULL")
        ElseIf i + 1 < t.Count AndAlso t(i).IsWord("DROP") Then
            For Each d In Translator.SplitCommas(t.GetRange(i + 1, t.Count - i - 1))
                Dim isColumn = d(0).IsWord("COLUMN")
                Dim isConstraint = d(0).IsWord("CONSTRAINT")
                ' A name with neither COLUMN nor CONSTRAINT is dropped as a column here; in SQL
                ' Server the CONSTRAINT keyword is optional, so a bare name there is a constraint.
                r.Add(head & "DROP " & If(isConstraint, "CONSTRAINT ", "COLUMN ") & Quote(d(d.Count - 1).Text))
            Next
        Else
            Throw New TsqlException(102, "The stand-in does not take this ALTER TABLE.")
        End If
        r.AddRange(comments)
        Return r
    End Function

    ''' <summary>A column or table constraint of CREATE TABLE / ALTER TABLE ADD.</summary>
    Private Function Definition(d As List(Of Tok), table As String, x As Translator, comments As List(Of String)) As String
        Dim sb As New StringBuilder
        Dim i = 0
        If Not d(0).IsWord("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK") Then
            Dim col = d(0).Text
            i = 1
            Dim typeToks As New List(Of Tok)
            ' Computed columns raise error 102 here, whereas SQL Server accepts a column defined
            ' as name AS expression.
            If i < d.Count AndAlso d(i).IsWord("AS") Then Throw New TsqlException(102, "Computed columns are not supported by the stand-in.")
            While i < d.Count AndAlso typeToks.Count < 2 AndAlso (typeToks.Count = 0 OrElse d(i).Kind = TK.Group)
                typeToks.Add(d(i)) : i += 1
            End While
            sb.Append(Quote(col)).Append(" ").Append(Translator.MapType(typeToks, True))
            comments.Add("COMMENT ON COLUMN " & Quote(table) & "." & Quote(col) & " IS '" & col.Replace("'", "''") & "'")
        End If
        While i < d.Count
            Dim k = d(i)
            i += 1
            Select Case k.Upper
                Case "IDENTITY"
                    Dim seed = "1", inc = "1"
                    If i < d.Count AndAlso d(i).Kind = TK.Group Then
                        Dim a = Translator.SplitCommas(d(i).Items)
                        seed = Render(a(0)) : If a.Count > 1 Then inc = Render(a(1))
                        i += 1
                    End If
                    sb.Append(" GENERATED BY DEFAULT AS IDENTITY (START WITH " & seed & " INCREMENT BY " & inc & ")")
                Case "NOT" : sb.Append(" NOT")
                Case "NULL" : sb.Append(" NULL")
                Case "DEFAULT"
                    Dim e As New List(Of Tok) From {d(i)}
                    i += 1
                    If (e(0).Kind = TK.Word OrElse e(0).Kind = TK.Op) AndAlso i < d.Count AndAlso (d(i).Kind = TK.Group OrElse d(i).Kind = TK.Num) Then e.Add(d(i)) : i += 1
                    sb.Append(" DEFAULT ").Append(x.Expression(e))
                Case "CONSTRAINT"
                    sb.Append(" CONSTRAINT ").Append(Quote(d(i).Text)) : i += 1
                Case "PRIMARY" : sb.Append(" PRIMARY KEY") : i += 1
                Case "UNIQUE" : sb.Append(" UNIQUE")
                Case "FOREIGN" : sb.Append(" FOREIGN KEY") : i += 1
                Case "REFERENCES"
                    sb.Append(" REFERENCES ").Append(Quote(d(Translator.NameEnd(d, i) - 1).Text))
                    i = Translator.NameEnd(d, i)
                Case "CHECK"
                    sb.Append(" CHECK (").Append(x.Expression(d(i).Items)).Append(")") : i += 1
                Case "ON"
                    ' ON [PRIMARY] (a filegroup) goes; ON DELETE/UPDATE actions of a foreign key stay.
                    If i < d.Count AndAlso d(i).IsWord("DELETE", "UPDATE") Then
                        sb.Append(" ON ").Append(d(i).Upper) : i += 1
                        While i < d.Count AndAlso d(i).Kind = TK.Word AndAlso d(i).IsWord("CASCADE", "NO", "ACTION", "SET", "NULL", "DEFAULT")
                            sb.Append(" ").Append(d(i).Upper) : i += 1
                        End While
                    Else
                        i += 1
                    End If
                Case "WITH"
                    ' WITH FILLFACTOR = n or WITH (options): storage only.
                    If i < d.Count AndAlso d(i).Kind = TK.Group Then
                        i += 1
                    Else
                        While i < d.Count AndAlso (d(i).IsWord("FILLFACTOR") OrElse d(i).IsOp("=") OrElse d(i).Kind = TK.Num) : i += 1 : End While
                    End If
                ' The collation name is skipped, so the column takes PostgreSQL's default
                ' collation for its type, unlike SQL Server, which applies the named collation.
                Case "COLLATE", "TEXTIMAGE_ON" : i += 1
                Case Else
                    If k.Kind = TK.Group Then
                        ' The column list of a key: ASC/DESC go.
                        sb.Append(" (").Append(String.Join(", ", Translator.SplitCommas(k.Items).Select(Function(c) Quote(c.First(Function(z) z.IsName).Text)))).Append(")")
                    ElseIf Not Storage.Contains(k.Upper) Then
                        Throw New TsqlException(102, "Incorrect syntax near '" & k.Text & "'.")
                    End If
            End Select
        End While
        Return sb.ToString().TrimStart()
    End Function
End Module
