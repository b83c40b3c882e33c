' Logs in to the SvcMain service named in App.config with the database password given on the
' command line, puts two rows in a table, reads them back and prints them, then logs off.
Public Module Program
    Public Sub Main(ByVal args As String())
        Dim client As New SvcMainClient()
        ' The password is the first command-line argument, or empty if none is given, and it goes
        ' in the last slot. An empty session id is taken to mean the login failed.
        Dim sessionId As String = client.FLoginViaDBAuthentication("127.0.0.1", "", Environment.MachineName, "", "", If(args.Length > 0, args(0), ""))
        If sessionId = "" Then
            Console.WriteLine("Login failed: wrong database password.")
            ' Close here as well, so the connection is released on this early exit too.
            client.Close()
            Return
        End If
        Console.WriteLine("Logged in.")
        client.FSetDBName("Example", "ExampleLog")
        ' Dropping the table first means the later CREATE does not meet an existing table when the
        ' example runs again.
        client.FExecuteCommand(sessionId, "DROP TABLE IF EXISTS Fruit", ClsCompositeTypeConnectionType.Company, Nothing)
        client.FExecuteCommand(sessionId, "CREATE TABLE Fruit(Code TEXT, Name TEXT)", ClsCompositeTypeConnectionType.Company, Nothing)
        ' Each pair holds a code and then a name. For example, "A1" binds to @Code and "Apple"
        ' binds to @Name.
        For Each fruit As String() In {New String() {"A1", "Apple"}, New String() {"B2", "Banana"}}
            Dim code As New ClsCompositeTypeStrucParameter()
            code.StrFieldName = "@Code"
            code.StrFieldValue = fruit(0)
            Dim name As New ClsCompositeTypeStrucParameter()
            name.StrFieldName = "@Name"
            name.StrFieldValue = fruit(1)
            ' The values are sent as named parameters, not pasted into the SQL text.
            client.FExecuteCommand(sessionId, "INSERT INTO Fruit VALUES (@Code, @Name)", ClsCompositeTypeConnectionType.Company, {code, name})
        Next

        Dim table As DataTable = Nothing
        Dim errMessage As String = Nothing
        ' Read the table only when the call returns True.
        If client.FGetDataTable("SELECT Code, Name FROM Fruit ORDER BY Code", sessionId, ClsCompositeTypeConnectionType.Company, Nothing, table, errMessage) Then
            For Each row As DataRow In table.Rows
                ' ORDER BY Code prints A1 before B2.
                Console.WriteLine(row("Code") & "  " & row("Name"))
            Next
        Else
            Console.WriteLine("Query failed: " & errMessage)
        End If
        ' Log off while the channel is still open, before Close.
        client.FLogOff(sessionId)
        Console.WriteLine("Logged off.")
        client.Close()
    End Sub
End Module
