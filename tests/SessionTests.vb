''' <summary>
''' Checks sessions and server identity through SvcMainClient: each constructor reaching the StandIn
''' host, user-table and database-password logins, log-off, the server check, database names and the
''' user list. A successful login returns a GUID session id and a failed one returns an empty
''' string. FGetAllUsers reflects which sessions are open.
''' </summary>
Public Class SessionTests
    ''' <summary>
    ''' The parameterless and named-endpoint constructors read this address from configuration.
    ''' </summary>
    Private Const ConfiguredAddress As String = "http://127.0.0.1:8733/SvcMain.svc"

    <Fact>
    Public Sub EveryConstructorReachesTheService()
        Using standIn As New StandIn()
            ' New() and New(name) take the configured address; they are pointed at this stand-in before first use.
            Dim configured As SvcMainClient() = {New SvcMainClient(), New SvcMainClient("SvcMainEndpoint")}
            For Each client As SvcMainClient In configured
                Assert.Equal(ConfiguredAddress, client.Endpoint.Address.Uri.ToString())
                client.Endpoint.Address = New EndpointAddress(standIn.Address)
            Next
            Dim clients As SvcMainClient() = configured.Concat({
                New SvcMainClient("SvcMainEndpoint", standIn.Address),
                New SvcMainClient("SvcMainEndpoint", New EndpointAddress(standIn.Address)),
                standIn.NewClient()}).ToArray()
            For Each client As SvcMainClient In clients
                ' A client must reach the host for this call to return File.
                Assert.Equal("File", client.FGetFileDBName(""))
                client.Close()
            Next
            ' An endpoint name missing from configuration throws as soon as the client is
            ' constructed.
            Assert.ThrowsAny(Of InvalidOperationException)(Function() New SvcMainClient("NoSuchEndpoint"))
        End Using
    End Sub

    <Fact>
    Public Sub UserLogsInWithItsOwnPasswordOnly()
        Using standIn As New StandIn()
            standIn.AddUser("alice", "secret")
            Dim client As SvcMainClient = standIn.NewClient()
            Dim sessionId As String = client.FLogInViaUserAuthentication("alice", "secret", "127.0.0.1", "", "pc1", "", "")
            Assert.True(Guid.TryParse(sessionId, Nothing))
            ' A wrong password and an unknown user both get an empty session id rather than an
            ' exception.
            Assert.Equal("", client.FLogInViaUserAuthentication("alice", "wrong", "127.0.0.1", "", "pc1", "", ""))
            Assert.Equal("", client.FLogInViaUserAuthentication("bob", "secret", "127.0.0.1", "", "pc1", "", ""))
        End Using
    End Sub

    <Fact>
    Public Sub DatabasePasswordLogsIn()
        Using standIn As New StandIn()
            Dim sessionId As String = Nothing
            Dim client As SvcMainClient = standIn.LogIn(sessionId)
            Assert.True(Guid.TryParse(sessionId, Nothing))
            ' A wrong database password likewise returns an empty string.
            Assert.Equal("", client.FLoginViaDBAuthentication("127.0.0.1", "", "pc1", "", "", "wrong"))
        End Using
    End Sub

    <Fact>
    Public Sub LogOffEndsOnlyThatSession()
        Using standIn As New StandIn()
            Dim sessionId As String = Nothing
            Dim client As SvcMainClient = standIn.LogIn(sessionId)
            ' The list excludes the named user, so with only the database-password session open it
            ' holds sa alone.
            Assert.Equal("sa", client.FGetAllUsers("nobody"))
            ' Logging off an unknown id changes nothing.
            client.FLogOff("unknown")
            Assert.Equal("sa", client.FGetAllUsers("nobody"))
            client.FLogOff(sessionId)
            ' Once the only session ends, the list is empty.
            Assert.Equal("", client.FGetAllUsers("nobody"))
        End Using
    End Sub

    <Fact>
    Public Sub ServerIsKnownByMachineNameOrLoopbackAddress()
        Using standIn As New StandIn()
            Dim client As SvcMainClient = standIn.NewClient()
            ' A machine name matching this machine in lower case is accepted even with a
            ' non-loopback address.
            Assert.Equal("True", client.FChkSystemIsServer("", "192.0.2.1", Environment.MachineName.ToLowerInvariant(), "", ""))
            ' A loopback address is accepted with any machine name.
            Assert.Equal("True", client.FChkSystemIsServer("", "127.0.0.1", "elsewhere", "", ""))
            ' When neither matches, the answer is the string False.
            Assert.Equal("False", client.FChkSystemIsServer("", "192.0.2.1", "elsewhere", "", ""))
        End Using
    End Sub

    <Fact>
    Public Sub DatabaseNamesAreSetAndRead()
        Using standIn As New StandIn()
            Dim client As SvcMainClient = standIn.NewClient()
            Assert.Equal("Company", client.FGetCompanyDBName(""))
            ' FSetDBName changes the company name returned afterwards, while the file database
            ' name stays File.
            client.FSetDBName("Acme", "AcmeLog")
            Assert.Equal("Acme", client.FGetCompanyDBName(""))
            Assert.Equal("File", client.FGetFileDBName(""))
        End Using
    End Sub

    <Fact>
    Public Sub AllUsersListsTheOtherUsersOnce()
        Using standIn As New StandIn()
            standIn.AddUser("bob", "pw")
            Dim client As SvcMainClient = standIn.NewClient()
            client.FLogInViaUserAuthentication("bob", "pw", "", "", "pc2", "", "")
            client.FLogInViaUserAuthentication("bob", "pw", "", "", "pc3", "", "")
            client.FLoginViaDBAuthentication("", "", "pc1", "", "", SvcMainStandIn.Program.DefaultDbPassword)
            ' Bob's two sessions give a single entry, and the database-password session adds sa.
            Assert.Equal("bob,sa", client.FGetAllUsers("alice"))
            ' Asking as bob leaves him out of the list.
            Assert.Equal("sa", client.FGetAllUsers("bob"))
        End Using
    End Sub
End Class
