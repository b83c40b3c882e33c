''' <summary>
''' Exercises the single-command client calls against the Company database: FExecuteCommand, both
''' FGetDataTable overloads, FGetDataByteArray and FExecuteScalar. CreateItems sets up the Items
''' table that most tests read, and Parameter builds the @-named parameters that the SQL refers to.
''' Each call is also given a failing case to show how it reports errors.
''' </summary>
Public Class DataTests
    Private Shared Function Parameter(ByVal name As String, ByVal value As String) As ClsCompositeTypeStrucParameter
        Dim result As New ClsCompositeTypeStrucParameter()
        result.StrFieldName = name
        result.StrFieldValue = value
        Return result
    End Function

    ''' <summary>Table Items on the Company database with rows (A1, Apple) and (B2, Banana); the results of the two inserts.</summary>
    Private Shared Function CreateItems(ByVal client As SvcMainClient, ByVal sessionId As String) As String()()
        client.FExecuteCommand(sessionId, "CREATE TABLE Items(Code TEXT, Name TEXT)", ClsCompositeTypeConnectionType.Company, Nothing)
        ' Each row string is split at its space into the @Code and @Name values, and the result of
        ' each insert is returned so the caller can check it.
        Return {"A1 Apple", "B2 Banana"}.Select(Function(row) client.FExecuteCommand(sessionId, "INSERT INTO Items VALUES (@Code, @Name)", ClsCompositeTypeConnectionType.Company,
            {Parameter("@Code", row.Split(" "c)(0)), Parameter("@Name", row.Split(" "c)(1))})).ToArray()
    End Function

    <Fact>
    Public Sub CommandWithParametersInsertsRows()
        Using standIn As New StandIn()
            Dim sessionId As String = Nothing
            Dim client As SvcMainClient = standIn.LogIn(sessionId)
            For Each result As String() In CreateItems(client, sessionId)
                ' FExecuteCommand answers with a success flag and an affected-row count, both as
                ' strings; each insert touches one row.
                Assert.Equal({"True", "1"}, result)
            Next
            ' With no WHERE clause the update touches both Items rows, so the count is 2.
            Assert.Equal({"True", "2"}, client.FExecuteCommand(sessionId, "UPDATE Items SET Name = 'x'", ClsCompositeTypeConnectionType.Company, Nothing))
            Assert.Equal("False", client.FExecuteCommand(sessionId, "INSERT INTO Nowhere VALUES (1)", ClsCompositeTypeConnectionType.Company, Nothing)(0))
        End Using
    End Sub

    <Fact>
    Public Sub TableQueryReturnsRowsOrTheError()
        Using standIn As New StandIn()
            Dim sessionId As String = Nothing
            Dim client As SvcMainClient = standIn.LogIn(sessionId)
            CreateItems(client, sessionId)
            Dim table As DataTable = Nothing
            Dim errMessage As String = Nothing
            ' This overload returns the success flag and hands back the table and the error text
            ' through its last two arguments.
            Assert.True(client.FGetDataTable("SELECT Code, Name FROM Items ORDER BY Code", sessionId, ClsCompositeTypeConnectionType.Company, Nothing, table, errMessage))
            Assert.Equal({"A1 Apple", "B2 Banana"}, table.Rows.Cast(Of DataRow)().Select(Function(r) r("Code") & " " & r("Name")))
            Assert.True(client.FGetDataTable("SELECT Name FROM Items WHERE Code = @Code", sessionId, ClsCompositeTypeConnectionType.Company, {Parameter("@Code", "B2")}, table, errMessage))
            Assert.Equal("Banana", Assert.Single(table.Rows.Cast(Of DataRow)())("Name"))

            Dim result As IResult = client.FGetDataTable(New ClsQueryInfo("SELECT COUNT(*) FROM Items", sessionId, ClsCompositeTypeConnectionType.Company, Nothing))
            Assert.True(result.BlnResult)
            ' The count arrives as a Long, so it is compared with 2L.
            Assert.Equal(2L, result.DTTable.Rows(0)(0))

            ' A key column repeated by a join keeps every row.
            client.FExecuteCommand(sessionId, "CREATE TABLE Stock(Code TEXT PRIMARY KEY)", ClsCompositeTypeConnectionType.Company, Nothing)
            client.FExecuteCommand(sessionId, "INSERT INTO Stock VALUES ('A1')", ClsCompositeTypeConnectionType.Company, Nothing)
            ' One Stock row times two Items rows gives two rows, ordered by Name.
            Assert.True(client.FGetDataTable("SELECT s.Code, i.Name FROM Stock s, Items i ORDER BY i.Name", sessionId, ClsCompositeTypeConnectionType.Company, Nothing, table, errMessage))
            Assert.Equal({"A1 Apple", "A1 Banana"}, table.Rows.Cast(Of DataRow)().Select(Function(r) r("Code") & " " & r("Name")))

            ' A parse failure returns False together with the database's own message.
            Assert.False(client.FGetDataTable("SELECT FROM", sessionId, ClsCompositeTypeConnectionType.Company, Nothing, table, errMessage))
            Assert.Contains("syntax error", errMessage)
            ' An unknown session id gives False and the fixed message Session not found.
            Assert.False(client.FGetDataTable("SELECT 1", "unknown", ClsCompositeTypeConnectionType.Company, Nothing, table, errMessage))
            Assert.Equal("Session not found", errMessage)
        End Using
    End Sub

    <Fact>
    Public Sub ByteArrayComesBackAsAStream()
        Using standIn As New StandIn()
            Dim sessionId As String = Nothing
            Dim client As SvcMainClient = standIn.LogIn(sessionId)
            client.FExecuteCommand(sessionId, "CREATE TABLE Files(Id INTEGER, Data BLOB)", ClsCompositeTypeConnectionType.Company, Nothing)
            client.FExecuteCommand(sessionId, "INSERT INTO Files VALUES (1, X'00FF10')", ClsCompositeTypeConnectionType.Company, Nothing)
            Dim stream As Stream = Nothing
            ' The blob's length, 3, is the return value, and its bytes come back through the
            ' stream argument; the @Id value is passed as the text 1 and still matches the INTEGER
            ' column.
            Assert.Equal(3L, client.FGetDataByteArray("SELECT Data FROM Files WHERE Id = @Id", sessionId, ClsCompositeTypeConnectionType.Company, {Parameter("@Id", "1")}, stream))
            Dim bytes As New MemoryStream()
            stream.CopyTo(bytes)
            Assert.Equal(New Byte() {0, 255, 16}, bytes.ToArray())
            ' When no row matches, the length is 0.
            Assert.Equal(0L, client.FGetDataByteArray("SELECT Data FROM Files WHERE Id = 2", sessionId, ClsCompositeTypeConnectionType.Company, Nothing, stream))
            ' An SQL error gives -1, which keeps it distinct from an empty result.
            Assert.Equal(-1L, client.FGetDataByteArray("SELECT Data FROM Nowhere", sessionId, ClsCompositeTypeConnectionType.Company, Nothing, stream))
        End Using
    End Sub

    <Fact>
    Public Sub ScalarReturnsTheFirstValue()
        Using standIn As New StandIn()
            Dim sessionId As String = Nothing
            Dim client As SvcMainClient = standIn.LogIn(sessionId)
            CreateItems(client, sessionId)
            ' FExecuteScalar returns the flag followed by the value, here the count 2 as a Long.
            Assert.Equal(New Object() {True, 2L}, client.FExecuteScalar(sessionId, "SELECT COUNT(*) FROM Items", ClsCompositeTypeConnectionType.Company))
            ' An unknown session yields False and the message, in the same two-element shape.
            Assert.Equal(New Object() {False, "Session not found"}, client.FExecuteScalar("unknown", "SELECT COUNT(*) FROM Items", ClsCompositeTypeConnectionType.Company))
        End Using
    End Sub

    <Fact>
    Public Sub ConnectionTypePicksTheDatabase()
        Using standIn As New StandIn()
            Dim sessionId As String = Nothing
            Dim client As SvcMainClient = standIn.LogIn(sessionId)
            CreateItems(client, sessionId)
            Dim table As DataTable = Nothing
            Dim errMessage As String = Nothing
            ' Items lives on the Company database, so the same query run over LogServer finds no
            ' such table.
            Assert.False(client.FGetDataTable("SELECT * FROM Items", sessionId, ClsCompositeTypeConnectionType.LogServer, Nothing, table, errMessage))
            Assert.Contains("no such table", errMessage)
            ' Once the company database name is changed to Other, the Company query no longer
            ' finds Items and fails.
            client.FSetDBName("Other", "Log")
            Assert.False(client.FGetDataTable("SELECT * FROM Items", sessionId, ClsCompositeTypeConnectionType.Company, Nothing, table, errMessage))
        End Using
    End Sub
End Class
