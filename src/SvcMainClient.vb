''' <summary>
''' Acts as the client-side proxy for the ISvcMain WCF service. SvcMainClient inherits ClientBase,
''' which builds a channel from configuration or from a binding and address, and each contract
''' member passes its arguments to that channel unchanged. Every XxxAsync member runs the matching
''' synchronous channel call on a thread-pool task, so a fault or timeout shows up only when the
''' task is awaited or waited on. FGetDataByteArray, FGetDataTable and FDownloadFolder also have
''' overloads that pack separate arguments into one request object and unpack the reply into ByRef
''' parameters or a return value. ISvcMain gives each sync and async pair the same Action, and the
''' enums carry DataContract names and namespaces that must match the service for their values to
''' deserialize.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
Public Class SvcMainClient
    Inherits System.ServiceModel.ClientBase(Of KickOff_V15.SVCMain.ISvcMain)
    Implements KickOff_V15.SVCMain.ISvcMain
    
    ''' <summary>
    ''' With no arguments, ClientBase looks in the application configuration for the client endpoint
    ''' whose contract is SVCMain.ISvcMain, the ConfigurationName set on ISvcMain. It fails to build
    ''' a channel if no such endpoint exists, or if more than one does.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Picks the client endpoint element with this name from configuration, so several endpoints
    ''' for the same contract can coexist.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String)
        MyBase.New(endpointConfigurationName)
    End Sub
    
    ''' <summary>
    ''' Takes binding and behaviours from the named configuration endpoint, but sends to this
    ''' address string instead of the configured one.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' Works like the string overload, but takes an EndpointAddress object, which can also carry
    ''' identity and headers.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' Uses no configuration at all. The caller supplies both the binding and the address in code,
    ''' so they must match what the service exposes.
    ''' </summary>
    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(binding, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' FLogOff has a ReplyAction and is not marked one-way, so this call blocks until the service's
    ''' reply arrives even though it returns nothing.
    ''' </summary>
    Public Sub FLogOff(ByVal StrSessionId As String) Implements KickOff_V15.SVCMain.ISvcMain.FLogOff
        MyBase.Channel.FLogOff(StrSessionId)
    End Sub
    
    ' Mono's WCF client sends a Task-based operation under the method's own name (FLogOffAsync), which the
    ' service doesn't know, so each XxxAsync member runs the sync operation on a task instead.
    Public Function FLogOffAsync(ByVal StrSessionId As String) As System.Threading.Tasks.Task Implements KickOff_V15.SVCMain.ISvcMain.FLogOffAsync
        ' Channel is read inside the lambda on a pool thread, and StrSessionId is captured at call
        ' time. An exception from the channel is stored in the returned task and is not thrown
        ' here.
        Return System.Threading.Tasks.Task.Run(Sub() MyBase.Channel.FLogOff(StrSessionId))
    End Function
    
    ''' <summary>
    ''' The array and both flags go to the service as given, and the string that comes back is
    ''' returned without any check or parsing.
    ''' </summary>
    Public Function FBackup(ByVal StrDBName() As String, ByVal BlnBackupExe As Boolean, ByVal BlnBackUpReports As String) As String Implements KickOff_V15.SVCMain.ISvcMain.FBackup
        Return MyBase.Channel.FBackup(StrDBName, BlnBackupExe, BlnBackUpReports)
    End Function
    
    Public Function FBackupAsync(ByVal StrDBName() As String, ByVal BlnBackupExe As Boolean, ByVal BlnBackUpReports As String) As System.Threading.Tasks.Task(Of String) Implements KickOff_V15.SVCMain.ISvcMain.FBackupAsync
        ' Same pattern as the other async members: the blocking FBackup call runs on a pool
        ' thread, and the task's result is its string.
        Return System.Threading.Tasks.Task.Run(Function() MyBase.Channel.FBackup(StrDBName, BlnBackupExe, BlnBackUpReports))
    End Function
    
    ''' <summary>
    ''' The session id is the only input. The path string is whatever the service returns for that
    ''' session.
    ''' </summary>
    Public Function FGetBackup_Path(ByVal StrSessionId As String) As String Implements KickOff_V15.SVCMain.ISvcMain.FGetBackup_Path
        Return MyBase.Channel.FGetBackup_Path(StrSessionId)
    End Function
    
    ''' <summary>
    ''' Runs the blocking FGetBackup_Path call on a pool thread.
    ''' </summary>
    Public Function FGetBackup_PathAsync(ByVal StrSessionId As String) As System.Threading.Tasks.Task(Of String) Implements KickOff_V15.SVCMain.ISvcMain.FGetBackup_PathAsync
        Return System.Threading.Tasks.Task.Run(Function() MyBase.Channel.FGetBackup_Path(StrSessionId))
    End Function
    
    ''' <summary>
    ''' FGetCompanyDBName and FGetFileDBName take the same session id and differ only in which
    ''' service operation they call, so keep the two distinct when editing.
    ''' </summary>
    Public Function FGetCompanyDBName(ByVal StrSessionId As String) As String Implements KickOff_V15.SVCMain.ISvcMain.FGetCompanyDBName
        Return MyBase.Channel.FGetCompanyDBName(StrSessionId)
    End Function
    
    Public Function FGetCompanyDBNameAsync(ByVal StrSessionId As String) As System.Threading.Tasks.Task(Of String) Implements KickOff_V15.SVCMain.ISvcMain.FGetCompanyDBNameAsync
        Return System.Threading.Tasks.Task.Run(Function() MyBase.Channel.FGetCompanyDBName(StrSessionId))
    End Function
    
    Public Function FGetFileDBName(ByVal StrSessionId As String) As String Implements KickOff_V15.SVCMain.ISvcMain.FGetFileDBName
        Return MyBase.Channel.FGetFileDBName(StrSessionId)
    End Function
    
    Public Function FGetFileDBNameAsync(ByVal StrSessionId As String) As System.Threading.Tasks.Task(Of String) Implements KickOff_V15.SVCMain.ISvcMain.FGetFileDBNameAsync
        Return System.Threading.Tasks.Task.Run(Function() MyBase.Channel.FGetFileDBName(StrSessionId))
    End Function
    
    ''' <summary>
    ''' FSetDBName sends two names and gets no value back. The call still waits for the service's
    ''' reply before returning.
    ''' </summary>
    Public Sub FSetDBName(ByVal StrdbName As String, ByVal StrLogdbName As String) Implements KickOff_V15.SVCMain.ISvcMain.FSetDBName
        MyBase.Channel.FSetDBName(StrdbName, StrLogdbName)
    End Sub
    
    Public Function FSetDBNameAsync(ByVal StrdbName As String, ByVal StrLogdbName As String) As System.Threading.Tasks.Task Implements KickOff_V15.SVCMain.ISvcMain.FSetDBNameAsync
        Return System.Threading.Tasks.Task.Run(Sub() MyBase.Channel.FSetDBName(StrdbName, StrLogdbName))
    End Function
    
    ''' <summary>
    ''' Sends a user name rather than a session id, unlike most operations here.
    ''' </summary>
    Public Function FGetAllUsers(ByVal StrUserName As String) As String Implements KickOff_V15.SVCMain.ISvcMain.FGetAllUsers
        Return MyBase.Channel.FGetAllUsers(StrUserName)
    End Function
    
    Public Function FGetAllUsersAsync(ByVal StrUserName As String) As System.Threading.Tasks.Task(Of String) Implements KickOff_V15.SVCMain.ISvcMain.FGetAllUsersAsync
        Return System.Threading.Tasks.Task.Run(Function() MyBase.Channel.FGetAllUsers(StrUserName))
    End Function
    
    ''' <summary>
    ''' Advanced browsability hides this request-object form from IntelliSense, leaving the
    ''' flattened overload below as the visible one. Call this form directly when a ClsQueryInfo is
    ''' already built.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function FGetDataByteArray(ByVal request As KickOff_V15.SVCMain.ClsQueryInfo) As KickOff_V15.SVCMain.ClsDataInfo Implements KickOff_V15.SVCMain.ISvcMain.FGetDataByteArray
        Return MyBase.Channel.FGetDataByteArray(request)
    End Function
    
    ''' <summary>
    ''' The flattened form copies the four inputs into a new ClsQueryInfo, sends it through the
    ''' request-object overload, and splits the ClsDataInfo reply. The stream goes back through
    ''' ByRef StmData, and the length is the return value. Any stream the caller passes in is
    ''' ignored and overwritten.
    ''' </summary>
    Public Function FGetDataByteArray(ByVal StrSQL As String, ByVal StrSessionId As String, ByVal ConnnectionType As KickOff_V15.SVCMain.ClsCompositeTypeConnectionType, ByVal StrucPara() As KickOff_V15.SVCMain.ClsCompositeTypeStrucParameter, ByRef StmData As System.IO.Stream) As Long
        Dim inValue As KickOff_V15.SVCMain.ClsQueryInfo = New KickOff_V15.SVCMain.ClsQueryInfo()
        inValue.StrSQL = StrSQL
        inValue.StrSessionId = StrSessionId
        inValue.ConnnectionType = ConnnectionType
        inValue.StrucPara = StrucPara
        ' Resolves to the request-object overload because the single argument is a ClsQueryInfo.
        ' That overload does the actual channel call.
        Dim retVal As KickOff_V15.SVCMain.ClsDataInfo = Me.FGetDataByteArray(inValue)
        ' Both outputs come from the same reply object. The Long returned is the reply's IntLength
        ' taken as is, not a count made from the stream here.
        StmData = retVal.StmData
        Return retVal.IntLength
    End Function
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function FGetDataByteArrayAsync(ByVal request As KickOff_V15.SVCMain.ClsQueryInfo) As System.Threading.Tasks.Task(Of KickOff_V15.SVCMain.ClsDataInfo) Implements KickOff_V15.SVCMain.ISvcMain.FGetDataByteArrayAsync
        ' The async request-object form runs the blocking channel call on a pool thread. The
        ' task's result is the whole ClsDataInfo.
        Return System.Threading.Tasks.Task.Run(Function() MyBase.Channel.FGetDataByteArray(request))
    End Function
    
    ''' <summary>
    ''' An async method cannot have ByRef parameters, so this flattened overload returns the whole
    ''' ClsDataInfo task. The caller reads StmData and IntLength from the result itself.
    ''' </summary>
    Public Function FGetDataByteArrayAsync(ByVal StrSQL As String, ByVal StrSessionId As String, ByVal ConnnectionType As KickOff_V15.SVCMain.ClsCompositeTypeConnectionType, ByVal StrucPara() As KickOff_V15.SVCMain.ClsCompositeTypeStrucParameter) As System.Threading.Tasks.Task(Of KickOff_V15.SVCMain.ClsDataInfo)
        Dim inValue As KickOff_V15.SVCMain.ClsQueryInfo = New KickOff_V15.SVCMain.ClsQueryInfo()
        inValue.StrSQL = StrSQL
        inValue.StrSessionId = StrSessionId
        inValue.ConnnectionType = ConnnectionType
        inValue.StrucPara = StrucPara
        ' Hands the assembled request to the request-object async overload, which does the
        ' Task.Run.
        Return Me.FGetDataByteArrayAsync(inValue)
    End Function
    
    ''' <summary>
    ''' Hidden from IntelliSense in favour of the flattened overload. It returns the reply as an
    ''' IResult object.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function FGetDataTable(ByVal request As KickOff_V15.SVCMain.ClsQueryInfo) As KickOff_V15.SVCMain.IResult Implements KickOff_V15.SVCMain.ISvcMain.FGetDataTable
        Return MyBase.Channel.FGetDataTable(request)
    End Function
    
    ''' <summary>
    ''' The flattened form builds the same ClsQueryInfo as FGetDataByteArray, then spreads the
    ''' IResult reply across three outputs. BlnResult is the return value, and DTTable and
    ''' ErrMessage go back through ByRef. Nothing here checks BlnResult before the table and message
    ''' are copied.
    ''' </summary>
    Public Function FGetDataTable(ByVal StrSQL As String, ByVal StrSessionId As String, ByVal ConnnectionType As KickOff_V15.SVCMain.ClsCompositeTypeConnectionType, ByVal StrucPara() As KickOff_V15.SVCMain.ClsCompositeTypeStrucParameter, ByRef DTTable As System.Data.DataTable, ByRef ErrMessage As String) As Boolean
        Dim inValue As KickOff_V15.SVCMain.ClsQueryInfo = New KickOff_V15.SVCMain.ClsQueryInfo()
        inValue.StrSQL = StrSQL
        inValue.StrSessionId = StrSessionId
        inValue.ConnnectionType = ConnnectionType
        inValue.StrucPara = StrucPara
        ' All three outputs are read from this one reply, so they always belong to the same
        ' service call.
        Dim retVal As KickOff_V15.SVCMain.IResult = Me.FGetDataTable(inValue)
        DTTable = retVal.DTTable
        ErrMessage = retVal.ErrMessage
        Return retVal.BlnResult
    End Function
    
    ''' <summary>
    ''' FGetDataTable has only this request-object async form, with no flattened async overload.
    ''' Async callers build the ClsQueryInfo themselves.
    ''' </summary>
    Public Function FGetDataTableAsync(ByVal request As KickOff_V15.SVCMain.ClsQueryInfo) As System.Threading.Tasks.Task(Of KickOff_V15.SVCMain.IResult) Implements KickOff_V15.SVCMain.ISvcMain.FGetDataTableAsync
        Return System.Threading.Tasks.Task.Run(Function() MyBase.Channel.FGetDataTable(request))
    End Function
    
    ''' <summary>
    ''' The Date goes to the service as a Date value together with the report name. The returned
    ''' byte array is passed back untouched.
    ''' </summary>
    Public Function FGetReport(ByVal StrReportName As String, ByVal DtLastWriteTime As Date) As Byte() Implements KickOff_V15.SVCMain.ISvcMain.FGetReport
        Return MyBase.Channel.FGetReport(StrReportName, DtLastWriteTime)
    End Function
    
    ''' <summary>
    ''' Runs the blocking FGetReport call on a pool thread. The task's result is the byte array.
    ''' </summary>
    Public Function FGetReportAsync(ByVal StrReportName As String, ByVal DtLastWriteTime As Date) As System.Threading.Tasks.Task(Of Byte()) Implements KickOff_V15.SVCMain.ISvcMain.FGetReportAsync
        Return System.Threading.Tasks.Task.Run(Function() MyBase.Channel.FGetReport(StrReportName, DtLastWriteTime))
    End Function
    
    ''' <summary>
    ''' Request and reply are both ClsDataInfo objects. This hidden form sends and returns them
    ''' whole.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function FDownloadFolder(ByVal request As KickOff_V15.SVCMain.ClsDataInfo) As KickOff_V15.SVCMain.ClsDataInfo Implements KickOff_V15.SVCMain.ISvcMain.FDownloadFolder
        Return MyBase.Channel.FDownloadFolder(request)
    End Function
    
    ''' <summary>
    ''' Both parameters are ByRef and serve as input and output. Their current values go into the
    ''' request, then both are overwritten from the reply. For example, a caller passing 0 and
    ''' Nothing gets back the reply's length and stream.
    ''' </summary>
    Public Sub FDownloadFolder(ByRef IntLength As Long, ByRef StmData As System.IO.Stream)
        Dim inValue As KickOff_V15.SVCMain.ClsDataInfo = New KickOff_V15.SVCMain.ClsDataInfo()
        inValue.IntLength = IntLength
        inValue.StmData = StmData
        ' Resolves to the request-object overload by argument type, and that overload performs the
        ' channel call.
        Dim retVal As KickOff_V15.SVCMain.ClsDataInfo = Me.FDownloadFolder(inValue)
        ' IntLength and StmData are replaced from the reply even when the reply holds the same
        ' values.
        IntLength = retVal.IntLength
        StmData = retVal.StmData
    End Sub
    
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function FDownloadFolderAsync(ByVal request As KickOff_V15.SVCMain.ClsDataInfo) As System.Threading.Tasks.Task(Of KickOff_V15.SVCMain.ClsDataInfo) Implements KickOff_V15.SVCMain.ISvcMain.FDownloadFolderAsync
        ' Runs the blocking FDownloadFolder call on a pool thread, with the reply as the task's
        ' result.
        Return System.Threading.Tasks.Task.Run(Function() MyBase.Channel.FDownloadFolder(request))
    End Function
    
    ''' <summary>
    ''' Unlike the sync flattened form, these parameters are ByVal. The outputs arrive only as the
    ''' ClsDataInfo in the task's result.
    ''' </summary>
    Public Function FDownloadFolderAsync(ByVal IntLength As Long, ByVal StmData As System.IO.Stream) As System.Threading.Tasks.Task(Of KickOff_V15.SVCMain.ClsDataInfo)
        Dim inValue As KickOff_V15.SVCMain.ClsDataInfo = New KickOff_V15.SVCMain.ClsDataInfo()
        inValue.IntLength = IntLength
        inValue.StmData = StmData
        Return Me.FDownloadFolderAsync(inValue)
    End Function
    
    ''' <summary>
    ''' The Object() reply may hold any of the types listed as known types on
    ''' ISvcMain.FExecuteCommandArray. Callers must cast each element to the type they expect.
    ''' </summary>
    Public Function FExecuteCommandArray(ByVal StrSessionId As String, ByVal CmdAry() As KickOff_V15.SVCMain.ClsCompositeTypeStruCommandArray, ByVal ConnectionType As KickOff_V15.SVCMain.ClsCompositeTypeConnectionType) As Object() Implements KickOff_V15.SVCMain.ISvcMain.FExecuteCommandArray
        Return MyBase.Channel.FExecuteCommandArray(StrSessionId, CmdAry, ConnectionType)
    End Function
    
    Public Function FExecuteCommandArrayAsync(ByVal StrSessionId As String, ByVal CmdAry() As KickOff_V15.SVCMain.ClsCompositeTypeStruCommandArray, ByVal ConnectionType As KickOff_V15.SVCMain.ClsCompositeTypeConnectionType) As System.Threading.Tasks.Task(Of Object()) Implements KickOff_V15.SVCMain.ISvcMain.FExecuteCommandArrayAsync
        Return System.Threading.Tasks.Task.Run(Function() MyBase.Channel.FExecuteCommandArray(StrSessionId, CmdAry, ConnectionType))
    End Function
    
    ''' <summary>
    ''' Also returns Object() rather than a single value, and its elements are limited to the known
    ''' types declared for FExecuteScalar.
    ''' </summary>
    Public Function FExecuteScalar(ByVal StrSessionId As String, ByVal StrSQL As String, ByVal ConnectionType As KickOff_V15.SVCMain.ClsCompositeTypeConnectionType) As Object() Implements KickOff_V15.SVCMain.ISvcMain.FExecuteScalar
        Return MyBase.Channel.FExecuteScalar(StrSessionId, StrSQL, ConnectionType)
    End Function
    
    Public Function FExecuteScalarAsync(ByVal StrSessionId As String, ByVal StrSQL As String, ByVal ConnectionType As KickOff_V15.SVCMain.ClsCompositeTypeConnectionType) As System.Threading.Tasks.Task(Of Object()) Implements KickOff_V15.SVCMain.ISvcMain.FExecuteScalarAsync
        Return System.Threading.Tasks.Task.Run(Function() MyBase.Channel.FExecuteScalar(StrSessionId, StrSQL, ConnectionType))
    End Function
    
    ''' <summary>
    ''' Unlike the two operations above, the parameter array is sent alongside the SQL, and the
    ''' reply is a String array.
    ''' </summary>
    Public Function FExecuteCommand(ByVal StrSessionId As String, ByVal StrSQL As String, ByVal ConnectionType As KickOff_V15.SVCMain.ClsCompositeTypeConnectionType, ByVal StrucParamter() As KickOff_V15.SVCMain.ClsCompositeTypeStrucParameter) As String() Implements KickOff_V15.SVCMain.ISvcMain.FExecuteCommand
        Return MyBase.Channel.FExecuteCommand(StrSessionId, StrSQL, ConnectionType, StrucParamter)
    End Function
    
    Public Function FExecuteCommandAsync(ByVal StrSessionId As String, ByVal StrSQL As String, ByVal ConnectionType As KickOff_V15.SVCMain.ClsCompositeTypeConnectionType, ByVal StrucParamter() As KickOff_V15.SVCMain.ClsCompositeTypeStrucParameter) As System.Threading.Tasks.Task(Of String()) Implements KickOff_V15.SVCMain.ISvcMain.FExecuteCommandAsync
        Return System.Threading.Tasks.Task.Run(Function() MyBase.Channel.FExecuteCommand(StrSessionId, StrSQL, ConnectionType, StrucParamter))
    End Function
    
    ''' <summary>
    ''' All seven arguments are Strings passed by position. Swapping two of them still compiles, so
    ''' the order must match the contract exactly.
    ''' </summary>
    Public Function FLogInViaUserAuthentication(ByVal StrUserName As String, ByVal StrUserPassword As String, ByVal StrLocalIPAddress As String, ByVal StrExternalIPAddress As String, ByVal StrSystemName As String, ByVal StrProcessorID As String, ByVal StrMACAddress As String) As String Implements KickOff_V15.SVCMain.ISvcMain.FLogInViaUserAuthentication
        Return MyBase.Channel.FLogInViaUserAuthentication(StrUserName, StrUserPassword, StrLocalIPAddress, StrExternalIPAddress, StrSystemName, StrProcessorID, StrMACAddress)
    End Function
    
    ''' <summary>
    ''' Runs the blocking login call on a pool thread. The session string becomes the task's result.
    ''' </summary>
    Public Function FLogInViaUserAuthenticationAsync(ByVal StrUserName As String, ByVal StrUserPassword As String, ByVal StrLocalIPAddress As String, ByVal StrExternalIPAddress As String, ByVal StrSystemName As String, ByVal StrProcessorID As String, ByVal StrMACAddress As String) As System.Threading.Tasks.Task(Of String) Implements KickOff_V15.SVCMain.ISvcMain.FLogInViaUserAuthenticationAsync
        Return System.Threading.Tasks.Task.Run(Function() MyBase.Channel.FLogInViaUserAuthentication(StrUserName, StrUserPassword, StrLocalIPAddress, StrExternalIPAddress, StrSystemName, StrProcessorID, StrMACAddress))
    End Function
    
    ''' <summary>
    ''' The parameter order differs from FLogInViaUserAuthentication: there is no user name, and the
    ''' password comes last, after the machine fields.
    ''' </summary>
    Public Function FLoginViaDBAuthentication(ByVal StrLocalIPAddress As String, ByVal StrExternalIPAddress As String, ByVal StrSystemName As String, ByVal StrProcessorID As String, ByVal StrMACAddress As String, ByVal StrPassword As String) As String Implements KickOff_V15.SVCMain.ISvcMain.FLoginViaDBAuthentication
        Return MyBase.Channel.FLoginViaDBAuthentication(StrLocalIPAddress, StrExternalIPAddress, StrSystemName, StrProcessorID, StrMACAddress, StrPassword)
    End Function
    
    Public Function FLoginViaDBAuthenticationAsync(ByVal StrLocalIPAddress As String, ByVal StrExternalIPAddress As String, ByVal StrSystemName As String, ByVal StrProcessorID As String, ByVal StrMACAddress As String, ByVal StrPassword As String) As System.Threading.Tasks.Task(Of String) Implements KickOff_V15.SVCMain.ISvcMain.FLoginViaDBAuthenticationAsync
        Return System.Threading.Tasks.Task.Run(Function() MyBase.Channel.FLoginViaDBAuthentication(StrLocalIPAddress, StrExternalIPAddress, StrSystemName, StrProcessorID, StrMACAddress, StrPassword))
    End Function
    
    ''' <summary>
    ''' Unlike the two login calls, this takes a session id first and no external address.
    ''' </summary>
    Public Function FChkSystemIsServer(ByVal StrSessionId As String, ByVal StrLocalIPAddress As String, ByVal StrSystemName As String, ByVal StrProcessorID As String, ByVal StrMACAddress As String) As String Implements KickOff_V15.SVCMain.ISvcMain.FChkSystemIsServer
        Return MyBase.Channel.FChkSystemIsServer(StrSessionId, StrLocalIPAddress, StrSystemName, StrProcessorID, StrMACAddress)
    End Function
    
    Public Function FChkSystemIsServerAsync(ByVal StrSessionId As String, ByVal StrLocalIPAddress As String, ByVal StrSystemName As String, ByVal StrProcessorID As String, ByVal StrMACAddress As String) As System.Threading.Tasks.Task(Of String) Implements KickOff_V15.SVCMain.ISvcMain.FChkSystemIsServerAsync
        ' Runs the blocking FChkSystemIsServer call on a pool thread.
        Return System.Threading.Tasks.Task.Run(Function() MyBase.Channel.FChkSystemIsServer(StrSessionId, StrLocalIPAddress, StrSystemName, StrProcessorID, StrMACAddress))
    End Function
End Class

''' <summary>
''' DataContractSerializer matches this enum by the Name and Namespace given here, not by the VB
''' type name. The VB type can be renamed freely, but a change to Name or Namespace breaks the
''' exchange with the service.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="ClsCompositeType.ConnectionType", [Namespace]:="http://schemas.datacontract.org/2004/07/WCF")>  _
Public Enum ClsCompositeTypeConnectionType
    
    ''' <summary>
    ''' With EnumMember, each value goes on the wire as its member name, not its number. Renaming a
    ''' member breaks the exchange, while reordering the numbers does not. Company = 0 is the type's
    ''' default, so an unset field of this type sends Company.
    ''' </summary>
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    Company = 0
    
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    Server = 1
    
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    FileServer = 2
    
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    LogServer = 3
    
    ''' <summary>
    ''' Masterdb keeps its exact spelling because that text is what the service receives.
    ''' </summary>
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    Masterdb = 4
End Enum

''' <summary>
''' EAction is listed among the known types of FExecuteCommandArray and FExecuteScalar. Its member
''' names, including the spellings ExcuteScalar, ExcuteReader_SingleRow, CommonParamter and
''' LogMaintaince, are the wire values and must not be corrected here alone.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="ClsCompositeType.EAction", [Namespace]:="http://schemas.datacontract.org/2004/07/WCF")>  _
Public Enum ClsCompositeTypeEAction
    
    ''' <summary>
    ''' IniVariable = 0 is this enum's default value, so an EAction field that is never set is sent
    ''' as IniVariable.
    ''' </summary>
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    IniVariable = 0
    
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    ExecuteNonQuery = 1
    
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    ExcuteScalar = 2
    
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    ExcuteReader_SingleRow = 3
    
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    Checking = 4
    
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    GenerateNumberSystem = 5
    
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    GetDocIdFromMaster = 6
    
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    CommonParamter = 7
    
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    LogMaintaince = 8
End Enum

''' <summary>
''' EDataType is also a known type for the two Object() operations, matched by the Name and
''' Namespace in this attribute.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="ClsCompositeType.EDataType", [Namespace]:="http://schemas.datacontract.org/2004/07/WCF")>  _
Public Enum ClsCompositeTypeEDataType
    
    ''' <summary>
    ''' TString = 0 is the default, so an unset EDataType field is sent as TString.
    ''' </summary>
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    TString = 0
    
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    TLong = 1
    
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    TDouble = 2
    
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    TDataTable = 3
End Enum

''' <summary>
''' The ConfigurationName "SVCMain.ISvcMain" is the text a client endpoint's contract setting must
''' contain for the configuration-based constructors to find it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SVCMain.ISvcMain")>  _
Public Interface ISvcMain
    
    ''' <summary>
    ''' Each sync and async pair here shares one Action and one ReplyAction, so WCF maps both to a
    ''' single wire operation. Changing one without the other splits them.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FLogOff", ReplyAction:="http://tempuri.org/ISvcMain/FLogOffResponse")>  _
    Sub FLogOff(ByVal StrSessionId As String)
    
    ''' <summary>
    ''' The async signature returns a Task, yet on the wire it is the same FLogOff message as the
    ''' sync form.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FLogOff", ReplyAction:="http://tempuri.org/ISvcMain/FLogOffResponse")>  _
    Function FLogOffAsync(ByVal StrSessionId As String) As System.Threading.Tasks.Task
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FBackup", ReplyAction:="http://tempuri.org/ISvcMain/FBackupResponse")>  _
    Function FBackup(ByVal StrDBName() As String, ByVal BlnBackupExe As Boolean, ByVal BlnBackUpReports As String) As String
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FBackup", ReplyAction:="http://tempuri.org/ISvcMain/FBackupResponse")>  _
    Function FBackupAsync(ByVal StrDBName() As String, ByVal BlnBackupExe As Boolean, ByVal BlnBackUpReports As String) As System.Threading.Tasks.Task(Of String)
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FGetBackup_Path", ReplyAction:="http://tempuri.org/ISvcMain/FGetBackup_PathResponse")>  _
    Function FGetBackup_Path(ByVal StrSessionId As String) As String
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FGetBackup_Path", ReplyAction:="http://tempuri.org/ISvcMain/FGetBackup_PathResponse")>  _
    Function FGetBackup_PathAsync(ByVal StrSessionId As String) As System.Threading.Tasks.Task(Of String)
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FGetCompanyDBName", ReplyAction:="http://tempuri.org/ISvcMain/FGetCompanyDBNameResponse")>  _
    Function FGetCompanyDBName(ByVal StrSessionId As String) As String
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FGetCompanyDBName", ReplyAction:="http://tempuri.org/ISvcMain/FGetCompanyDBNameResponse")>  _
    Function FGetCompanyDBNameAsync(ByVal StrSessionId As String) As System.Threading.Tasks.Task(Of String)
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FGetFileDBName", ReplyAction:="http://tempuri.org/ISvcMain/FGetFileDBNameResponse")>  _
    Function FGetFileDBName(ByVal StrSessionId As String) As String
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FGetFileDBName", ReplyAction:="http://tempuri.org/ISvcMain/FGetFileDBNameResponse")>  _
    Function FGetFileDBNameAsync(ByVal StrSessionId As String) As System.Threading.Tasks.Task(Of String)
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FSetDBName", ReplyAction:="http://tempuri.org/ISvcMain/FSetDBNameResponse")>  _
    Sub FSetDBName(ByVal StrdbName As String, ByVal StrLogdbName As String)
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FSetDBName", ReplyAction:="http://tempuri.org/ISvcMain/FSetDBNameResponse")>  _
    Function FSetDBNameAsync(ByVal StrdbName As String, ByVal StrLogdbName As String) As System.Threading.Tasks.Task
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FGetAllUsers", ReplyAction:="http://tempuri.org/ISvcMain/FGetAllUsersResponse")>  _
    Function FGetAllUsers(ByVal StrUserName As String) As String
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FGetAllUsers", ReplyAction:="http://tempuri.org/ISvcMain/FGetAllUsersResponse")>  _
    Function FGetAllUsersAsync(ByVal StrUserName As String) As System.Threading.Tasks.Task(Of String)
    
    ''' <summary>
    ''' Takes a whole ClsQueryInfo and returns a whole ClsDataInfo instead of separate parameters.
    ''' This is why the client adds flattened overloads.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FGetDataByteArray", ReplyAction:="http://tempuri.org/ISvcMain/FGetDataByteArrayResponse")>  _
    Function FGetDataByteArray(ByVal request As KickOff_V15.SVCMain.ClsQueryInfo) As KickOff_V15.SVCMain.ClsDataInfo
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FGetDataByteArray", ReplyAction:="http://tempuri.org/ISvcMain/FGetDataByteArrayResponse")>  _
    Function FGetDataByteArrayAsync(ByVal request As KickOff_V15.SVCMain.ClsQueryInfo) As System.Threading.Tasks.Task(Of KickOff_V15.SVCMain.ClsDataInfo)
    
    ''' <summary>
    ''' The reply type is IResult, which the client unpacks into a Boolean, a DataTable and a
    ''' message.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FGetDataTable", ReplyAction:="http://tempuri.org/ISvcMain/FGetDataTableResponse")>  _
    Function FGetDataTable(ByVal request As KickOff_V15.SVCMain.ClsQueryInfo) As KickOff_V15.SVCMain.IResult
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FGetDataTable", ReplyAction:="http://tempuri.org/ISvcMain/FGetDataTableResponse")>  _
    Function FGetDataTableAsync(ByVal request As KickOff_V15.SVCMain.ClsQueryInfo) As System.Threading.Tasks.Task(Of KickOff_V15.SVCMain.IResult)
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FGetReport", ReplyAction:="http://tempuri.org/ISvcMain/FGetReportResponse")>  _
    Function FGetReport(ByVal StrReportName As String, ByVal DtLastWriteTime As Date) As Byte()
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FGetReport", ReplyAction:="http://tempuri.org/ISvcMain/FGetReportResponse")>  _
    Function FGetReportAsync(ByVal StrReportName As String, ByVal DtLastWriteTime As Date) As System.Threading.Tasks.Task(Of Byte())
    
    ''' <summary>
    ''' ClsDataInfo is used for both directions of this operation.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FDownloadFolder", ReplyAction:="http://tempuri.org/ISvcMain/FDownloadFolderResponse")>  _
    Function FDownloadFolder(ByVal request As KickOff_V15.SVCMain.ClsDataInfo) As KickOff_V15.SVCMain.ClsDataInfo
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FDownloadFolder", ReplyAction:="http://tempuri.org/ISvcMain/FDownloadFolderResponse")>  _
    Function FDownloadFolderAsync(ByVal request As KickOff_V15.SVCMain.ClsDataInfo) As System.Threading.Tasks.Task(Of KickOff_V15.SVCMain.ClsDataInfo)
    
    ''' <summary>
    ''' These known types tell the serializer which concrete types may appear inside the Object()
    ''' reply and the untyped members it carries. A type missing from this list fails to deserialize
    ''' when the service returns it.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FExecuteCommandArray", ReplyAction:="http://tempuri.org/ISvcMain/FExecuteCommandArrayResponse"),  _
     System.ServiceModel.ServiceKnownTypeAttribute(GetType(String()))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(Object()))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.ClsCompositeTypeConnectionType))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.ClsCompositeTypeStrucParameter()))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.ClsCompositeTypeStrucParameter))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.ClsCompositeTypeStruCommandArray()))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.ClsCompositeTypeStruCommandArray))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.ClsCompositeTypeEAction))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.ClsCompositeTypeEDataType))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.LogDetail))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.ClsStructureStrucLogHeaderTable))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.ClsStructureStrucLogLineTable()))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.ClsStructureStrucLogLineTable))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.ClsStructureStructSaving))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.LogMode))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.LogTransactionType))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(Byte()))>  _
    Function FExecuteCommandArray(ByVal StrSessionId As String, ByVal CmdAry() As KickOff_V15.SVCMain.ClsCompositeTypeStruCommandArray, ByVal ConnectionType As KickOff_V15.SVCMain.ClsCompositeTypeConnectionType) As Object()
    
    ''' <summary>
    ''' This async declaration carries no known types. The client's async member calls the sync
    ''' channel method, so the list on the sync operation is the one that applies.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FExecuteCommandArray", ReplyAction:="http://tempuri.org/ISvcMain/FExecuteCommandArrayResponse")>  _
    Function FExecuteCommandArrayAsync(ByVal StrSessionId As String, ByVal CmdAry() As KickOff_V15.SVCMain.ClsCompositeTypeStruCommandArray, ByVal ConnectionType As KickOff_V15.SVCMain.ClsCompositeTypeConnectionType) As System.Threading.Tasks.Task(Of Object())
    
    ''' <summary>
    ''' Carries the same known-type list as FExecuteCommandArray, because this reply is also an
    ''' Object().
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FExecuteScalar", ReplyAction:="http://tempuri.org/ISvcMain/FExecuteScalarResponse"),  _
     System.ServiceModel.ServiceKnownTypeAttribute(GetType(String()))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(Object()))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.ClsCompositeTypeConnectionType))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.ClsCompositeTypeStrucParameter()))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.ClsCompositeTypeStrucParameter))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.ClsCompositeTypeStruCommandArray()))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.ClsCompositeTypeStruCommandArray))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.ClsCompositeTypeEAction))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.ClsCompositeTypeEDataType))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.LogDetail))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.ClsStructureStrucLogHeaderTable))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.ClsStructureStrucLogLineTable()))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.ClsStructureStrucLogLineTable))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.ClsStructureStructSaving))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.LogMode))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(KickOff_V15.SVCMain.LogTransactionType))>  _
    <System.ServiceModel.ServiceKnownTypeAttribute(GetType(Byte()))>  _
    Function FExecuteScalar(ByVal StrSessionId As String, ByVal StrSQL As String, ByVal ConnectionType As KickOff_V15.SVCMain.ClsCompositeTypeConnectionType) As Object()
    
    ''' <summary>
    ''' Like the FExecuteCommandArray async form, this declares no known types, and the client
    ''' reaches the service through the sync declaration.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FExecuteScalar", ReplyAction:="http://tempuri.org/ISvcMain/FExecuteScalarResponse")>  _
    Function FExecuteScalarAsync(ByVal StrSessionId As String, ByVal StrSQL As String, ByVal ConnectionType As KickOff_V15.SVCMain.ClsCompositeTypeConnectionType) As System.Threading.Tasks.Task(Of Object())
    
    ''' <summary>
    ''' No known types are needed here, because the reply is a plain String array.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FExecuteCommand", ReplyAction:="http://tempuri.org/ISvcMain/FExecuteCommandResponse")>  _
    Function FExecuteCommand(ByVal StrSessionId As String, ByVal StrSQL As String, ByVal ConnectionType As KickOff_V15.SVCMain.ClsCompositeTypeConnectionType, ByVal StrucParamter() As KickOff_V15.SVCMain.ClsCompositeTypeStrucParameter) As String()
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FExecuteCommand", ReplyAction:="http://tempuri.org/ISvcMain/FExecuteCommandResponse")>  _
    Function FExecuteCommandAsync(ByVal StrSessionId As String, ByVal StrSQL As String, ByVal ConnectionType As KickOff_V15.SVCMain.ClsCompositeTypeConnectionType, ByVal StrucParamter() As KickOff_V15.SVCMain.ClsCompositeTypeStrucParameter) As System.Threading.Tasks.Task(Of String())
    
    ''' <summary>
    ''' The response is a single String. The client returns it without interpreting it.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FLogInViaUserAuthentication", ReplyAction:="http://tempuri.org/ISvcMain/FLogInViaUserAuthenticationResponse")>  _
    Function FLogInViaUserAuthentication(ByVal StrUserName As String, ByVal StrUserPassword As String, ByVal StrLocalIPAddress As String, ByVal StrExternalIPAddress As String, ByVal StrSystemName As String, ByVal StrProcessorID As String, ByVal StrMACAddress As String) As String
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FLogInViaUserAuthentication", ReplyAction:="http://tempuri.org/ISvcMain/FLogInViaUserAuthenticationResponse")>  _
    Function FLogInViaUserAuthenticationAsync(ByVal StrUserName As String, ByVal StrUserPassword As String, ByVal StrLocalIPAddress As String, ByVal StrExternalIPAddress As String, ByVal StrSystemName As String, ByVal StrProcessorID As String, ByVal StrMACAddress As String) As System.Threading.Tasks.Task(Of String)
    
    ''' <summary>
    ''' Keep this parameter order in step with the client's FLoginViaDBAuthentication, which passes
    ''' the arguments by position.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FLoginViaDBAuthentication", ReplyAction:="http://tempuri.org/ISvcMain/FLoginViaDBAuthenticationResponse")>  _
    Function FLoginViaDBAuthentication(ByVal StrLocalIPAddress As String, ByVal StrExternalIPAddress As String, ByVal StrSystemName As String, ByVal StrProcessorID As String, ByVal StrMACAddress As String, ByVal StrPassword As String) As String
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FLoginViaDBAuthentication", ReplyAction:="http://tempuri.org/ISvcMain/FLoginViaDBAuthenticationResponse")>  _
    Function FLoginViaDBAuthenticationAsync(ByVal StrLocalIPAddress As String, ByVal StrExternalIPAddress As String, ByVal StrSystemName As String, ByVal StrProcessorID As String, ByVal StrMACAddress As String, ByVal StrPassword As String) As System.Threading.Tasks.Task(Of String)
    
    ''' <summary>
    ''' Five String inputs, the first a session id, produce one String reply.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FChkSystemIsServer", ReplyAction:="http://tempuri.org/ISvcMain/FChkSystemIsServerResponse")>  _
    Function FChkSystemIsServer(ByVal StrSessionId As String, ByVal StrLocalIPAddress As String, ByVal StrSystemName As String, ByVal StrProcessorID As String, ByVal StrMACAddress As String) As String
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISvcMain/FChkSystemIsServer", ReplyAction:="http://tempuri.org/ISvcMain/FChkSystemIsServerResponse")>  _
    Function FChkSystemIsServerAsync(ByVal StrSessionId As String, ByVal StrLocalIPAddress As String, ByVal StrSystemName As String, ByVal StrProcessorID As String, ByVal StrMACAddress As String) As System.Threading.Tasks.Task(Of String)
End Interface

''' <summary>
''' The wire name "Log.Mode" is matched by the service, and members travel by name as with the other
''' enums.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="Log.Mode", [Namespace]:="http://schemas.datacontract.org/2004/07/WCF")>  _
Public Enum LogMode
    
    ''' <summary>
    ''' Delete = 0 is the default, so an unset LogMode field is sent as Delete.
    ''' </summary>
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    Delete = 0
    
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    Print = 1
    
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    Add = 2
    
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    Edit = 3
End Enum

''' <summary>
''' Matched on the wire by the name "Log.TransactionType". LogTransactionType is also among the
''' known types of the two Object() operations.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="Log.TransactionType", [Namespace]:="http://schemas.datacontract.org/2004/07/WCF")>  _
Public Enum LogTransactionType
    
    ''' <summary>
    ''' Master = 0 is the default value, so an unset LogTransactionType field is sent as Master.
    ''' </summary>
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    Master = 0
    
    <System.Runtime.Serialization.EnumMemberAttribute()>  _
    Transaction = 1
End Enum
