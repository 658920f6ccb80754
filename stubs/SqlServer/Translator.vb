' A stand-in for SQL Server, written for GalroNex: translates T-SQL statements into PostgreSQL.
' Names are case-insensitive in T-SQL, so every name goes to PostgreSQL quoted in lower case;
' the spellings the query wrote are kept to name the result columns as SQL Server would.

''' <summary>A statement translated for PostgreSQL, with what the result columns are to be called.</summary>
Class Translation
    Public Sql As String
    ''' <summary>Names of the select list, "" for an unnamed expression, Nothing for a star.</summary>
    Public Names As List(Of String)
    ''' <summary>Lower-case name to the spelling the query wrote.</summary>
    Public Spellings As New Dictionary(Of String, String)
    ''' <summary>Bare '' items of UNION branches, by select-list position: T-SQL makes them what the other branches are.</summary>
    Public Blanks As New List(Of BlankItem)
    Public Toks As List(Of Tok)
    ''' <summary>TDS current-command code for the DONE token (SELECT C1, INSERT C3, DELETE C4, UPDATE C5).</summary>
    Public CurCmd As Integer
End Class

''' <summary>A bare '' in a UNION branch: its select-list position, its token and the tokens of its UNION.</summary>
Class BlankItem
    Public Position As Integer
    Public Marker As Tok
    Public Union As List(Of Tok)
End Class

''' <summary>What the translator needs to know from its session.</summary>
Interface ITranslationContext
    Function Variable(name As String) As Tok
    Function SystemVariable(name As String) As String
    Function TableColumns(table As String) As List(Of KeyValuePair(Of String, String))
End Interface

Class Translator
    Private ReadOnly _ctx As ITranslationContext
    Private _tr As Translation

    Private Shared ReadOnly Hints As New HashSet(Of String)(
        "NOLOCK READUNCOMMITTED UPDLOCK ROWLOCK PAGLOCK TABLOCK TABLOCKX HOLDLOCK READPAST XLOCK INDEX NOEXPAND READCOMMITTED REPEATABLEREAD SERIALIZABLE FASTFIRSTROW FORCESEEK".Split(" "c))
    Private Shared ReadOnly ClauseEnd As New HashSet(Of String)(
        "FROM INTO WHERE GROUP HAVING ORDER UNION EXCEPT INTERSECT OPTION FOR".Split(" "c))
    Private Shared ReadOnly Renamed As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"ISNULL", "tsql.isnull"}, {"GETDATE", "tsql.getdate"}, {"SYSDATETIME", "tsql.getdate"}, {"LEN", "tsql.len"},
        {"CHARINDEX", "tsql.charindex"}, {"YEAR", "tsql.year"}, {"MONTH", "tsql.month"}, {"DAY", "tsql.day"},
        {"SPACE", "tsql.space"}, {"REPLICATE", "tsql.replicate"}, {"NEWID", "gen_random_uuid"}, {"ISNUMERIC", "tsql.isnumeric"},
        {"DATALENGTH", "octet_length"}, {"ROUND", "tsql.round"}, {"OBJECT_ID", "tsql.object_id"}, {"CHAR", "chr"},
        {"NCHAR", "chr"}, {"UNICODE", "ascii"}, {"STR", "tsql.str"}, {"LEFT", "tsql.left"}, {"RIGHT", "tsql.right"},
        {"SCOPE_IDENTITY", "tsql.identity"}, {"DB_NAME", "tsql.db_name"}, {"USER_NAME", "tsql.user_name"}, {"SUSER_SNAME", "tsql.user_name"}}

    Sub New(ctx As ITranslationContext)
        _ctx = ctx
    End Sub

    ''' <summary>Translates one DML statement (SELECT, INSERT, UPDATE, DELETE, WITH).</summary>
    Public Function Translate(toks As List(Of Tok)) As Translation
        _tr = New Translation
        Dim list = Prepare(toks)
        Lexer.CollectSpellings(list, _tr.Spellings)
        Select Case list(0).Upper
            Case "INSERT" : _tr.CurCmd = &HC3 : list = InsertStmt(list)
            Case "UPDATE" : _tr.CurCmd = &HC5 : list = UpdateStmt(list)
            Case "DELETE" : _tr.CurCmd = &HC4 : list = DeleteStmt(list)
            Case "SELECT", "WITH" : _tr.CurCmd = &HC1 : list = Xlate(list, True)
            Case Else : list = Xlate(list, False)
        End Select
        _tr.Toks = list
        _tr.Sql = Render(list)
        Return _tr
    End Function

    ''' <summary>Translates an expression (IF conditions, SET @v = ..., defaults).</summary>
    Public Function Expression(toks As List(Of Tok)) As String
        _tr = New Translation
        Return Render(Xlate(Prepare(toks), False))
    End Function

    ' ---------------------------------------------------------------- preparation

    ''' <summary>Puts variables in as literals, drops dbo., table hints and COLLATE, joins db..table.</summary>
    Private Function Prepare(toks As List(Of Tok)) As List(Of Tok)
        Dim r As New List(Of Tok)
        For i = 0 To toks.Count - 1
            Dim t = toks(i)
            If t.Kind = TK.Var Then
                If t.Text.StartsWith("@@") Then
                    r.Add(New Tok(TK.Raw, _ctx.SystemVariable(t.Text.Substring(2).ToUpperInvariant())))
                Else
                    r.Add(_ctx.Variable(t.Text))
                End If
            ElseIf (t.Kind = TK.Word OrElse t.Kind = TK.QIdent) AndAlso t.Text.Equals("dbo", StringComparison.OrdinalIgnoreCase) AndAlso
                   i + 1 < toks.Count AndAlso toks(i + 1).Kind = TK.Dot Then
                i += 1
            ElseIf t.Kind = TK.Dot AndAlso i + 1 < toks.Count AndAlso toks(i + 1).Kind = TK.Dot Then
                ' db..table: the schema part is left out.
            ElseIf t.IsWord("WITH") AndAlso i + 1 < toks.Count AndAlso IsHintGroup(toks(i + 1)) Then
                ' Table hints such as WITH (NOLOCK) are skipped here, and a bare hint group right
                ' after a name is dropped by the next branch. So no hint takes effect, unlike SQL
                ' Server, which applies the locking or index behaviour the hint asks for.
                i += 1
            ElseIf t.Kind = TK.Group AndAlso IsHintGroup(t) AndAlso i > 0 AndAlso toks(i - 1).IsName Then
            ElseIf t.IsWord("COLLATE") AndAlso i + 1 < toks.Count Then
                ' COLLATE and the collation name after it are dropped, so the expression keeps its
                ' own collation, unlike SQL Server, which applies the named collation to it.
                i += 1
            ElseIf t.Kind = TK.Group Then
                r.Add(New Tok(TK.Group, t.Text, Prepare(t.Items)))
            Else
                r.Add(t)
            End If
        Next
        Return r
    End Function

    Private Shared Function IsHintGroup(t As Tok) As Boolean
        Return t.Kind = TK.Group AndAlso t.Items.Count > 0 AndAlso t.Items(0).Kind = TK.Word AndAlso Hints.Contains(t.Items(0).Upper)
    End Function

    ' ---------------------------------------------------------------- expressions and SELECT

    ''' <summary>Translates a token list: SELECT blocks, functions, names; top marks the statement's own SELECT.</summary>
    Private Function Xlate(list As List(Of Tok), top As Boolean) As List(Of Tok)
        Dim blanks = _tr.Blanks.Count
        list = Selects(list, top)
        Dim r As New List(Of Tok)
        For k = blanks To _tr.Blanks.Count - 1
            _tr.Blanks(k).Union = r
        Next
        For i = 0 To list.Count - 1
            Dim t = list(i)
            Dim nxt = If(i + 1 < list.Count, list(i + 1), Nothing)
            Select Case t.Kind
                Case TK.Group
                    r.Add(New Tok(TK.Group, "", Xlate(t.Items, False)))
                Case TK.QIdent
                    r.Add(New Tok(TK.Raw, Quote(t.Text)))
                Case TK.Op
                    r.Add(If(t.Text = "^", New Tok(TK.Op, "#"), t))
                Case TK.Word
                    Dim u = t.Upper
                    If nxt IsNot Nothing AndAlso nxt.Kind = TK.Group AndAlso (Not Keywords.Contains(u) OrElse u = "LEFT" OrElse u = "RIGHT") AndAlso
                       Not (i > 0 AndAlso list(i - 1).IsWord("AS", "JOIN", "INTO", "FROM", "UPDATE", "TABLE")) Then
                        r.AddRange(FunctionCall(t, nxt))
                        i += 1
                    ElseIf u = "CURRENT_TIMESTAMP" Then
                        r.Add(New Tok(TK.Raw, "tsql.getdate()"))
                    ElseIf Keywords.Contains(u) Then
                        r.Add(New Tok(TK.Raw, u))
                    Else
                        r.Add(New Tok(TK.Raw, Quote(t.Text)))
                    End If
                Case Else
                    r.Add(t)
            End Select
        Next
        Return r
    End Function

    Private Function FunctionCall(name As Tok, args As Tok) As List(Of Tok)
        Dim u = name.Upper
        Dim parts = SplitCommas(args.Items)
        Select Case u
            Case "CAST"
                Dim asAt = args.Items.FindLastIndex(Function(x) x.IsWord("AS"))
                If asAt < 0 Then Throw New TsqlException(102, "Incorrect syntax near 'CAST'.")
                Return Convert(args.Items.GetRange(asAt + 1, args.Items.Count - asAt - 1), args.Items.GetRange(0, asAt), Nothing)
            Case "CONVERT"
                If parts.Count < 2 Then Throw New TsqlException(174, "The convert function requires 2 to 3 arguments.")
                Return Convert(parts(0), parts(1), If(parts.Count > 2, parts(2), Nothing))
            Case "DATEADD", "DATEDIFF", "DATEPART", "DATENAME"
                If parts.Count < 2 Then Throw New TsqlException(174, "The " & u.ToLowerInvariant() & " function requires more arguments.")
                Dim rest As New List(Of Tok) From {New Tok(TK.Str, DatePart(parts(0)))}
                For k = 1 To parts.Count - 1
                    rest.Add(New Tok(TK.Comma, ",")) : rest.AddRange(parts(k))
                Next
                Return CallFn("tsql." & u.ToLowerInvariant(), rest)
            Case "COUNT"
                Return CallFn("tsql.count", args.Items)
        End Select
        Dim pgName As String = Nothing
        If Not Renamed.TryGetValue(name.Text, pgName) Then
            pgName = name.Text.ToLowerInvariant()
            If Not Text.RegularExpressions.Regex.IsMatch(pgName, "^[a-z_][a-z0-9_]*$") Then pgName = Quote(pgName)
        End If
        Return CallFn(pgName, args.Items)
    End Function

    Private Function CallFn(pgName As String, args As List(Of Tok)) As List(Of Tok)
        Return New List(Of Tok) From {New Tok(TK.Raw, pgName), New Tok(TK.Group, "", Xlate(args, False))}
    End Function

    Private Shared Function DatePart(toks As List(Of Tok)) As String
        Dim p = If(toks.Count = 1, toks(0).Text.ToLowerInvariant(), "")
        Select Case p
            Case "yy", "yyyy", "year" : Return "year"
            Case "qq", "q", "quarter" : Return "quarter"
            Case "mm", "m", "month" : Return "month"
            Case "dy", "y", "dayofyear" : Return "dayofyear"
            Case "dd", "d", "day" : Return "day"
            Case "wk", "ww", "week" : Return "week"
            Case "dw", "w", "weekday" : Return "weekday"
            Case "hh", "hour" : Return "hour"
            Case "mi", "n", "minute" : Return "minute"
            Case "ss", "s", "second" : Return "second"
            Case "ms", "millisecond" : Return "millisecond"
        End Select
        ' Only the dateparts listed above are accepted. Microsecond, nanosecond, TZoffset and
        ' ISO_WEEK, which SQL Server takes, raise error 155 here.
        Throw New TsqlException(155, "'" & Render(toks) & "' is not a recognized datepart option.")
    End Function

    ''' <summary>CAST and CONVERT, with T-SQL's conversions ('' is 0 or 1900-01-01, bit text is 0/1, date styles).</summary>
    Private Function Convert(typeToks As List(Of Tok), expr As List(Of Tok), style As List(Of Tok)) As List(Of Tok)
        Dim pgType = MapType(typeToks, False)
        Dim baseName = typeToks(0).Text.ToLowerInvariant()
        Dim x = Xlate(expr, False)
        Dim fn As String = Nothing
        Select Case baseName
            Case "datetime", "smalldatetime", "datetime2", "date"
                If style IsNot Nothing Then
                    x.Add(New Tok(TK.Comma, ",")) : x.AddRange(Xlate(style, False))
                    fn = "tsql.todate"
                Else
                    fn = "tsql.dt"
                End If
            Case "int", "integer", "smallint", "tinyint", "bigint", "money", "smallmoney"
                If Not (expr.Count = 1 AndAlso expr(0).Kind = TK.Num) Then fn = "tsql.num"
            Case "varchar", "nvarchar", "char", "nchar", "text", "ntext", "sysname"
                If style IsNot Nothing Then x.Add(New Tok(TK.Comma, ",")) : x.AddRange(Xlate(style, False))
                fn = "tsql.tostr"
        End Select
        Dim inner = If(fn Is Nothing, x, New List(Of Tok) From {New Tok(TK.Raw, fn), New Tok(TK.Group, "", x)})
        inner.Add(New Tok(TK.Raw, "AS " & pgType))
        Return New List(Of Tok) From {New Tok(TK.Raw, "CAST"), New Tok(TK.Group, "", inner)}
    End Function

    ''' <summary>A T-SQL type as PostgreSQL spells it; ddl gives the case-insensitive collation to strings.</summary>
    Public Shared Function MapType(toks As List(Of Tok), ddl As Boolean) As String
        If toks.Count = 0 Then Throw New TsqlException(102, "Incorrect syntax: a type is missing.")
        Dim name = toks(0).Text.ToLowerInvariant()
        Dim args As List(Of List(Of Tok)) = Nothing
        If toks.Count > 1 AndAlso toks(1).Kind = TK.Group Then args = SplitCommas(toks(1).Items)
        Dim a0 = If(args IsNot Nothing, args(0)(0).Text.ToLowerInvariant(), Nothing)
        Dim ci = If(ddl, " COLLATE tsql.ci", "")
        Select Case name
            Case "bit" : Return "boolean"
            Case "tinyint", "smallint" : Return "smallint"
            Case "int", "integer" : Return "integer"
            Case "bigint" : Return "bigint"
            Case "money" : Return "numeric(19,4)"
            Case "smallmoney" : Return "numeric(10,4)"
            Case "decimal", "numeric", "dec"
                If args Is Nothing Then Return "numeric(18,0)"
                Return "numeric(" & a0 & If(args.Count > 1, "," & args(1)(0).Text, ",0") & ")"
            Case "float" : Return If(a0 IsNot Nothing AndAlso CInt(a0) <= 24, "real", "double precision")
            Case "real" : Return "real"
            Case "datetime" : Return "timestamp(3)"
            Case "smalldatetime" : Return "timestamp(0)"
            Case "datetime2" : Return "timestamp"
            Case "date" : Return "date"
            Case "time" : Return "time"
            Case "char", "nchar"
                Return "char(" & If(a0, "1") & ")" & ci
            Case "varchar", "nvarchar", "text", "ntext", "sysname"
                If ddl Then Return "bpchar" & ci
                If a0 Is Nothing OrElse a0 = "max" OrElse name.EndsWith("text") Then Return If(a0 Is Nothing AndAlso Not name.EndsWith("text"), "varchar(30)", "text")
                Return "varchar(" & a0 & ")"
            Case "uniqueidentifier" : Return "uuid"
            Case "binary", "varbinary", "image", "timestamp", "rowversion" : Return "bytea"
            Case "sql_variant", "xml" : Return "text"
        End Select
        Return Quote(toks(0).Text)
    End Function

    Public Shared Function SplitCommas(list As List(Of Tok)) As List(Of List(Of Tok))
        Dim r As New List(Of List(Of Tok)) From {New List(Of Tok)}
        For Each t In list
            If t.Kind = TK.Comma Then r.Add(New List(Of Tok)) Else r(r.Count - 1).Add(t)
        Next
        Return r
    End Function

    ''' <summary>Finds the SELECT blocks of one level: TOP becomes LIMIT, alias = expr becomes expr AS alias.</summary>
    Private Function Selects(list As List(Of Tok), top As Boolean) As List(Of Tok)
        Dim starts As New List(Of Integer)
        For i = 0 To list.Count - 1
            If list(i).IsWord("SELECT") Then starts.Add(i)
        Next
        If starts.Count = 0 Then Return list
        ' A block runs from its SELECT to the next UNION/EXCEPT/INTERSECT or the end of the level.
        Dim r As New List(Of Tok)(list.GetRange(0, starts(0)))
        Dim blocks As New List(Of List(Of Tok))
        Dim seps As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        Dim sep As New List(Of Tok)
        For i = starts(0) To list.Count - 1
            Dim t = list(i)
            If t.IsWord("UNION", "EXCEPT", "INTERSECT") Then
                blocks.Add(cur) : cur = New List(Of Tok)
                sep = New List(Of Tok) From {t}
                If i + 1 < list.Count AndAlso list(i + 1).IsWord("ALL") Then sep.Add(list(i + 1)) : i += 1
                seps.Add(sep)
            Else
                cur.Add(t)
            End If
        Next
        blocks.Add(cur)
        For b = 0 To blocks.Count - 1
            Dim limit As List(Of Tok) = Nothing
            Dim block = SelectBlock(blocks(b), top AndAlso b = 0, limit, blocks.Count > 1)
            If limit IsNot Nothing Then
                block.Add(New Tok(TK.Raw, "LIMIT"))
                block.AddRange(limit)
            End If
            If b > 0 Then r.AddRange(seps(b - 1))
            If limit IsNot Nothing AndAlso blocks.Count > 1 AndAlso block(0).IsWord("SELECT") Then
                r.Add(New Tok(TK.Group, "", block))
            Else
                r.AddRange(block)
            End If
        Next
        Return r
    End Function

    Private Function SelectBlock(block As List(Of Tok), record As Boolean, ByRef limit As List(Of Tok), union As Boolean) As List(Of Tok)
        If block.Count = 0 OrElse Not block(0).IsWord("SELECT") Then Return block
        Dim r As New List(Of Tok) From {block(0)}
        Dim i = 1
        If i < block.Count AndAlso block(i).IsWord("DISTINCT", "ALL") Then r.Add(block(i)) : i += 1
        If i < block.Count AndAlso block(i).IsWord("TOP") Then
            If i + 1 >= block.Count Then Throw New TsqlException(102, "Incorrect syntax near 'TOP'.")
            limit = New List(Of Tok) From {block(i + 1)}
            i += 2
            ' TOP n PERCENT raises error 102 here, whereas SQL Server accepts it and returns that
            ' percentage of the rows.
            If i < block.Count AndAlso block(i).IsWord("PERCENT") Then Throw New TsqlException(102, "TOP ... PERCENT is not supported by the stand-in.")
        End If
        Dim listEnd = i
        While listEnd < block.Count AndAlso Not (block(listEnd).Kind = TK.Word AndAlso ClauseEnd.Contains(block(listEnd).Upper))
            listEnd += 1
        End While
        Dim items = SplitCommas(block.GetRange(i, listEnd - i))
        If record Then _tr.Names = New List(Of String)
        For k = 0 To items.Count - 1
            Dim item = items(k)
            If item.Count >= 3 AndAlso (item(0).IsName OrElse item(0).Kind = TK.Str) AndAlso item(1).IsOp("=") Then
                ' alias = expression
                Dim alias0 = item(0)
                item = item.GetRange(2, item.Count - 2)
                item.Add(New Tok(TK.Word, "AS"))
                item.Add(New Tok(TK.QIdent, alias0.Text))
            ElseIf item.Count >= 2 AndAlso item(item.Count - 1).Kind = TK.Str AndAlso item(item.Count - 2).IsWord("AS") Then
                item(item.Count - 1) = New Tok(TK.QIdent, item(item.Count - 1).Text)
            ElseIf item.Count >= 2 AndAlso item(item.Count - 1).Kind = TK.Str AndAlso item(item.Count - 2).Kind <> TK.Op Then
                item.Insert(item.Count - 1, New Tok(TK.Word, "AS"))
                item(item.Count - 1) = New Tok(TK.QIdent, item(item.Count - 1).Text)
            End If
            If union AndAlso item(0).Kind = TK.Str AndAlso item(0).Text = "" AndAlso (item.Count = 1 OrElse item(1).IsWord("AS")) Then
                item(0) = New Tok(TK.Raw, "''")
                _tr.Blanks.Add(New BlankItem With {.Position = k, .Marker = item(0)})
            End If
            If record Then _tr.Names.Add(ItemName(item))
            If k > 0 Then r.Add(New Tok(TK.Comma, ","))
            r.AddRange(item)
        Next
        r.AddRange(block.GetRange(listEnd, block.Count - listEnd))
        Dim opt = r.FindIndex(Function(x) x.IsWord("OPTION"))
        ' A query-level OPTION (...) group is removed, so its query hints are ignored, whereas SQL
        ' Server applies them when it plans the statement.
        If opt > 0 AndAlso opt + 1 < r.Count AndAlso r(opt + 1).Kind = TK.Group Then r.RemoveRange(opt, 2)
        Return r
    End Function

    ''' <summary>The column name SQL Server gives a select-list item.</summary>
    Private Shared Function ItemName(item As List(Of Tok)) As String
        Dim last = item(item.Count - 1)
        If last.IsOp("*") Then Return Nothing
        If last.IsName Then
            If item.Count = 1 Then Return last.Text
            Dim before = item(item.Count - 2)
            If before.Kind = TK.Dot OrElse before.IsWord("AS") OrElse before.IsName OrElse before.Kind = TK.Group OrElse
               before.Kind = TK.Str OrElse before.Kind = TK.Num OrElse before.IsWord("END", "NULL") OrElse before.Kind = TK.Raw Then
                Return last.Text
            End If
        End If
        Return ""
    End Function

    ' ---------------------------------------------------------------- INSERT, UPDATE, DELETE

    Private Function InsertStmt(list As List(Of Tok)) As List(Of Tok)
        Dim i = 1
        If i < list.Count AndAlso list(i).IsWord("INTO") Then i += 1
        Dim tableEnd = NameEnd(list, i)
        Dim table = list.GetRange(i, tableEnd - i)
        Dim tableName = table(table.Count - 1).Text
        i = tableEnd
        Dim r As New List(Of Tok) From {New Tok(TK.Raw, "INSERT INTO")}
        r.AddRange(Xlate(table, False))
        Dim cols As List(Of String)
        Dim info = _ctx.TableColumns(tableName)
        If i < list.Count AndAlso list(i).Kind = TK.Group AndAlso Not (list(i).Items.Count > 0 AndAlso list(i).Items(0).IsWord("SELECT")) Then
            cols = SplitCommas(list(i).Items).Select(Function(c) c(c.Count - 1).Text.ToLowerInvariant()).ToList()
            r.Add(New Tok(TK.Group, "", Xlate(list(i).Items, False)))
            i += 1
        ElseIf info IsNot Nothing AndAlso Not (i < list.Count AndAlso list(i).IsWord("DEFAULT")) Then
            ' Without a column list T-SQL fills the columns other than the IDENTITY one, in order.
            cols = info.Where(Function(c) Not c.Value.EndsWith(" identity")).Select(Function(c) c.Key).ToList()
            r.Add(New Tok(TK.Raw, "(" & String.Join(", ", cols.Select(Function(c) Quote(c))) & ")"))
        Else
            cols = Nothing
        End If
        Dim rest = list.GetRange(i, list.Count - i)
        If rest.Count > 0 AndAlso rest(0).IsWord("VALUES") AndAlso cols IsNot Nothing AndAlso info IsNot Nothing Then
            For Each row In rest.Where(Function(x) x.Kind = TK.Group)
                Dim values = SplitCommas(row.Items)
                For k = 0 To Math.Min(values.Count, cols.Count) - 1
                    Blank(values(k), ColumnType(info, cols(k)))
                Next
                row.Items = Join(values)
            Next
        End If
        r.AddRange(Xlate(rest, False))
        Return r
    End Function

    Private Function UpdateStmt(list As List(Of Tok)) As List(Of Tok)
        Dim tableEnd = NameEnd(list, 1)
        Dim target = list.GetRange(1, tableEnd - 1)
        Dim targetName = target(target.Count - 1).Text
        If tableEnd >= list.Count OrElse Not list(tableEnd).IsWord("SET") Then Throw New TsqlException(102, "Incorrect syntax near '" & targetName & "'.")
        Dim fromAt = IndexOfWord(list, "FROM", tableEnd)
        Dim whereAt = IndexOfWord(list, "WHERE", tableEnd)
        Dim setEnd = If(fromAt > 0, fromAt, If(whereAt > 0, whereAt, list.Count))
        Dim sets = SplitCommas(list.GetRange(tableEnd + 1, setEnd - tableEnd - 1))
        Dim info As List(Of KeyValuePair(Of String, String)) = Nothing
        For Each s In sets
            ' T-SQL allows SET t.col = ...; PostgreSQL wants the bare column.
            Dim eq = s.FindIndex(Function(x) x.IsOp("="))
            If eq > 1 AndAlso s(eq - 2).Kind = TK.Dot Then s.RemoveRange(0, eq - 1) : eq = 1
            If eq = 1 AndAlso s.Count = 3 AndAlso s(2).Kind = TK.Str AndAlso s(2).Text.Trim() = "" Then
                If info Is Nothing Then info = _ctx.TableColumns(FromTable(list, fromAt, whereAt, targetName))
                If info IsNot Nothing Then Blank(s.GetRange(2, 1), ColumnType(info, s(0).Text.ToLowerInvariant()), s, 2)
            End If
        Next
        Dim r As New List(Of Tok) From {New Tok(TK.Raw, "UPDATE")}
        Dim fromList = If(fromAt > 0, list.GetRange(fromAt + 1, If(whereAt > 0, whereAt, list.Count) - fromAt - 1), Nothing)
        Dim whereList = If(whereAt > 0, list.GetRange(whereAt + 1, list.Count - whereAt - 1), Nothing)
        Dim realTable As String = Nothing, refName As String = Nothing
        If fromList IsNot Nothing AndAlso FindInFrom(fromList, targetName, realTable, refName) Then
            ' The target is also in FROM: update the joined rows through their ctid.
            r.Add(New Tok(TK.Raw, Quote(realTable) & " AS ""tsql_target"" SET"))
            r.AddRange(Xlate(Join(sets), False))
            r.Add(New Tok(TK.Raw, "FROM"))
            r.AddRange(Xlate(fromList, False))
            r.Add(New Tok(TK.Raw, "WHERE ""tsql_target"".ctid = " & Quote(refName) & ".ctid"))
            If whereList IsNot Nothing Then r.Add(New Tok(TK.Raw, "AND")) : r.Add(New Tok(TK.Group, "", Xlate(whereList, False)))
            Return r
        End If
        r.AddRange(Xlate(target, False))
        r.Add(New Tok(TK.Raw, "SET"))
        r.AddRange(Xlate(Join(sets), False))
        r.AddRange(Xlate(list.GetRange(setEnd, list.Count - setEnd), False))
        Return r
    End Function

    Private Function DeleteStmt(list As List(Of Tok)) As List(Of Tok)
        Dim i = 1
        If i < list.Count AndAlso list(i).IsWord("FROM") Then i += 1
        Dim tableEnd = NameEnd(list, i)
        Dim target = list.GetRange(i, tableEnd - i)
        Dim targetName = target(target.Count - 1).Text
        Dim fromAt = If(tableEnd < list.Count AndAlso list(tableEnd).IsWord("FROM"), tableEnd, -1)
        Dim whereAt = IndexOfWord(list, "WHERE", tableEnd)
        Dim r As New List(Of Tok) From {New Tok(TK.Raw, "DELETE FROM")}
        If fromAt < 0 Then
            r.AddRange(Xlate(target, False))
            r.AddRange(Xlate(list.GetRange(tableEnd, list.Count - tableEnd), False))
            Return r
        End If
        Dim fromList = list.GetRange(fromAt + 1, If(whereAt > 0, whereAt, list.Count) - fromAt - 1)
        Dim realTable As String = Nothing, refName As String = Nothing
        If FindInFrom(fromList, targetName, realTable, refName) Then
            r.Add(New Tok(TK.Raw, Quote(realTable) & " WHERE ctid IN (SELECT " & Quote(refName) & ".ctid FROM"))
            r.AddRange(Xlate(list.GetRange(fromAt + 1, list.Count - fromAt - 1), False))
            r.Add(New Tok(TK.Raw, ")"))
        Else
            r.AddRange(Xlate(target, False))
            r.Add(New Tok(TK.Raw, "USING"))
            r.AddRange(Xlate(list.GetRange(fromAt + 1, list.Count - fromAt - 1), False))
        End If
        Return r
    End Function

    ''' <summary>Looks for the UPDATE/DELETE target among the FROM items, as a table or an alias.</summary>
    Private Shared Function FindInFrom(fromList As List(Of Tok), target As String, ByRef realTable As String, ByRef refName As String) As Boolean
        For k = 0 To fromList.Count - 1
            Dim t = fromList(k)
            If Not t.IsName OrElse Not t.Text.Equals(target, StringComparison.OrdinalIgnoreCase) Then Continue For
            If k > 0 AndAlso fromList(k - 1).Kind = TK.Dot Then Continue For
            If k + 1 < fromList.Count AndAlso fromList(k + 1).Kind = TK.Dot Then Continue For
            Dim prev = If(k > 0, fromList(k - 1), Nothing)
            If prev IsNot Nothing AndAlso prev.IsWord("AS") AndAlso k > 1 Then
                realTable = fromList(k - 2).Text : refName = t.Text : Return True
            ElseIf prev IsNot Nothing AndAlso prev.IsName Then
                realTable = prev.Text : refName = t.Text : Return True
            ElseIf prev Is Nothing OrElse prev.Kind = TK.Comma OrElse prev.IsWord("JOIN") Then
                ' An aliased table is another instance of it: only the bare name is the target.
                Dim nxt = If(k + 1 < fromList.Count, fromList(k + 1), Nothing)
                If nxt IsNot Nothing AndAlso (nxt.IsWord("AS") OrElse nxt.IsName) Then Continue For
                realTable = t.Text : refName = t.Text
                Return True
            End If
        Next
        Return False
    End Function

    Private Shared Function FromTable(list As List(Of Tok), fromAt As Integer, whereAt As Integer, target As String) As String
        If fromAt > 0 Then
            Dim real As String = Nothing, ref As String = Nothing
            If FindInFrom(list.GetRange(fromAt + 1, If(whereAt > 0, whereAt, list.Count) - fromAt - 1), target, real, ref) Then Return real
        End If
        Return target
    End Function

    ''' <summary>Replaces a lone '' meant for a date, number or bit column by what SQL Server makes of it.</summary>
    Private Shared Sub Blank(value As List(Of Tok), pgType As String, Optional owner As List(Of Tok) = Nothing, Optional at As Integer = 0)
        If value.Count <> 1 OrElse value(0).Kind <> TK.Str OrElse value(0).Text.Trim() <> "" OrElse pgType Is Nothing Then Return
        Dim repl As String = Nothing
        If pgType.StartsWith("timestamp") OrElse pgType = "date" Then
            repl = "'1900-01-01'"
        ElseIf pgType = "boolean" Then
            repl = "false"
        ElseIf pgType.StartsWith("numeric") OrElse pgType.Contains("int") OrElse pgType.StartsWith("double") OrElse pgType = "real" Then
            repl = "0"
        End If
        If repl Is Nothing Then Return
        Dim t = New Tok(TK.Raw, repl)
        If owner IsNot Nothing Then owner(at) = t Else value(0) = t
    End Sub

    Private Shared Function ColumnType(info As List(Of KeyValuePair(Of String, String)), col As String) As String
        For Each c In info
            If c.Key = col Then Return c.Value
        Next
        Return Nothing
    End Function

    Private Shared Function Join(parts As List(Of List(Of Tok))) As List(Of Tok)
        Dim r As New List(Of Tok)
        For k = 0 To parts.Count - 1
            If k > 0 Then r.Add(New Tok(TK.Comma, ","))
            r.AddRange(parts(k))
        Next
        Return r
    End Function

    ''' <summary>The end of a dotted name starting at i.</summary>
    Public Shared Function NameEnd(list As List(Of Tok), i As Integer) As Integer
        If i >= list.Count OrElse Not list(i).IsName Then Throw New TsqlException(102, "Incorrect syntax near '" & If(i < list.Count, list(i).ToString(), "the end") & "'.")
        i += 1
        While i + 1 < list.Count AndAlso list(i).Kind = TK.Dot AndAlso list(i + 1).IsName
            i += 2
        End While
        Return i
    End Function

    Private Shared Function IndexOfWord(list As List(Of Tok), word As String, start As Integer) As Integer
        For k = start To list.Count - 1
            If list(k).IsWord(word) Then Return k
        Next
        Return -1
    End Function
End Class
