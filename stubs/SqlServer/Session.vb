' A stand-in for SQL Server, written for GalroNex: one client connection. It logs the client in,
' runs its batches and RPC requests statement by statement on PostgreSQL and answers in TDS.
Imports System.IO
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading
Imports Npgsql

Class Session
    Implements ITranslationContext

    Private Shared _nextSpid As Integer = 50
    Private ReadOnly _client As TcpClient
    Private _ch As TdsChannel
    Private _out As New TdsWriter
    Private _pg As NpgsqlConnection
    Private _user As String = "sa"
    Private _loginDb, _loginLanguage As String
    Private _db, _language As String
    Private _tranCount As Integer
    Private _implicit, _noCount, _inRpc, _failed As Boolean
    Private _rowCount As Long
    Private _vars As New Dictionary(Of String, Tok)(StringComparer.OrdinalIgnoreCase)
    Private _varTypes As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly _spid As Integer
    Private _cmd As NpgsqlCommand
    Private _attention As Boolean
    Private ReadOnly _requestDone As New ManualResetEvent(False)
    Private ReadOnly _names As New Dictionary(Of Long, String)
    Private ReadOnly _spellings As New Dictionary(Of String, String)
    Private ReadOnly _columns As New Dictionary(Of String, List(Of KeyValuePair(Of String, String)))

    ''' <summary>Raised by RETURN inside a procedure.</summary>
    Private Class ReturnSignal
        Inherits Exception
    End Class

    Sub New(client As TcpClient)
        _client = client
        _spid = Interlocked.Increment(_nextSpid)
    End Sub

    ''' <summary>Opens a session without a client, for the command-line script mode.</summary>
    Sub New(database As String)
        _spid = 1
        _loginDb = database : _loginLanguage = "Türkçe"
        OpenPg()
    End Sub

    ' ------------------------------------------------------------------ connection

    Public Sub Run()
        Try
            _client.NoDelay = True
            _ch = New TdsChannel(_client.GetStream())
            Dim m = _ch.ReadMessage()
            If m IsNot Nothing AndAlso m.Type = 18 Then PreLogin() : m = _ch.ReadMessage()
            If m Is Nothing OrElse m.Type <> 16 OrElse Not Login(m.Data) Then Return
            Do
                m = _ch.ReadMessage()
                If m Is Nothing Then Exit Do
                If (m.Status And &H18) <> 0 Then ResetSession()
                Select Case m.Type
                    Case 1 : Batch(m.Data)
                    Case 3 : Rpc(m.Data)
                    Case 6 : _out = New TdsWriter : _out.Done(&HFD, &H20, 0, 0) : Flush(True)
                    Case Else
                        _out = New TdsWriter
                        _out.Message(True, 40000, 1, 16, "The stand-in does not take TDS requests of type " & m.Type & ".")
                        _out.Done(&HFD, 2, 0, 0) : Flush(True)
                End Select
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine("session " & _spid & ": " & ex.ToString())
        Finally
            If _pg IsNot Nothing Then _pg.Dispose()
            _client.Close()
        End Try
    End Sub

    Private Sub PreLogin()
        Dim w As New TdsWriter
        Dim opts = {({0, 6}), ({1, 1}), ({2, 1}), ({3, 0}), ({4, 1})}
        Dim offset = opts.Length * 5 + 1
        For Each o In opts
            w.B(o(0)) : w.B(offset >> 8) : w.B(offset And 255) : w.B(0) : w.B(o(1))
            offset += o(1)
        Next
        w.B(&HFF)
        w.Bytes({11, 0, &HB, &HB8, 0, 0})
        w.B(2) : w.B(0) : w.B(0)
        _ch.Send(w.Buf.ToArray(), CInt(w.Buf.Length), True)
    End Sub

    Private Function Login(data As Byte()) As Boolean
        Dim r As New TdsReader(data)
        Dim packetSize = BitConverter.ToInt32(data, 8)
        _user = r.LoginField(1)
        Dim language = r.LoginField(7)
        Dim db = r.LoginField(8)
        If db = "" Then db = "master"
        _out = New TdsWriter
        Try
            _loginDb = db : _loginLanguage = If(language = "", "Türkçe", language)
            OpenPg()
        Catch ex As TsqlException
            _out.Message(True, 4060, 1, 11, "Cannot open database """ & db & """ requested by the login. The login failed.")
            _out.Message(True, 18456, 1, 14, "Login failed for user '" & _user & "'.")
            _out.Done(&HFD, 2, 0, 0) : Flush(True)
            Return False
        Catch ex As Exception
            _out.Message(True, 4060, 1, 11, "Cannot open database """ & db & """ requested by the login: " & ex.Message)
            _out.Done(&HFD, 2, 0, 0) : Flush(True)
            Return False
        End Try
        _out.EnvChange(1, _db, "master")
        _out.Message(False, 5701, 2, 0, "Changed database context to '" & _db & "'.")
        _out.EnvCollation()
        _out.EnvChange(2, _language, "")
        If packetSize >= 512 AndAlso packetSize <= 32767 Then _out.EnvChange(4, packetSize.ToString(), _ch.PacketSize.ToString())
        _out.LoginAck()
        _out.Done(&HFD, 0, 0, 0)
        Flush(True)
        If packetSize >= 512 AndAlso packetSize <= 32767 Then _ch.PacketSize = packetSize
        Return True
    End Function

    ''' <summary>Opens PostgreSQL in the login database; a database that is not there is refused.</summary>
    Private Sub OpenPg()
        _pg = New NpgsqlConnection(Program.PgConnectionString)
        _pg.Open()
        Dim found = FindDatabase(_loginDb)
        If found Is Nothing Then
            _pg.Dispose() : _pg = Nothing
            Throw New TsqlException(4060, "Cannot open database """ & _loginDb & """ requested by the login. The login failed.")
        End If
        _loginDb = found
        InitSession()
    End Sub

    Private Sub InitSession()
        _db = _loginDb : _language = _loginLanguage
        _tranCount = 0 : _implicit = False : _noCount = False
        Dim english = _language.StartsWith("us_", StringComparison.OrdinalIgnoreCase) OrElse _language.StartsWith("English", StringComparison.OrdinalIgnoreCase)
        Dim sql = "SET search_path = " & Quote(SchemaOf(_db)) & ", tsql, pg_catalog; SET DateStyle = 'ISO, " & If(english, "MDY", "DMY") &
                  "'; SET tsql.language = '" & _language.Replace("'", "''") & "'; SET tsql.datefirst = '" & If(english, 7, 1) & "'"
        Pg(sql)
        Try
            Pg("SET TimeZone = '" & TimeZoneInfo.Local.Id.Replace("'", "") & "'")
        Catch ex As PostgresException
        End Try
    End Sub

    ''' <summary>A pooled connection comes back: what the last user left is undone.</summary>
    Private Sub ResetSession()
        If _tranCount > 0 Then
            Try : Pg("ROLLBACK") : Catch : End Try
        End If
        _vars.Clear() : _varTypes.Clear()
        InitSession()
    End Sub

    Friend Function FindDatabase(name As String) As String
        Using cmd As New NpgsqlCommand("SELECT name FROM tsql.databases WHERE lower(name) = lower(@n)", _pg)
            cmd.Parameters.AddWithValue("n", name)
            Return TryCast(cmd.ExecuteScalar(), String)
        End Using
    End Function

    Private Shared Function SchemaOf(db As String) As String
        Return db.ToLowerInvariant()
    End Function

    Private Sub Pg(sql As String)
        Using cmd As New NpgsqlCommand(sql, _pg)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Function PgScalar(sql As String) As Object
        Using cmd As New NpgsqlCommand(sql, _pg)
            _cmd = cmd
            Try
                Return cmd.ExecuteScalar()
            Finally
                _cmd = Nothing
            End Try
        End Using
    End Function

    Private Sub Flush(final As Boolean)
        If _ch IsNot Nothing AndAlso (final OrElse _out.Buf.Length > 0) Then _ch.Send(_out.Buf.GetBuffer(), CInt(_out.Buf.Length), final)
        _out.Buf.SetLength(0)
    End Sub

    ' ------------------------------------------------------------------ requests

    Private Sub Batch(data As Byte())
        Dim r As New TdsReader(data)
        r.SkipAllHeaders()
        Dim text = Encoding.Unicode.GetString(data, r.Pos, data.Length - r.Pos)
        _vars.Clear() : _varTypes.Clear()
        Request(Sub() RunBatch(text), False)
    End Sub

    Private Sub Rpc(data As Byte())
        Dim r As New TdsReader(data)
        r.SkipAllHeaders()
        Dim nameLen = r.U16()
        Dim name As String
        If nameLen = &HFFFF Then
            Dim id = r.U16()
            name = If(id = 10, "sp_executesql", "#" & id)
        Else
            name = r.UcsString(nameLen)
        End If
        r.U16()
        Dim args As New List(Of KeyValuePair(Of String, Object))
        While Not r.AtEnd
            Dim pname = r.BVarChar()
            r.B()
            args.Add(New KeyValuePair(Of String, Object)(pname, r.TypedValue()))
            If Not r.AtEnd AndAlso (data(r.Pos) = &H80 OrElse data(r.Pos) = &HFF) Then Exit While
        End While
        _vars.Clear() : _varTypes.Clear()
        Dim argToks = args.Select(Function(a) New KeyValuePair(Of String, Tok)(a.Key, Literal(a.Value))).ToList()
        Request(Sub() CallProcedure(name, argToks), True)
    End Sub

    ''' <summary>Runs one request with attention watched, and ends it with DONE or DONEPROC.</summary>
    Private Sub Request(work As Action, rpc As Boolean)
        _out = New TdsWriter
        _attention = False : _failed = False : _inRpc = rpc
        _requestDone.Reset()
        Dim watcher As New Thread(AddressOf WatchAttention) With {.IsBackground = True}
        watcher.Start()
        Try
            work()
        Catch ex As ReturnSignal
        Catch ex As Exception
            ReportError(ex)
        Finally
            _requestDone.Set()
            watcher.Join()
        End Try
        If _attention Then
            _out.Buf.SetLength(0)
            _out.Done(&HFD, &H20, 0, 0)
            Flush(True)
            Return
        End If
        If rpc Then
            _out.ReturnStatus(If(_failed, -6, 0))
            _out.Done(&HFE, If(_failed, 2, 0), 0, 0)
        Else
            _out.Done(&HFD, If(_failed, 2, 0), 0, 0)
        End If
        Flush(True)
    End Sub

    ''' <summary>While a request runs, an attention packet from the client cancels it.</summary>
    Private Sub WatchAttention()
        While Not _requestDone.WaitOne(15)
            If _ch Is Nothing OrElse Not _ch.DataAvailable Then Continue While
            Dim m = _ch.ReadMessage()
            If m Is Nothing OrElse m.Type = 6 Then
                _attention = True
                Try
                    Dim c = _cmd
                    If c IsNot Nothing Then c.Cancel()
                Catch
                End Try
            End If
            Return
        End While
    End Sub

    ''' <summary>Runs a T-SQL batch; the first error ends it (Request hands it to the client).</summary>
    Private Sub RunBatch(text As String)
        For Each s In Lexer.Parse(Lexer.Lex(text))
            Exec(s)
        Next
    End Sub

    Private Sub ReportError(ex As Exception)
        If _attention Then Return
        Dim number = 50000, severity = 16
        Dim message = ex.Message
        Dim tex = TryCast(ex, TsqlException)
        Dim pex = TryCast(ex, PostgresException)
        If tex IsNot Nothing Then
            number = tex.Number : severity = tex.Severity
        ElseIf pex IsNot Nothing Then
            Errors.FromPostgres(pex, number, message, _spellings)
        ElseIf Not TypeOf ex Is NpgsqlException AndAlso Not TypeOf ex Is NotSupportedException Then
            Console.Error.WriteLine("session " & _spid & ": " & ex.ToString())
        End If
        _failed = True
        _out.Message(True, number, 1, severity, message)
        _out.Done(If(_inRpc, &HFF, &HFD), 3, 0, 0)
    End Sub

    ' ------------------------------------------------------------------ statements

    Private Sub Exec(s As Stmt)
        If _attention Then Throw New ReturnSignal()
        If s.Toks Is Nothing Then
            For Each b In s.Body : Exec(b) : Next
        ElseIf s.First = "IF" Then
            If Truth(s.Cond) Then
                Exec(s.Body(0))
            ElseIf s.ElsePart IsNot Nothing Then
                Exec(s.ElsePart)
            End If
        ElseIf s.First = "WHILE" Then
            Dim guard = 0
            While Truth(s.Cond)
                guard += 1
                ' Any WHILE stops after 100000 passes with error 50000. SQL Server sets no such
                ' limit: the loop runs until the condition is false or the batch ends.
                If guard > 100000 Then Throw New TsqlException(50000, "WHILE ran more than 100000 times.")
                Exec(s.Body(0))
            End While
        Else
            Simple(s.Toks)
        End If
    End Sub

    Private Function Truth(cond As List(Of Tok)) As Boolean
        Dim expr = New Translator(Me).Expression(cond)
        Return CInt(PgScalar("SELECT CASE WHEN " & expr & " THEN 1 ELSE 0 END")) = 1
    End Function

    Private Sub Simple(t As List(Of Tok))
        _spellings.Clear()
        Lexer.CollectSpellings(t, _spellings)
        Select Case t(0).Upper
            Case "SELECT", "INSERT", "UPDATE", "DELETE", "WITH"
                If t(0).Upper <> "SELECT" OrElse t.Exists(Function(x) x.IsWord("FROM")) Then ImplicitBegin()
                RunPg(New Translator(Me).Translate(t))
            Case "USE"
                If t.Count <> 2 Then Throw New TsqlException(102, "Incorrect syntax near 'USE'.")
                UseDatabase(t(1).Text)
            Case "SET" : SetOption(t)
            Case "BEGIN"
                If Not (t.Count > 1 AndAlso t(1).IsWord("TRAN", "TRANSACTION", "DISTRIBUTED")) Then Throw New TsqlException(102, "The stand-in does not take BEGIN " & If(t.Count > 1, t(1).Text, "") & ".")
                If _tranCount = 0 Then Pg("BEGIN")
                _tranCount += 1
            Case "COMMIT"
                If _tranCount = 0 Then Throw New TsqlException(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.")
                _tranCount -= 1
                If _tranCount = 0 Then Pg("COMMIT")
            Case "ROLLBACK"
                If _tranCount = 0 Then Throw New TsqlException(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.")
                ' Every ROLLBACK undoes the whole transaction here and sets the count to 0, even
                ' when it names a savepoint. On SQL Server, ROLLBACK TRANSACTION with a savepoint
                ' name goes back only to that savepoint and leaves @@TRANCOUNT as it was.
                Pg("ROLLBACK") : _tranCount = 0
            Case "SAVE"
                Pg("SAVEPOINT " & Quote(t(t.Count - 1).Text))
            Case "CREATE", "DROP", "ALTER", "TRUNCATE"
                Dim sqlList = Ddl.Translate(t, Me, New Translator(Me))
                If sqlList.Count > 0 Then
                    If Not (t(1).IsWord("PROC", "PROCEDURE") OrElse t(1).Text.Equals("DATABASE", StringComparison.OrdinalIgnoreCase)) Then ImplicitBegin()
                    RunPg(New Translation With {.Sql = String.Join(";" & vbLf, sqlList)})
                End If
                _columns.Clear()
            Case "EXEC", "EXECUTE" : ExecStatement(t)
            Case "DECLARE" : DeclareVars(t)
            Case "PRINT"
                _out.Message(False, 0, 1, 0, Convert.ToString(Evaluate(t.GetRange(1, t.Count - 1))))
            Case "RAISERROR"
                Dim args = Translator.SplitCommas(If(t.Count > 1 AndAlso t(1).Kind = TK.Group, t(1).Items, t.GetRange(1, t.Count - 1)))
                ' Only the message and the severity are read. The state and any substitution
                ' arguments are ignored, so %d or %s in the message stay as written, whereas SQL
                ' Server fills them in from the arguments.
                Dim msg = Convert.ToString(Evaluate(args(0)))
                Dim sev = If(args.Count > 1, CInt(Evaluate(args(1))), 16)
                If sev <= 10 Then _out.Message(False, 50000, 1, sev, msg) Else Throw New TsqlException(50000, msg, sev)
            Case "RETURN" : Throw New ReturnSignal()
            Case "WAITFOR"
                If t.Count <> 3 OrElse Not t(1).Text.Equals("DELAY", StringComparison.OrdinalIgnoreCase) Then Throw New TsqlException(102, "Incorrect syntax near 'WAITFOR'.")
                PgScalar("SELECT pg_sleep(extract(epoch FROM " & New Translator(Me).Expression(t.GetRange(2, 1)) & "::time))")
            ' GRANT, DENY and REVOKE are accepted and do nothing in this stub, while SQL Server
            ' changes permissions with them.
            Case "GRANT", "DENY", "REVOKE"
            Case Else
                Throw New TsqlException(102, "Incorrect syntax near '" & t(0).Text & "'.")
        End Select
    End Sub

    ''' <summary>Under SET IMPLICIT_TRANSACTIONS ON a statement that touches data opens a transaction.</summary>
    Private Sub ImplicitBegin()
        If _implicit AndAlso _tranCount = 0 Then Pg("BEGIN") : _tranCount = 1
    End Sub

    Private Sub UseDatabase(name As String)
        Dim found = FindDatabase(name)
        If found Is Nothing Then Throw New TsqlException(911, "Database '" & name & "' does not exist. Make sure that the name is entered correctly.")
        Pg("SET search_path = " & Quote(SchemaOf(found)) & ", tsql, pg_catalog")
        _out.EnvChange(1, found, _db)
        _out.Message(False, 5701, 1, 0, "Changed database context to '" & found & "'.")
        _db = found
    End Sub

    Private Sub SetOption(t As List(Of Tok))
        If t.Count < 3 Then Throw New TsqlException(102, "Incorrect syntax near 'SET'.")
        If t(1).Kind = TK.Var Then
            Dim eq = t.FindIndex(Function(x) x.IsOp("="))
            If eq <> 2 Then Throw New TsqlException(102, "Incorrect syntax near '" & t(1).Text & "'.")
            Variable(t(1).Text)
            _vars(t(1).Text) = Literal(Evaluate(t.GetRange(3, t.Count - 3), _varTypes(t(1).Text)))
            Return
        End If
        Dim value = t(2).Text
        Dim isOn = t(t.Count - 1).IsWord("ON")
        Select Case t(1).Upper
            Case "DATEFORMAT"
                Dim f = value.ToUpperInvariant()
                If f <> "DMY" AndAlso f <> "MDY" AndAlso f <> "YMD" Then Throw New TsqlException(2741, "SET DATEFORMAT date order '" & value & "' is not supported.")
                Pg("SET DateStyle = 'ISO, " & f & "'")
            Case "LANGUAGE"
                Dim english = value.StartsWith("us_", StringComparison.OrdinalIgnoreCase) OrElse value.StartsWith("English", StringComparison.OrdinalIgnoreCase)
                ' This stub takes only English names (us_… or English…) and names starting with T,
                ' and every T name becomes Türkçe. SQL Server accepts each language it lists and
                ' keeps the one named, so SET LANGUAGE Français fails here with 2732 but works
                ' there.
                If Not english AndAlso Not value.StartsWith("T", StringComparison.OrdinalIgnoreCase) Then Throw New TsqlException(2732, "Error: language " & value & " is not supported.")
                _language = If(english, "us_english", "Türkçe")
                Pg("SET tsql.language = '" & _language & "'; SET DateStyle = 'ISO, " & If(english, "MDY", "DMY") & "'; SET tsql.datefirst = '" & If(english, 7, 1) & "'")
                _out.EnvChange(2, _language, "")
            Case "DATEFIRST"
                Pg("SET tsql.datefirst = '" & CInt(value) & "'")
            Case "IMPLICIT_TRANSACTIONS" : _implicit = isOn
            Case "NOCOUNT" : _noCount = isOn
            Case "IDENTITY_INSERT"
                ' After rows with given IDENTITY values, new rows go on from the largest.
                If Not isOn Then
                    Dim cols = TableColumns(t(Translator.NameEnd(t, 2) - 1).Text)
                    Dim id = If(cols Is Nothing, Nothing, cols.FirstOrDefault(Function(c) c.Value.EndsWith(" identity")).Key)
                    Dim table = Quote(t(Translator.NameEnd(t, 2) - 1).Text)
                    If id IsNot Nothing Then PgScalar("SELECT setval(pg_get_serial_sequence('" & table.Replace("'", "''") & "', '" & id.Replace("'", "''") &
                        "'), coalesce((SELECT max(" & Quote(id) & ") FROM " & table & "), 0) + 1, false)")
                End If
            ' These options are accepted and ignored. For example, XACT_ABORT ON does not make a
            ' runtime error roll back the transaction, and LOCK_TIMEOUT sets no wait limit, unlike
            ' on SQL Server.
            Case "TRANSACTION", "ANSI_NULLS", "QUOTED_IDENTIFIER", "ARITHABORT", "ANSI_WARNINGS", "ANSI_PADDING",
                 "CONCAT_NULL_YIELDS_NULL", "XACT_ABORT", "NUMERIC_ROUNDABORT", "LOCK_TIMEOUT", "TEXTSIZE", "DEADLOCK_PRIORITY",
                 "ANSI_NULL_DFLT_ON", "ANSI_DEFAULTS", "CURSOR_CLOSE_ON_COMMIT", "STATISTICS", "FMTONLY", "NOEXEC", "ARITHIGNORE"
            Case Else
                Throw New TsqlException(195, "'" & t(1).Text & "' is not a recognized SET option.")
        End Select
    End Sub

    Private Sub DeclareVars(t As List(Of Tok))
        For Each part In Translator.SplitCommas(t.GetRange(1, t.Count - 1))
            If part.Count < 2 OrElse part(0).Kind <> TK.Var Then Throw New TsqlException(102, "Incorrect syntax near 'DECLARE'.")
            Dim eq = part.FindIndex(Function(x) x.IsOp("="))
            Dim typeToks = part.GetRange(1, If(eq > 0, eq, part.Count) - 1)
            If typeToks.Count > 0 AndAlso typeToks(0).IsWord("AS") Then typeToks.RemoveAt(0)
            Dim pgType = Translator.MapType(typeToks, False)
            _varTypes(part(0).Text) = pgType
            _vars(part(0).Text) = If(eq > 0, Literal(Evaluate(part.GetRange(eq + 1, part.Count - eq - 1), pgType)), New Tok(TK.Raw, "NULL"))
        Next
    End Sub

    Private Function Evaluate(expr As List(Of Tok), Optional pgType As String = Nothing) As Object
        Dim sql = New Translator(Me).Expression(expr)
        If pgType IsNot Nothing Then sql = "CAST(" & sql & " AS " & pgType & ")"
        Return PgScalar("SELECT " & sql)
    End Function

    ''' <summary>EXEC of a procedure, of sp_executesql, or of a string of T-SQL.</summary>
    Private Sub ExecStatement(t As List(Of Tok))
        Dim i = 1
        If t.Count > 1 AndAlso t(1).Kind = TK.Group Then
            RunNested(Convert.ToString(Evaluate(t(1).Items)), Nothing)
            Return
        End If
        If i + 1 < t.Count AndAlso t(i).Kind = TK.Var AndAlso t(i + 1).IsOp("=") Then i += 2
        Dim nameEnd = Translator.NameEnd(t, i)
        Dim name = t(nameEnd - 1).Text
        Dim args As New List(Of KeyValuePair(Of String, Tok))
        If nameEnd < t.Count Then
            For Each a In Translator.SplitCommas(t.GetRange(nameEnd, t.Count - nameEnd))
                ' OUTPUT or OUT is dropped and the argument is passed by value, so the caller's
                ' variable never gets the procedure's value. SQL Server assigns it when the
                ' procedure ends.
                If a.Count > 1 AndAlso a(a.Count - 1).IsWord("OUTPUT", "OUT") Then a.RemoveAt(a.Count - 1)
                Dim pname As String = Nothing
                If a.Count > 2 AndAlso a(0).Kind = TK.Var AndAlso a(1).IsOp("=") Then pname = a(0).Text : a = a.GetRange(2, a.Count - 2)
                Dim value As Tok
                If a.Count = 1 AndAlso a(0).Kind = TK.Str Then
                    value = a(0)
                ElseIf a.Count = 1 AndAlso a(0).Kind = TK.Var Then
                    value = Variable(a(0).Text)
                ElseIf a.Count = 1 AndAlso a(0).IsWord("DEFAULT") Then
                    Continue For
                Else
                    value = Literal(Evaluate(a))
                End If
                args.Add(New KeyValuePair(Of String, Tok)(pname, value))
            Next
        End If
        CallProcedure(name, args)
    End Sub

    Private Sub CallProcedure(name As String, args As List(Of KeyValuePair(Of String, Tok)))
        Select Case name.ToLowerInvariant()
            Case "sp_executesql"
                If args.Count = 0 OrElse args(0).Value.Kind <> TK.Str Then Throw New TsqlException(214, "Procedure expects parameter '@statement' of type 'ntext/nchar/nvarchar'.")
                Dim scope As New Dictionary(Of String, Tok)(StringComparer.OrdinalIgnoreCase)
                ' From the third argument on, a value is bound only when it is named (@p = value);
                ' an unnamed one is dropped, and the parameter definition in the second argument
                ' is not read. SQL Server also binds unnamed values to the declared parameters in
                ' order.
                For k = 2 To args.Count - 1
                    If args(k).Key IsNot Nothing Then scope(args(k).Key) = args(k).Value
                Next
                RunNested(args(0).Value.Text, scope)
            Case "sp_addtype"
                If args.Count < 2 Then Throw New TsqlException(201, "Procedure 'sp_addtype' expects parameter '@phystype'.")
                ' The third argument of sp_addtype, the null type, is ignored here, while SQL
                ' Server uses it to make the type NULL or NOT NULL.
                Simple(Lexer.Lex("CREATE TYPE [" & args(0).Value.Text.Replace("]", "]]") & "] FROM " & args(1).Value.Text))
            Case Else
                RunProcedure(name, args)
        End Select
    End Sub

    ''' <summary>Runs T-SQL in its own variable scope (sp_executesql, EXEC('...')).</summary>
    Private Sub RunNested(text As String, scope As Dictionary(Of String, Tok))
        Dim oldVars = _vars, oldTypes = _varTypes
        _vars = If(scope, New Dictionary(Of String, Tok)(StringComparer.OrdinalIgnoreCase))
        _varTypes = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Try
            For Each s In Lexer.Parse(Lexer.Lex(text))
                Exec(s)
            Next
        Finally
            _vars = oldVars : _varTypes = oldTypes
        End Try
    End Sub

    ''' <summary>A procedure the database holds (kept as T-SQL by CREATE PROCEDURE).</summary>
    Private Sub RunProcedure(name As String, args As List(Of KeyValuePair(Of String, Tok)))
        Dim text As String
        Using cmd As New NpgsqlCommand("SELECT body FROM tsql.procs WHERE schema_name = @s AND name = @n", _pg)
            cmd.Parameters.AddWithValue("s", SchemaOf(_db)) : cmd.Parameters.AddWithValue("n", name.ToLowerInvariant())
            text = TryCast(cmd.ExecuteScalar(), String)
        End Using
        If text Is Nothing Then Throw New TsqlException(2812, "Could not find stored procedure '" & name & "'.")
        Dim toks = Lexer.Lex(text)
        Dim asAt = toks.FindIndex(Function(x) x.IsWord("AS"))
        Dim head = toks.GetRange(3, asAt - 3)
        If head.Count = 1 AndAlso head(0).Kind = TK.Group Then head = head(0).Items
        Dim scope As New Dictionary(Of String, Tok)(StringComparer.OrdinalIgnoreCase)
        Dim position = 0
        For Each p In Translator.SplitCommas(head)
            If p.Count = 0 Then Continue For
            Dim pname = p(0).Text
            Dim eq = p.FindIndex(Function(x) x.IsOp("="))
            Dim value As Tok = Nothing
            Dim named = args.FirstOrDefault(Function(a) a.Key IsNot Nothing AndAlso a.Key.Equals(pname, StringComparison.OrdinalIgnoreCase))
            If named.Value IsNot Nothing Then
                value = named.Value
            ElseIf position < args.Count AndAlso args(position).Key Is Nothing Then
                value = args(position).Value
            ElseIf eq > 0 Then
                value = p(eq + 1)
            Else
                Throw New TsqlException(201, "Procedure or function '" & name & "' expects parameter '" & pname & "', which was not supplied.")
            End If
            position += 1
            scope(pname) = value
        Next
        Dim oldVars = _vars, oldTypes = _varTypes
        _vars = scope : _varTypes = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Try
            For Each s In Lexer.Parse(toks.GetRange(asAt + 1, toks.Count - asAt - 1))
                Exec(s)
            Next
        Catch ex As ReturnSignal
        Finally
            _vars = oldVars : _varTypes = oldTypes
        End Try
    End Sub

    ' ------------------------------------------------------------------ PostgreSQL results

    ''' <summary>Runs a translated statement; inside a transaction a failed statement is undone alone, as on SQL Server.</summary>
    Private Sub RunPg(tr As Translation)
        Try
            RunPgOnce(tr)
        Catch ex As PostgresException When tr.Blanks.Count > 0 AndAlso (ex.SqlState = "22007" OrElse ex.SqlState = "22P02") AndAlso ex.MessageText.EndsWith("""""")
            ' A '' of a UNION branch met a date or number column: PostgreSQL says which types
            ' the branches make, and the '' becomes what SQL Server makes of it.
            For Each b In tr.Blanks : b.Marker.Text = "NULL" : Next
            For Each union In tr.Blanks.Select(Function(b) b.Union).Distinct()
                Dim oids As New List(Of UInteger)
                Using cmd As New NpgsqlCommand("SELECT * FROM (" & Render(union) & ") tsql_describe LIMIT 0", _pg)
                    Using rd = cmd.ExecuteReader()
                        For i = 0 To rd.FieldCount - 1 : oids.Add(rd.GetDataTypeOID(i)) : Next
                    End Using
                End Using
                For Each b In tr.Blanks.Where(Function(x) x.Union Is union)
                    Select Case If(b.Position < oids.Count, KindOf(oids(b.Position)), ColKind.Text)
                        Case ColKind.DateTime : b.Marker.Text = "'1900-01-01'"
                        Case ColKind.Int, ColKind.Decimal, ColKind.Float : b.Marker.Text = "0"
                        Case ColKind.Bit : b.Marker.Text = "false"
                        Case Else : b.Marker.Text = "''"
                    End Select
                Next
            Next
            tr.Sql = Render(tr.Toks)
            RunPgOnce(tr)
        End Try
    End Sub

    Private Sub RunPgOnce(tr As Translation)
        If Program.Trace Then Console.Error.WriteLine("[" & _spid & "] " & tr.Sql)
        Dim savepoint = _tranCount > 0
        If savepoint Then Pg("SAVEPOINT tsql_statement")
        Try
            Using cmd As New NpgsqlCommand(tr.Sql, _pg) With {.CommandTimeout = 0}
                _cmd = cmd
                Using rd = cmd.ExecuteReader()
                    Dim results As New List(Of Action)
                    Do
                        If rd.FieldCount > 0 Then results.Add(ReadRows(rd, tr))
                    Loop While rd.NextResult()
                    rd.Close()
                    For Each send In results : send() : Next
                    If results.Count = 0 Then
                        _rowCount = Math.Max(rd.RecordsAffected, 0)
                        Dim counted = tr.CurCmd >= &HC3 AndAlso Not _noCount
                        _out.Done(If(_inRpc, &HFF, &HFD), If(counted, &H11, 1), tr.CurCmd, _rowCount)
                    End If
                End Using
            End Using
            If savepoint Then Pg("RELEASE SAVEPOINT tsql_statement")
        Catch ex As Exception
            If savepoint AndAlso _pg.FullState = Data.ConnectionState.Open Then
                Try : Pg("ROLLBACK TO SAVEPOINT tsql_statement") : Catch : End Try
            End If
            Throw
        Finally
            _cmd = Nothing
        End Try
    End Sub

    Private Shared ReadOnly RowDescriptionField As FieldInfo = GetType(NpgsqlDataReader).GetField("RowDescription", BindingFlags.NonPublic Or BindingFlags.Instance)

    ''' <summary>Reads a result set; what it returns sends it once the reader is closed (names may need a look-up).</summary>
    Private Function ReadRows(rd As NpgsqlDataReader, tr As Translation) As Action
        Dim n = rd.FieldCount
        Dim cols As New List(Of ResultColumn)
        Dim oids(n - 1) As UInteger
        Dim sources(n - 1) As Long
        Dim typmods(n - 1) As Integer
        Dim fields As IList = Nothing
        Try
            Dim desc = RowDescriptionField.GetValue(rd)
            fields = CType(desc.GetType().GetProperty("Fields", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(desc), IList)
        Catch
        End Try
        For i = 0 To n - 1
            oids(i) = rd.GetDataTypeOID(i)
            If fields IsNot Nothing Then
                Dim f = fields(i)
                Dim tableOid = CLng(CUInt(f.GetType().GetProperty("TableOID", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(f)))
                Dim attnum = CLng(CShort(f.GetType().GetProperty("ColumnAttributeNumber", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(f)))
                If tableOid <> 0 Then sources(i) = (tableOid << 16) Or attnum
                typmods(i) = CInt(f.GetType().GetProperty("TypeModifier", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(f))
            End If
            cols.Add(New ResultColumn With {.Kind = KindOf(oids(i)), .Size = SizeOf(oids(i))})
            ' numeric(p,s) keeps its scale; a computed numeric takes the largest scale of its values.
            If cols(i).Kind = ColKind.Decimal AndAlso typmods(i) >= 4 Then cols(i).Scale = (typmods(i) - 4) And &HFFFF
        Next
        Dim rows As New List(Of Object())
        While rd.Read()
            Dim values(n - 1) As Object
            For i = 0 To n - 1
                If rd.IsDBNull(i) Then values(i) = DBNull.Value : Continue For
                Dim v As Object
                Select Case cols(i).Kind
                    Case ColKind.Text
                        v = If(oids(i) = 25 OrElse oids(i) = 1042 OrElse oids(i) = 1043, rd.GetString(i), Convert.ToString(rd.GetValue(i), CultureInfo.InvariantCulture))
                        If CStr(v).Length > 4000 Then cols(i).Size = 4001
                    Case ColKind.Decimal
                        Dim d = rd.GetDecimal(i)
                        cols(i).Scale = Math.Max(cols(i).Scale, (Decimal.GetBits(d)(3) >> 16) And 255)
                        v = d
                    Case Else
                        v = rd.GetValue(i)
                End Select
                values(i) = v
            Next
            rows.Add(values)
            If _attention Then Throw New ReturnSignal()
        End While
        Dim pgNames = Enumerable.Range(0, n).Select(Function(i) rd.GetName(i)).ToArray()
        Return Sub()
                   Dim names = ColumnNames(pgNames, tr, sources)
                   For i = 0 To n - 1
                       cols(i).Name = names(i)
                       If cols(i).Kind = ColKind.Decimal Then cols(i).Scale = Math.Min(cols(i).Scale, 28)
                   Next
                   _out.ColMetadata(cols)
                   For Each row In rows
                       _out.Row(cols, row)
                       If _ch IsNot Nothing AndAlso _out.Buf.Length > _ch.PacketSize * 8 Then Flush(False)
                   Next
                   _rowCount = rows.Count
                   _out.Done(If(_inRpc, &HFF, &HFD), If(_noCount, 1, &H11), &HC1, rows.Count)
               End Sub
    End Function

    Private Shared Function KindOf(oid As UInteger) As ColKind
        Select Case oid
            Case 20, 21, 23, 26 : Return ColKind.Int
            Case 16 : Return ColKind.Bit
            Case 700, 701 : Return ColKind.Float
            Case 1700, 790 : Return ColKind.Decimal
            Case 1082, 1114, 1184 : Return ColKind.DateTime
            Case 17 : Return ColKind.Binary
            Case Else : Return ColKind.Text
        End Select
    End Function

    Private Shared Function SizeOf(oid As UInteger) As Integer
        Select Case oid
            Case 20, 26 : Return 8
            Case 21 : Return 2
            Case 23, 700 : Return 4
            Case 701 : Return 8
            Case 17 : Return 8000
            Case Else : Return 4000
        End Select
    End Function

    ''' <summary>Result names as SQL Server gives them: as the query wrote them, as the schema wrote them for *.</summary>
    Private Function ColumnNames(pgNames As String(), tr As Translation, sources As Long()) As String()
        Dim n = pgNames.Length
        Dim result(n - 1) As String
        Dim fromList(n - 1) As Boolean
        If tr.Names IsNot Nothing Then
            Dim star = tr.Names.IndexOf(Nothing)
            If star < 0 AndAlso tr.Names.Count = n Then
                For i = 0 To n - 1 : result(i) = tr.Names(i) : fromList(i) = True : Next
            ElseIf star >= 0 AndAlso tr.Names.LastIndexOf(Nothing) = star Then
                Dim after = tr.Names.Count - star - 1
                For i = 0 To n - 1
                    If i < star Then
                        result(i) = tr.Names(i) : fromList(i) = True
                    ElseIf i >= n - after Then
                        result(i) = tr.Names(tr.Names.Count - (n - i)) : fromList(i) = True
                    End If
                Next
            End If
        End If
        Dim missing = sources.Where(Function(s, i) Not fromList(i) AndAlso s <> 0 AndAlso Not _names.ContainsKey(s)).Select(Function(s) s >> 16).Distinct().ToList()
        If missing.Count > 0 Then
            Using cmd As New NpgsqlCommand("SELECT attrelid::int8, attnum::int8, coalesce(col_description(attrelid, attnum), attname) FROM pg_attribute " &
                                           "WHERE attrelid = ANY(@o) AND attnum > 0", _pg)
                cmd.Parameters.AddWithValue("o", missing.Select(Function(o) CUInt(o)).ToArray()).NpgsqlDbType = NpgsqlTypes.NpgsqlDbType.Array Or NpgsqlTypes.NpgsqlDbType.Oid
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        _names((r.GetInt64(0) << 16) Or r.GetInt64(1)) = r.GetString(2)
                    End While
                End Using
            End Using
        End If
        For i = 0 To n - 1
            If fromList(i) Then Continue For
            Dim pgName = pgNames(i)
            Dim spelled As String = Nothing
            If sources(i) <> 0 AndAlso _names.TryGetValue(sources(i), spelled) AndAlso spelled.ToLowerInvariant() = pgName Then
                result(i) = spelled
            ElseIf tr.Spellings.TryGetValue(pgName, spelled) Then
                result(i) = spelled
            Else
                result(i) = pgName
            End If
        Next
        Return result
    End Function

    ' ------------------------------------------------------------------ translation context

    ''' <summary>A value as a T-SQL literal token.</summary>
    Public Shared Function Literal(v As Object) As Tok
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return New Tok(TK.Raw, "NULL")
        Dim inv = CultureInfo.InvariantCulture
        Select Case True
            Case TypeOf v Is String : Return New Tok(TK.Str, CStr(v))
            Case TypeOf v Is Boolean : Return New Tok(TK.Num, If(CBool(v), "1", "0"))
            Case TypeOf v Is Byte, TypeOf v Is Short, TypeOf v Is Integer, TypeOf v Is Long, TypeOf v Is Decimal, TypeOf v Is UInteger
                Dim s = Convert.ToString(v, inv)
                Return If(s.StartsWith("-"), New Tok(TK.Raw, "(" & s & ")"), New Tok(TK.Num, s))
            Case TypeOf v Is Double, TypeOf v Is Single
                Return New Tok(TK.Raw, "CAST('" & Convert.ToDouble(v).ToString("R", inv) & "' AS double precision)")
            Case TypeOf v Is Date : Return New Tok(TK.Raw, "timestamp '" & CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff", inv) & "'")
            Case TypeOf v Is TimeSpan : Return New Tok(TK.Raw, "time '" & CType(v, TimeSpan).ToString() & "'")
            Case TypeOf v Is Byte() : Return New Tok(TK.Raw, "'\x" & BitConverter.ToString(CType(v, Byte())).Replace("-", "") & "'::bytea")
            Case Else : Return New Tok(TK.Str, Convert.ToString(v, inv))
        End Select
    End Function

    Public Function Variable(name As String) As Tok Implements ITranslationContext.Variable
        Dim t As Tok = Nothing
        If _vars.TryGetValue(name, t) Then Return t
        Throw New TsqlException(137, "Must declare the scalar variable """ & name & """.", 15)
    End Function

    Public Function SystemVariable(name As String) As String Implements ITranslationContext.SystemVariable
        Select Case name
            Case "IDENTITY" : Return "tsql.identity()"
            Case "TRANCOUNT" : Return _tranCount.ToString()
            Case "ROWCOUNT" : Return _rowCount.ToString()
            ' @@ERROR is always 0 in this stub. SQL Server gives the number of the error raised by
            ' the last statement, or 0 if that statement succeeded.
            Case "ERROR" : Return "0"
            Case "SPID" : Return _spid.ToString()
            Case "VERSION" : Return "'Microsoft SQL Server (a stand-in on PostgreSQL, written for GalroNex)'"
            Case "SERVERNAME" : Return "'" & Program.ServerName & "'"
            Case "LANGUAGE" : Return "'" & _language & "'"
            Case "DATEFIRST" : Return "current_setting('tsql.datefirst')::int"
        End Select
        Throw New TsqlException(137, "Must declare the scalar variable ""@@" & name & """.", 15)
    End Function

    Public Function TableColumns(table As String) As List(Of KeyValuePair(Of String, String)) Implements ITranslationContext.TableColumns
        Dim key = table.ToLowerInvariant()
        Dim cols As List(Of KeyValuePair(Of String, String)) = Nothing
        If _columns.TryGetValue(key, cols) Then Return cols
        cols = New List(Of KeyValuePair(Of String, String))
        Using cmd As New NpgsqlCommand("SELECT a.attname::text, format_type(CASE WHEN t.typbasetype <> 0 THEN t.typbasetype ELSE a.atttypid END, " &
            "CASE WHEN t.typbasetype <> 0 THEN t.typtypmod ELSE a.atttypmod END) || CASE WHEN a.attidentity <> '' THEN ' identity' ELSE '' END " &
            "FROM pg_attribute a JOIN pg_type t ON t.oid = a.atttypid WHERE a.attrelid = to_regclass(@t) AND a.attnum > 0 AND NOT a.attisdropped ORDER BY a.attnum", _pg)
            cmd.Parameters.AddWithValue("t", Quote(key))
            Using r = cmd.ExecuteReader()
                While r.Read()
                    cols.Add(New KeyValuePair(Of String, String)(r.GetString(0), r.GetString(1)))
                End While
            End Using
        End Using
        If cols.Count = 0 Then Return Nothing
        _columns(key) = cols
        Return cols
    End Function

    ' ------------------------------------------------------------------ databases (for DDL and the script mode)

    Public ReadOnly Property CurrentSchema As String
        Get
            Return SchemaOf(_db)
        End Get
    End Property

    ''' <summary>CREATE DATABASE: a schema, listed in sysdatabases.</summary>
    Public Function CreateDatabaseSql(name As String) As List(Of String)
        If FindDatabase(name) IsNot Nothing Then Throw New TsqlException(1801, "Database '" & name & "' already exists. Choose a different database name.")
        Return New List(Of String) From {"CREATE SCHEMA " & Quote(SchemaOf(name)),
            "INSERT INTO tsql.databases VALUES ('" & name.Replace("'", "''") & "', '" & SchemaOf(name).Replace("'", "''") & "')"}
    End Function

    Public Function DropDatabaseSql(name As String) As List(Of String)
        Dim found = FindDatabase(name)
        If found Is Nothing OrElse found.Equals("master", StringComparison.OrdinalIgnoreCase) Then Throw New TsqlException(3701, "Cannot drop the database '" & name & "', because it does not exist or you do not have permission.")
        Return New List(Of String) From {"DROP SCHEMA " & Quote(SchemaOf(found)) & " CASCADE",
            "DELETE FROM tsql.procs WHERE schema_name = '" & SchemaOf(found).Replace("'", "''") & "'",
            "DELETE FROM tsql.databases WHERE name = '" & found.Replace("'", "''") & "'"}
    End Function

    ''' <summary>Runs a script for the command-line mode; errors are printed and counted.</summary>
    Public Function RunScript(script As String) As Integer
        Dim failed = 0
        Dim batches = Text.RegularExpressions.Regex.Split(script, "^\s*GO\s*(?:--.*)?$", Text.RegularExpressions.RegexOptions.Multiline Or Text.RegularExpressions.RegexOptions.IgnoreCase)
        For Each b In batches
            If b.Trim() = "" Then Continue For
            _out = New TdsWriter
            Try
                _vars.Clear() : _varTypes.Clear()
                RunBatch(b)
            Catch ex As ReturnSignal
            Catch ex As Exception
                Dim number = 50000, message = ex.Message
                If TypeOf ex Is TsqlException Then number = CType(ex, TsqlException).Number
                If TypeOf ex Is PostgresException Then Errors.FromPostgres(CType(ex, PostgresException), number, message, _spellings)
                Console.Error.WriteLine("Msg " & number & ": " & message)
                failed += 1
            End Try
        Next
        Return failed
    End Function
End Class
