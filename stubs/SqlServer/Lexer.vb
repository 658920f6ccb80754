' A stand-in for SQL Server, written for GalroNex: T-SQL tokens, statements and blocks.

Enum TK
    Word
    QIdent
    Str
    Num
    Var
    Op
    Comma
    Dot
    Semi
    Group
    Raw
End Enum

''' <summary>A T-SQL token; a Group holds the tokens between a pair of parentheses.</summary>
Class Tok
    Public Kind As TK
    Public Text As String
    Public Items As List(Of Tok)

    Sub New(kind As TK, text As String, Optional items As List(Of Tok) = Nothing)
        Me.Kind = kind : Me.Text = text : Me.Items = items
    End Sub

    Public ReadOnly Property Upper As String
        Get
            Return If(Kind = TK.Word, Text.ToUpperInvariant(), "")
        End Get
    End Property

    Public Function IsWord(ParamArray words As String()) As Boolean
        Return Kind = TK.Word AndAlso Array.IndexOf(words, Upper) >= 0
    End Function

    Public Function IsOp(op As String) As Boolean
        Return Kind = TK.Op AndAlso Text = op
    End Function

    ''' <summary>True for a name: a bracketed name or a word that is not a T-SQL keyword.</summary>
    Public ReadOnly Property IsName As Boolean
        Get
            Return Kind = TK.QIdent OrElse (Kind = TK.Word AndAlso Not Lexer.Keywords.Contains(Upper))
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return Lexer.Render(New List(Of Tok) From {Me})
    End Function
End Class

''' <summary>One statement of a batch, or an IF, a BEGIN...END block.</summary>
Class Stmt
    Public Toks As List(Of Tok)
    Public Cond As List(Of Tok)
    Public Body As List(Of Stmt)
    Public ElsePart As Stmt

    Public ReadOnly Property First As String
        Get
            Return If(Toks IsNot Nothing AndAlso Toks.Count > 0, Toks(0).Upper, "")
        End Get
    End Property
End Class

Module Lexer
    ''' <summary>
    ''' Only the words listed here count as keywords, so FUNCTION, TRIGGER, CURSOR and FETCH pass
    ''' IsName as names, though SQL Server reserves them.
    ''' </summary>
    Public ReadOnly Keywords As New HashSet(Of String)(
        ("ADD ALL ALTER AND ANY AS ASC BEGIN BETWEEN BREAK BY CASCADE CASE CHECK CLUSTERED COLLATE COLUMN COMMIT " &
         "CONSTRAINT CONTINUE CREATE CROSS CURRENT_TIMESTAMP DEFAULT DELETE DESC DISTINCT DROP ELSE END ESCAPE " &
         "EXCEPT EXEC EXECUTE EXISTS FOREIGN FROM FULL GOTO GROUP HAVING IDENTITY IF IN INDEX INNER INSERT INTERSECT " &
         "INTO IS JOIN KEY LEFT LIKE NONCLUSTERED NOT NULL OF ON OPTION OR ORDER OUTER OVER PERCENT PRIMARY PRINT " &
         "PROC PROCEDURE RAISERROR REFERENCES RETURN RIGHT ROLLBACK SELECT SET SOME TABLE THEN TOP TRAN TRANSACTION " &
         "TRUNCATE UNION UNIQUE UPDATE USE VALUES VIEW WHEN WHERE WHILE WITH DECLARE APPLY").Split(" "c))

    Private ReadOnly StartWords As New HashSet(Of String)(
        ("SELECT INSERT UPDATE DELETE SET USE IF ELSE BEGIN END COMMIT ROLLBACK SAVE CREATE DROP ALTER EXEC EXECUTE " &
         "DECLARE PRINT TRUNCATE RETURN WHILE RAISERROR WITH GRANT WAITFOR").Split(" "c))

    ''' <summary>Splits T-SQL text into tokens, parentheses nested into groups.</summary>
    Public Function Lex(sql As String) As List(Of Tok)
        Dim stack As New Stack(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        Dim i = 0, n = sql.Length
        While i < n
            Dim c = sql(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                While i < n AndAlso sql(i) <> vbLf(0) : i += 1 : End While
            ElseIf c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                Dim depth = 0
                Do
                    If i + 1 < n AndAlso sql(i) = "/"c AndAlso sql(i + 1) = "*"c Then
                        depth += 1 : i += 2
                    ElseIf i + 1 < n AndAlso sql(i) = "*"c AndAlso sql(i + 1) = "/"c Then
                        depth -= 1 : i += 2
                    Else
                        i += 1
                    End If
                Loop While depth > 0 AndAlso i < n
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso sql(i + 1) = "'"c) Then
                ' The N prefix is dropped, so N'abc' and 'abc' give the same token, while SQL
                ' Server types the first as nvarchar and the second as varchar.
                If c <> "'"c Then i += 1
                cur.Add(New Tok(TK.Str, Quoted(sql, i, "'"c)))
            ElseIf c = "["c Then
                cur.Add(New Tok(TK.QIdent, Quoted(sql, i, "]"c)))
            ElseIf c = """"c Then
                ' Double-quoted text is always an identifier here; SQL Server reads it that way
                ' only while QUOTED_IDENTIFIER is ON, and takes it as a string when that setting
                ' is OFF.
                cur.Add(New Tok(TK.QIdent, Quoted(sql, i, """"c)))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                Dim s = i
                If c = "0"c AndAlso i + 1 < n AndAlso (sql(i + 1) = "x"c OrElse sql(i + 1) = "X"c) Then
                    i += 2
                    While i < n AndAlso Uri.IsHexDigit(sql(i)) : i += 1 : End While
                    cur.Add(New Tok(TK.Raw, "'\x" & sql.Substring(s + 2, i - s - 2) & "'::bytea"))
                    Continue While
                End If
                While i < n AndAlso (Char.IsDigit(sql(i)) OrElse sql(i) = "."c) : i += 1 : End While
                If i < n AndAlso (sql(i) = "e"c OrElse sql(i) = "E"c) Then
                    Dim j = i + 1
                    If j < n AndAlso (sql(j) = "+"c OrElse sql(j) = "-"c) Then j += 1
                    If j < n AndAlso Char.IsDigit(sql(j)) Then
                        i = j
                        While i < n AndAlso Char.IsDigit(sql(i)) : i += 1 : End While
                    End If
                End If
                cur.Add(New Tok(TK.Num, sql.Substring(s, i - s)))
            ElseIf c = "@"c OrElse c = "#"c OrElse c = "_"c OrElse Char.IsLetter(c) Then
                Dim s = i
                i += 1
                While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse "_@#$".IndexOf(sql(i)) >= 0) : i += 1 : End While
                cur.Add(New Tok(If(c = "@"c, TK.Var, TK.Word), sql.Substring(s, i - s)))
            ElseIf c = "("c Then
                stack.Push(cur) : cur = New List(Of Tok) : i += 1
            ElseIf c = ")"c Then
                If stack.Count = 0 Then Throw New TsqlException(102, "Incorrect syntax near ')'.")
                Dim g As New Tok(TK.Group, "", cur)
                cur = stack.Pop() : cur.Add(g) : i += 1
            ElseIf c = ","c Then
                cur.Add(New Tok(TK.Comma, ",")) : i += 1
            ElseIf c = "."c Then
                cur.Add(New Tok(TK.Dot, ".")) : i += 1
            ElseIf c = ";"c Then
                cur.Add(New Tok(TK.Semi, ";")) : i += 1
            Else
                Dim op = c.ToString()
                i += 1
                If "<>!".IndexOf(c) >= 0 Then
                    ' T-SQL takes "< =" and "< >" written with blanks between.
                    Dim j = i
                    While j < n AndAlso (sql(j) = " "c OrElse sql(j) = vbTab(0)) : j += 1 : End While
                    If j < n AndAlso (sql(j) = "="c OrElse (sql(j) = ">"c AndAlso c = "<"c) OrElse
                                      (c = "!"c AndAlso (sql(j) = "<"c OrElse sql(j) = ">"c))) Then
                        op &= sql(j) : i = j + 1
                    End If
                End If
                If op = "!<" Then op = ">="
                If op = "!>" Then op = "<="
                If op = "!=" Then op = "<>"
                cur.Add(New Tok(TK.Op, op))
            End If
        End While
        If stack.Count > 0 Then Throw New TsqlException(102, "Incorrect syntax near '('.")
        Return cur
    End Function

    Private Function Quoted(sql As String, ByRef i As Integer, close As Char) As String
        Dim sb As New StringBuilder
        i += 1
        While i < sql.Length
            If sql(i) = close Then
                If i + 1 < sql.Length AndAlso sql(i + 1) = close Then
                    sb.Append(close) : i += 2 : Continue While
                End If
                i += 1
                Return sb.ToString()
            End If
            sb.Append(sql(i)) : i += 1
        End While
        Throw New TsqlException(105, "Unclosed quotation mark after the character string '" & sb.ToString() & "'.")
    End Function

    ''' <summary>Splits the tokens of a batch into statements and nests IF/ELSE and BEGIN...END.</summary>
    Public Function Parse(toks As List(Of Tok)) As List(Of Stmt)
        Dim flat = Split(toks)
        Dim result As New List(Of Stmt)
        Dim i = 0
        While i < flat.Count
            Dim s = ParseOne(flat, i)
            If s IsNot Nothing Then result.Add(s)
        End While
        Return result
    End Function

    Private Function ParseOne(flat As List(Of List(Of Tok)), ByRef i As Integer) As Stmt
        Dim t = flat(i)
        i += 1
        Dim first = t(0).Upper
        If first = "IF" OrElse first = "WHILE" Then
            Dim s As New Stmt With {.Toks = New List(Of Tok) From {t(0)}, .Cond = t.GetRange(1, t.Count - 1)}
            If i >= flat.Count Then Throw New TsqlException(102, "Incorrect syntax near '" & Render(t) & "'.")
            s.Body = New List(Of Stmt) From {ParseOne(flat, i)}
            If first = "IF" AndAlso i < flat.Count AndAlso flat(i)(0).Upper = "ELSE" AndAlso flat(i).Count = 1 Then
                i += 1
                If i >= flat.Count Then Throw New TsqlException(102, "Incorrect syntax near 'ELSE'.")
                s.ElsePart = ParseOne(flat, i)
            End If
            Return s
        End If
        If first = "BEGIN" AndAlso t.Count = 1 Then
            Dim block As New Stmt With {.Body = New List(Of Stmt)}
            While i < flat.Count AndAlso Not (flat(i)(0).Upper = "END" AndAlso flat(i).Count = 1)
                block.Body.Add(ParseOne(flat, i))
            End While
            If i >= flat.Count Then Throw New TsqlException(102, "Incorrect syntax near 'BEGIN'.")
            i += 1
            Return block
        End If
        If (first = "END" OrElse first = "ELSE") AndAlso t.Count = 1 Then
            Throw New TsqlException(156, "Incorrect syntax near the keyword '" & first & "'.")
        End If
        Return New Stmt With {.Toks = t}
    End Function

    Private Function Split(toks As List(Of Tok)) As List(Of List(Of Tok))
        Dim result As New List(Of List(Of Tok))
        Dim cur As New List(Of Tok)
        Dim caseDepth = 0, seenBody = False
        For k = 0 To toks.Count - 1
            Dim t = toks(k)
            If t.Kind = TK.Semi Then
                If cur.Count > 0 Then result.Add(cur)
                cur = New List(Of Tok) : caseDepth = 0 : seenBody = False
                Continue For
            End If
            If t.Kind = TK.Word AndAlso cur.Count > 0 AndAlso StartWords.Contains(t.Upper) AndAlso
               StartsNew(cur, t, toks, k, caseDepth, seenBody) Then
                result.Add(cur)
                cur = New List(Of Tok) : caseDepth = 0 : seenBody = False
            End If
            If t.IsWord("CASE") Then caseDepth += 1
            If t.IsWord("END") AndAlso caseDepth > 0 Then caseDepth -= 1
            cur.Add(t)
            ' BEGIN and ELSE stand alone so that IF and blocks can be nested afterwards.
            If cur.Count = 1 AndAlso t.IsWord("ELSE", "END") Then result.Add(cur) : cur = New List(Of Tok)
            If cur.Count = 1 AndAlso t.IsWord("BEGIN") AndAlso Not (k + 1 < toks.Count AndAlso toks(k + 1).IsWord("TRAN", "TRANSACTION", "DISTRIBUTED", "TRY", "CATCH")) Then
                result.Add(cur) : cur = New List(Of Tok)
            End If
        Next
        If cur.Count > 0 Then result.Add(cur)
        Return result
    End Function

    Private Function StartsNew(cur As List(Of Tok), t As Tok, toks As List(Of Tok), k As Integer, caseDepth As Integer, ByRef seenBody As Boolean) As Boolean
        Dim first = cur(0).Upper
        Dim prev = cur(cur.Count - 1)
        Dim w = t.Upper
        If first = "CREATE" OrElse first = "ALTER" Then
            If cur.Count > 1 AndAlso cur(1).IsWord("PROC", "PROCEDURE", "VIEW", "FUNCTION", "TRIGGER") Then Return False
            If w = "DROP" OrElse w = "WITH" Then Return False
        End If
        If (w = "ELSE" OrElse w = "END") AndAlso caseDepth > 0 Then Return False
        Select Case w
            Case "SELECT"
                If prev.IsWord("UNION", "ALL", "EXCEPT", "INTERSECT") Then Return False
                If (first = "INSERT" OrElse first = "WITH") AndAlso Not seenBody AndAlso Not cur.Exists(Function(x) x.IsWord("VALUES")) Then seenBody = True : Return False
                If first = "DECLARE" AndAlso cur.Exists(Function(x) x.IsWord("CURSOR")) Then Return False
            Case "EXEC", "EXECUTE"
                If first = "INSERT" AndAlso Not seenBody Then seenBody = True : Return False
            Case "SET"
                If first = "UPDATE" AndAlso Not seenBody Then seenBody = True : Return False
            Case "UPDATE", "DELETE"
                If prev.IsWord("ON", "FOR") Then Return False
            Case "WITH"
                ' A table hint WITH (...) or an option stays; WITH name AS (...) starts a CTE.
                If k + 1 >= toks.Count OrElse toks(k + 1).Kind = TK.Group Then Return False
                If Not (k + 2 < toks.Count AndAlso (toks(k + 2).IsWord("AS") OrElse toks(k + 2).Kind = TK.Group)) Then Return False
        End Select
        Return True
    End Function

    ''' <summary>Lower-case name to the spelling the statement wrote (for result names and messages).</summary>
    Public Sub CollectSpellings(list As List(Of Tok), into As Dictionary(Of String, String))
        For i = 0 To list.Count - 1
            Dim t = list(i)
            If t.Kind = TK.Group Then
                CollectSpellings(t.Items, into)
            ElseIf t.IsName AndAlso Not (i + 1 < list.Count AndAlso list(i + 1).Kind = TK.Group AndAlso t.Kind = TK.Word) Then
                Dim key = t.Text.ToLowerInvariant()
                ' An alias (after AS) wins over other mentions.
                If Not into.ContainsKey(key) OrElse (i > 0 AndAlso list(i - 1).IsWord("AS")) Then into(key) = t.Text
            End If
        Next
    End Sub

    ''' <summary>Writes tokens back out (as PostgreSQL text once they have been translated).</summary>
    Public Function Render(toks As List(Of Tok)) As String
        Dim sb As New StringBuilder
        RenderTo(sb, toks)
        Return sb.ToString()
    End Function

    Private Sub RenderTo(sb As StringBuilder, toks As List(Of Tok))
        For Each t In toks
            If sb.Length > 0 AndAlso t.Kind <> TK.Dot AndAlso t.Kind <> TK.Comma AndAlso Not sb(sb.Length - 1) = "."c AndAlso Not sb(sb.Length - 1) = "("c Then sb.Append(" "c)
            Select Case t.Kind
                Case TK.Group : sb.Append("(") : RenderTo(sb, t.Items) : sb.Append(")")
                Case TK.Str : sb.Append("'").Append(t.Text.Replace("'", "''")).Append("'")
                Case TK.QIdent : sb.Append(Quote(t.Text))
                Case Else : sb.Append(t.Text)
            End Select
        Next
    End Sub

    ''' <summary>A PostgreSQL identifier: T-SQL names are case-insensitive, so all are kept in lower case.</summary>
    Public Function Quote(name As String) As String
        ' [Name] and [NAME] map to one PostgreSQL name, as in a SQL Server database with a
        ' case-insensitive collation; under a case-sensitive collation SQL Server keeps them
        ' apart.
        Return """" & name.ToLowerInvariant().Replace("""", """""") & """"
    End Function
End Module

''' <summary>An error to hand to the client as SQL Server would word it.</summary>
Class TsqlException
    Inherits Exception
    Public ReadOnly Number As Integer
    Public ReadOnly Severity As Integer

    Sub New(number As Integer, message As String, Optional severity As Integer = 16)
        MyBase.New(message)
        Me.Number = number : Me.Severity = severity
    End Sub
End Class
