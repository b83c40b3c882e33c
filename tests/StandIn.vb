''' <summary>
''' The stand-in hosted in-process through its own start function, on a free loopback port with a
''' fresh temporary data folder, for one test.
''' </summary>
Public Class StandIn
    Implements IDisposable

    Public ReadOnly Address As String
    Public ReadOnly DataFolder As String = Path.Combine(Path.GetTempPath(), "svcmain-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly host As ServiceHost

    Public Sub New()
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Address = "http://127.0.0.1:" & CType(listener.LocalEndpoint, Net.IPEndPoint).Port & "/SvcMain.svc"
        listener.Stop()
        host = SvcMainStandIn.Program.Start(Address, DataFolder, SvcMainStandIn.Program.DefaultDbPassword)
    End Sub

    Public Function NewClient() As SvcMainClient
        Return New SvcMainClient(SvcMainStandIn.Program.CreateBinding(), New EndpointAddress(Address))
    End Function

    ''' <summary>A client logged in with the database password, and its session id.</summary>
    Public Function LogIn(ByRef sessionId As String) As SvcMainClient
        Dim client As SvcMainClient = NewClient()
        sessionId = client.FLoginViaDBAuthentication("127.0.0.1", "", "tester", "", "", SvcMainStandIn.Program.DefaultDbPassword)
        Return client
    End Function

    ''' <summary>Adds a row to the stand-in's Users table, as its administrator would.</summary>
    Public Sub AddUser(ByVal userName As String, ByVal password As String)
        Using connection As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Path.Combine(DataFolder, "Master.db"))
            connection.Open()
            Dim command As New Mono.Data.Sqlite.SqliteCommand("INSERT INTO Users VALUES (@UserName, @Password)", connection)
            command.Parameters.AddWithValue("@UserName", userName)
            command.Parameters.AddWithValue("@Password", password)
            command.ExecuteNonQuery()
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        host.Close()
        Directory.Delete(DataFolder, True)
    End Sub
End Class
