' A stand-in for SQL Server, written for GalroNex. It listens for SqlClient on 127.0.0.1:1433, speaks
' TDS 7.4 and hands every T-SQL statement on to PostgreSQL (each SQL Server database is a schema
' of one PostgreSQL database). With -script it creates a database and runs a T-SQL script in it.
Imports System.Configuration
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Npgsql

Module Program
    Public ServerName As String = Environment.MachineName
    Public PgConnectionString As String
    Public PgDatabase As String
    ''' <summary>SQLSERVER_TRACE=1 prints every statement as it goes to PostgreSQL.</summary>
    Public ReadOnly Trace As Boolean = Environment.GetEnvironmentVariable("SQLSERVER_TRACE") = "1"

    Function Main(args As String()) As Integer
        Dim cfg = ConfigurationManager.AppSettings
        PgDatabase = If(cfg("PgDatabase"), "sqlserver")
        Dim b As New NpgsqlConnectionStringBuilder With {
            .Host = If(cfg("PgHost"), "127.0.0.1"), .Port = CInt(If(cfg("PgPort"), "5432")),
            .Username = If(cfg("PgUser"), "postgres"), .Password = cfg("PgPassword"), .Database = PgDatabase,
            .Enlist = False, .MaxPoolSize = 200}
        PgConnectionString = b.ToString()
        Try
            PgSetup.Ensure()
        Catch ex As Exception
            Console.Error.WriteLine("PostgreSQL is not ready (" & b.Host & ":" & b.Port & "/" & PgDatabase & "): " & ex.Message)
            Return 2
        End Try
        If args.Length >= 1 AndAlso args(0) = "-script" Then Return Script(args)
        If args.Length > 0 Then
            Console.Error.WriteLine("usage: SqlServer.exe                      serve TDS on ListenAddress:ListenPort" & vbLf &
                                    "       SqlServer.exe -script DB [file.sql] create DB and run the T-SQL file in it, if DB is absent")
            Return 1
        End If
        Dim listener As New TcpListener(IPAddress.Parse(If(cfg("ListenAddress"), "127.0.0.1")), CInt(If(cfg("ListenPort"), "1433")))
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on " & listener.LocalEndpoint.ToString() & ", data in PostgreSQL " & b.Host & ":" & b.Port & "/" & PgDatabase)
        Do
            Dim client = listener.AcceptTcpClient()
            Dim session As New Session(client)
            Dim t As New Thread(AddressOf session.Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Function

    ''' <summary>-script DB [file]: creates the database and runs the file in it (GO separates batches); an existing database is left as it is.</summary>
    Private Function Script(args As String()) As Integer
        If args.Length < 2 Then Console.Error.WriteLine("-script needs a database name") : Return 1
        Dim master As New Session("master")
        If master.FindDatabase(args(1)) IsNot Nothing Then Console.WriteLine(args(1) & " exists.") : Return 0
        If master.RunScript("CREATE DATABASE [" & args(1).Replace("]", "]]") & "]") > 0 Then Return 1
        If args.Length < 3 Then Return 0
        Dim s As New Session(args(1))
        Dim errors = s.RunScript(IO.File.ReadAllText(args(2)))
        Console.WriteLine(args(2) & ": " & If(errors = 0, "done", errors & " batch(es) failed") & ".")
        Return If(errors = 0, 0, 1)
    End Function
End Module
