' A stand-in for SQL Server, written for GalroNex: PostgreSQL errors worded as SQL Server words them.
Imports Npgsql

Module Errors
    ''' <summary>Gives the SQL Server error number and message for a PostgreSQL error.</summary>
    Sub FromPostgres(ex As PostgresException, ByRef number As Integer, ByRef message As String, spellings As Dictionary(Of String, String))
        Dim m = Text.RegularExpressions.Regex.Match(ex.MessageText, """([^""]+)""")
        Dim name = If(m.Success, m.Groups(1).Value, "")
        Dim spelled As String = Nothing
        If spellings.TryGetValue(name, spelled) Then name = spelled
        Select Case ex.SqlState
            Case "42P01"
                If ex.MessageText.StartsWith("missing FROM-clause") Then
                    number = 4104 : message = "The multi-part identifier """ & name & """ could not be bound."
                Else
                    number = 208 : message = "Invalid object name '" & name & "'."
                End If
            Case "42703"
                number = 207
                Dim dot = name.LastIndexOf("."c)
                If dot >= 0 AndAlso spellings.TryGetValue(name.Substring(dot + 1), spelled) Then name = "." & spelled
                message = "Invalid column name '" & If(dot >= 0, name.Substring(dot + 1), name) & "'."
            Case "42P07", "42710" : number = 2714 : message = "There is already an object named '" & name & "' in the database."
            Case "23505"
                ' A duplicate key gives 2627 only when the constraint name starts with pk, and
                ' otherwise 2601 with UNIQUE KEY wording. SQL Server gives 2627 for any PRIMARY
                ' KEY or UNIQUE constraint and keeps 2601, worded differently, for unique indexes.
                number = If(ex.ConstraintName IsNot Nothing AndAlso ex.ConstraintName.StartsWith("pk", StringComparison.OrdinalIgnoreCase), 2627, 2601)
                message = "Violation of " & If(number = 2627, "PRIMARY KEY", "UNIQUE KEY") & " constraint '" & ex.ConstraintName &
                          "'. Cannot insert duplicate key in object 'dbo." & ex.TableName & "'. " & ex.Detail
            Case "23502"
                number = 515
                message = "Cannot insert the value NULL into column '" & ex.ColumnName & "', table '" & ex.TableName & "'; column does not allow nulls."
            Case "23503" : number = 547 : message = "The statement conflicted with the FOREIGN KEY constraint '" & ex.ConstraintName & "'. " & ex.Detail
            Case "22012" : number = 8134 : message = "Divide by zero error encountered."
            Case "22001" : number = 8152 : message = "String or binary data would be truncated."
            Case "22003" : number = 8115 : message = "Arithmetic overflow error converting expression to data type: " & ex.MessageText
            Case "22P02", "22007", "22008" : number = 245 : message = "Conversion failed: " & ex.MessageText
            Case "42601" : number = 102 : message = "Incorrect syntax: " & ex.MessageText
            Case "42883" : number = 195 : message = ex.MessageText & If(ex.Hint IsNot Nothing, " (" & ex.Hint & ")", "")
            Case "42804" : number = 206 : message = "Operand type clash: " & ex.MessageText
            Case "40P01" : number = 1205 : message = "Transaction was deadlocked on resources with another process and has been chosen as the deadlock victim. Rerun the transaction."
            Case "3F000" : number = 2760 : message = "The specified schema name does not exist: " & ex.MessageText
            Case Else : number = 50000 : message = ex.MessageText
        End Select
    End Sub
End Module
