' Stand-in of the SvcMain service, not the service: it hosts SvcMainService over BasicHttpBinding
' so that the client library can be run and tested where the real service can't be had.
Public Module Program
    Public Const DefaultAddress As String = "http://127.0.0.1:8733/SvcMain.svc"
    Public Const DefaultDataFolder As String = "standin-data"
    Public Const DefaultDbPassword As String = "standin"

    ''' <summary>
    ''' Opens a host of a new SvcMainService at the address, keeping its databases in dataFolder.
    ''' The caller closes the returned host.
    ''' </summary>
    Public Function Start(ByVal address As String, ByVal dataFolder As String, ByVal dbPassword As String) As ServiceHost
        Dim host As New ServiceHost(New SvcMainService(dataFolder, dbPassword), New Uri(address))
        host.AddServiceEndpoint(GetType(ISvcMain), CreateBinding(), "")
        ' Mono's ServiceHost.Open leaves an ambient transaction on the thread that opens it, which the
        ' SQLite connections opened later on that thread would join: open it on a thread of its own.
        Task.Factory.StartNew(AddressOf host.Open, TaskCreationOptions.LongRunning).Wait()
        Return host
    End Function

    ''' <summary>
    ''' BasicHttpBinding with its message size and reader quotas raised for tables and streams of a few MB.
    ''' </summary>
    Public Function CreateBinding() As BasicHttpBinding
        Dim binding As New BasicHttpBinding()
        binding.MaxReceivedMessageSize = 64 * 1024 * 1024
        binding.MaxBufferSize = 64 * 1024 * 1024
        binding.ReaderQuotas = System.Xml.XmlDictionaryReaderQuotas.Max
        Return binding
    End Function

    Public Sub Main(ByVal args As String())
        Dim address As String = If(args.Length > 0, args(0), DefaultAddress)
        Dim dataFolder As String = If(args.Length > 1, args(1), DefaultDataFolder)
        Dim dbPassword As String = If(args.Length > 2, args(2), DefaultDbPassword)
        Dim host As ServiceHost = Start(address, dataFolder, dbPassword)
        Console.WriteLine("SvcMain stand-in listening on " & address & " (data in " & Path.GetFullPath(dataFolder) & ")")
        Console.ReadLine()
        host.Close()
    End Sub
End Module
