''' <summary>
''' Runs one session through the Task-returning client calls and checks that they give what the
''' synchronous calls return in the other test classes. A database-password login yields a GUID
''' session id, and CREATE TABLE reports success with zero affected rows. An inserted value reads
''' back through both the table query and the byte-array query, and log-off ends the session.
''' </summary>
Public Class AsyncTests
    <Fact>
    Public Async Function AsyncFormsReturnWhatSyncFormsReturn() As Task
        Using standIn As New StandIn()
            Dim client As SvcMainClient = standIn.NewClient()
            Dim sessionId As String = Await client.FLoginViaDBAuthenticationAsync("127.0.0.1", "", "pc1", "", "", SvcMainStandIn.Program.DefaultDbPassword)
            Assert.True(Guid.TryParse(sessionId, Nothing))
            Assert.Equal({"True", "0"}, Await client.FExecuteCommandAsync(sessionId, "CREATE TABLE T(A)", ClsCompositeTypeConnectionType.Company, Nothing))
            Await client.FExecuteCommandAsync(sessionId, "INSERT INTO T VALUES ('abc')", ClsCompositeTypeConnectionType.Company, Nothing)
            Dim result As IResult = Await client.FGetDataTableAsync(New ClsQueryInfo("SELECT A FROM T", sessionId, ClsCompositeTypeConnectionType.Company, Nothing))
            Assert.Equal("abc", result.DTTable.Rows(0)(0))
            Dim data As ClsDataInfo = Await client.FGetDataByteArrayAsync("SELECT A FROM T", sessionId, ClsCompositeTypeConnectionType.Company, Nothing)
            ' The single stored value abc is three bytes long, so IntLength is 3.
            Assert.Equal(3L, data.IntLength)
            Assert.Equal("sa", Await client.FGetAllUsersAsync("nobody"))
            Await client.FLogOffAsync(sessionId)
            Assert.Equal("", client.FGetAllUsers("nobody"))
        End Using
    End Function
End Class
