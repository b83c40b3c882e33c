' Stand-in of the SvcMain service, not the service: each operation does its work in the plainest
' honest way, on SQLite database files in a data folder (one file a database name).
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
Public Class SvcMainService
    Implements ISvcMain

    Private ReadOnly dataFolder As String
    Private ReadOnly dbPassword As String
    ''' <summary>Open sessions: session id -> user name, local IP, external IP, system name, processor id, MAC address.</summary>
    Private ReadOnly sessions As New Dictionary(Of String, String())
    Private companyDbName As String = "Company"
    Private logDbName As String = "Log"

    Public Sub New(ByVal dataFolder As String, ByVal dbPassword As String)
        Me.dataFolder = Path.GetFullPath(dataFolder)
        Me.dbPassword = dbPassword
        Directory.CreateDirectory(Me.dataFolder)
        Using connection As SqliteConnection = OpenDb("Master")
            Run(connection, Nothing, "CREATE TABLE IF NOT EXISTS Users(UserName TEXT PRIMARY KEY, Password TEXT)", Nothing)
        End Using
    End Sub

#Region "Data"
    ''' <summary>The database of connectionType, opened for an open session; else it fails with "Session not found".</summary>
    Private Function OpenFor(ByVal sessionId As String, ByVal connectionType As ClsCompositeTypeConnectionType) As SqliteConnection
        SyncLock sessions
            If sessionId Is Nothing OrElse Not sessions.ContainsKey(sessionId) Then Throw New InvalidOperationException("Session not found")
        End SyncLock
        Return OpenDb(DbName(connectionType))
    End Function

    Private Function DbName(ByVal connectionType As ClsCompositeTypeConnectionType) As String
        Select Case connectionType
            Case ClsCompositeTypeConnectionType.Company : Return companyDbName
            Case ClsCompositeTypeConnectionType.LogServer : Return logDbName
            Case ClsCompositeTypeConnectionType.FileServer : Return "File"
            Case Else : Return "Master"
        End Select
    End Function

    Private Function DbFile(ByVal name As String) As String
        Return Path.Combine(dataFolder, name & ".db")
    End Function

    Private Function OpenDb(ByVal name As String) As SqliteConnection
        Dim connection As New SqliteConnection("Data Source=" & DbFile(name) & ";Version=3")
        connection.Open()
        Return connection
    End Function

    ''' <summary>A command on the connection with each (name, value) pair bound as a parameter.</summary>
    Private Function NewCommand(ByVal connection As SqliteConnection, ByVal transaction As SqliteTransaction, ByVal sql As String, ByVal parameters As IEnumerable(Of KeyValuePair(Of String, Object))) As SqliteCommand
        Dim command As New SqliteCommand(sql, connection, transaction)
        If parameters IsNot Nothing Then
            For Each parameter As KeyValuePair(Of String, Object) In parameters
                command.Parameters.AddWithValue(parameter.Key, parameter.Value)
            Next
        End If
        Return command
    End Function

    Private Function Run(ByVal connection As SqliteConnection, ByVal transaction As SqliteTransaction, ByVal sql As String, ByVal parameters As IEnumerable(Of KeyValuePair(Of String, Object))) As Integer
        Using command As SqliteCommand = NewCommand(connection, transaction, sql, parameters)
            Return command.ExecuteNonQuery()
        End Using
    End Function

    Private Function Query(ByVal connection As SqliteConnection, ByVal transaction As SqliteTransaction, ByVal sql As String, ByVal parameters As IEnumerable(Of KeyValuePair(Of String, Object))) As DataTable
        Dim table As New DataTable("Table")
        Using command As SqliteCommand = NewCommand(connection, transaction, sql, parameters)
            ' Fill, not Load: Load takes the key columns' constraints, so a join that repeats a key loses rows.
            Using adapter As New SqliteDataAdapter(command)
                adapter.Fill(table)
            End Using
        End Using
        Return table
    End Function

    Private Shared Function Bound(ByVal parameters() As ClsCompositeTypeStrucParameter) As IEnumerable(Of KeyValuePair(Of String, Object))
        If parameters Is Nothing Then Return Enumerable.Empty(Of KeyValuePair(Of String, Object))()
        Return parameters.Select(Function(p) New KeyValuePair(Of String, Object)(p.StrFieldName, p.StrFieldValue))
    End Function
#End Region

#Region "Sessions"
    Private Function NewSession(ByVal details() As String) As String
        Dim sessionId As String = Guid.NewGuid().ToString()
        SyncLock sessions
            sessions.Add(sessionId, details)
        End SyncLock
        Return sessionId
    End Function

    Public Function FLogInViaUserAuthentication(ByVal StrUserName As String, ByVal StrUserPassword As String, ByVal StrLocalIPAddress As String, ByVal StrExternalIPAddress As String, ByVal StrSystemName As String, ByVal StrProcessorID As String, ByVal StrMACAddress As String) As String Implements ISvcMain.FLogInViaUserAuthentication
        Dim found As Integer
        Using connection As SqliteConnection = OpenDb("Master")
            Dim parameters As New Dictionary(Of String, Object) From {{"@UserName", StrUserName}, {"@Password", StrUserPassword}}
            found = Query(connection, Nothing, "SELECT UserName FROM Users WHERE UserName = @UserName AND Password = @Password", parameters).Rows.Count
        End Using
        If found = 0 Then Return ""
        Return NewSession({StrUserName, StrLocalIPAddress, StrExternalIPAddress, StrSystemName, StrProcessorID, StrMACAddress})
    End Function

    Public Function FLoginViaDBAuthentication(ByVal StrLocalIPAddress As String, ByVal StrExternalIPAddress As String, ByVal StrSystemName As String, ByVal StrProcessorID As String, ByVal StrMACAddress As String, ByVal StrPassword As String) As String Implements ISvcMain.FLoginViaDBAuthentication
        If StrPassword <> dbPassword Then Return ""
        Return NewSession({"sa", StrLocalIPAddress, StrExternalIPAddress, StrSystemName, StrProcessorID, StrMACAddress})
    End Function

    Public Sub FLogOff(ByVal StrSessionId As String) Implements ISvcMain.FLogOff
        SyncLock sessions
            If StrSessionId IsNot Nothing Then sessions.Remove(StrSessionId)
        End SyncLock
    End Sub

    Public Function FChkSystemIsServer(ByVal StrSessionId As String, ByVal StrLocalIPAddress As String, ByVal StrSystemName As String, ByVal StrProcessorID As String, ByVal StrMACAddress As String) As String Implements ISvcMain.FChkSystemIsServer
        Dim address As Net.IPAddress = Nothing
        Dim isServer As Boolean = String.Equals(StrSystemName, Environment.MachineName, StringComparison.OrdinalIgnoreCase) OrElse
            (Net.IPAddress.TryParse(StrLocalIPAddress, address) AndAlso Net.IPAddress.IsLoopback(address))
        Return isServer.ToString()
    End Function

    Public Function FGetAllUsers(ByVal StrUserName As String) As String Implements ISvcMain.FGetAllUsers
        SyncLock sessions
            Return String.Join(",", sessions.Values.Select(Function(s) s(0)).Where(Function(u) u <> StrUserName).Distinct().OrderBy(Function(u) u, StringComparer.Ordinal))
        End SyncLock
    End Function
#End Region

#Region "Database names"
    Public Sub FSetDBName(ByVal StrdbName As String, ByVal StrLogdbName As String) Implements ISvcMain.FSetDBName
        companyDbName = StrdbName
        logDbName = StrLogdbName
    End Sub

    Public Function FGetCompanyDBName(ByVal StrSessionId As String) As String Implements ISvcMain.FGetCompanyDBName
        Return companyDbName
    End Function

    Public Function FGetFileDBName(ByVal StrSessionId As String) As String Implements ISvcMain.FGetFileDBName
        Return DbName(ClsCompositeTypeConnectionType.FileServer)
    End Function
#End Region

#Region "Queries"
    Public Function FGetDataTable(ByVal request As ClsQueryInfo) As IResult Implements ISvcMain.FGetDataTable
        Try
            Using connection As SqliteConnection = OpenFor(request.StrSessionId, request.ConnnectionType)
                Return New IResult(True, Query(connection, Nothing, request.StrSQL, Bound(request.StrucPara)), "")
            End Using
        Catch ex As Exception
            Return New IResult(False, Nothing, ex.Message)
        End Try
    End Function

    ''' <summary>The first column of the first row: a Byte() as it is, any other value as its UTF-8 text.</summary>
    Public Function FGetDataByteArray(ByVal request As ClsQueryInfo) As ClsDataInfo Implements ISvcMain.FGetDataByteArray
        Try
            Using connection As SqliteConnection = OpenFor(request.StrSessionId, request.ConnnectionType)
                Dim table As DataTable = Query(connection, Nothing, request.StrSQL, Bound(request.StrucPara))
                Dim bytes As Byte() = {}
                If table.Rows.Count > 0 Then
                    Dim value As Object = table.Rows(0)(0)
                    bytes = If(TypeOf value Is Byte(), DirectCast(value, Byte()), Text.Encoding.UTF8.GetBytes(value.ToString()))
                End If
                Return New ClsDataInfo(bytes.Length, New MemoryStream(bytes))
            End Using
        Catch ex As Exception
            Return New ClsDataInfo(-1, New MemoryStream())
        End Try
    End Function

    Public Function FExecuteScalar(ByVal StrSessionId As String, ByVal StrSQL As String, ByVal ConnectionType As ClsCompositeTypeConnectionType) As Object() Implements ISvcMain.FExecuteScalar
        Try
            Using connection As SqliteConnection = OpenFor(StrSessionId, ConnectionType)
                Using command As SqliteCommand = NewCommand(connection, Nothing, StrSQL, Nothing)
                    Dim value As Object = command.ExecuteScalar()
                    Return New Object() {True, If(IsDBNull(value), Nothing, value)}
                End Using
            End Using
        Catch ex As Exception
            Return New Object() {False, ex.Message}
        End Try
    End Function

    Public Function FExecuteCommand(ByVal StrSessionId As String, ByVal StrSQL As String, ByVal ConnectionType As ClsCompositeTypeConnectionType, ByVal StrucParamter() As ClsCompositeTypeStrucParameter) As String() Implements ISvcMain.FExecuteCommand
        Try
            Using connection As SqliteConnection = OpenFor(StrSessionId, ConnectionType)
                Return New String() {"True", Run(connection, Nothing, StrSQL, Bound(StrucParamter)).ToString()}
            End Using
        Catch ex As Exception
            Return New String() {"False", ex.Message}
        End Try
    End Function

    ''' <summary>
    ''' Runs the commands in order in one transaction. Each variable a command sets is bound as @name in
    ''' every later command; log rows are written to the log database once the transaction commits.
    ''' </summary>
    Public Function FExecuteCommandArray(ByVal StrSessionId As String, ByVal CmdAry() As ClsCompositeTypeStruCommandArray, ByVal ConnectionType As ClsCompositeTypeConnectionType) As Object() Implements ISvcMain.FExecuteCommandArray
        Dim variables As New Dictionary(Of String, Object)
        Dim values As New List(Of Object) From {True}
        Dim logRows As New List(Of Dictionary(Of String, Object))
        Dim current As ClsCompositeTypeStruCommandArray = Nothing
        Dim setVariable As Action(Of String, Object) = Sub(name, value)
                                                           variables(name) = value
                                                           values.Add(value)
                                                       End Sub
        Try
            Using connection As SqliteConnection = OpenFor(StrSessionId, ConnectionType)
                Using transaction As SqliteTransaction = connection.BeginTransaction()
                    For Each current In CmdAry
                        Dim parameters As Dictionary(Of String, Object) = variables.ToDictionary(Function(v) "@" & v.Key, Function(v) v.Value)
                        For Each parameter As KeyValuePair(Of String, Object) In Bound(current.StrucParameter)
                            parameters(parameter.Key) = parameter.Value
                        Next
                        Select Case current.EAAction
                            Case ClsCompositeTypeEAction.IniVariable
                                setVariable(current.StrVarName, current.ObjVarData)
                            Case ClsCompositeTypeEAction.ExecuteNonQuery
                                Run(connection, transaction, current.StrQuery, parameters)
                            Case ClsCompositeTypeEAction.ExcuteScalar, ClsCompositeTypeEAction.GetDocIdFromMaster
                                setVariable(current.StrVarName, AsDataType(Query(connection, transaction, current.StrQuery, parameters), current.EDDataType))
                            Case ClsCompositeTypeEAction.ExcuteReader_SingleRow
                                Dim table As DataTable = Query(connection, transaction, current.StrQuery, parameters)
                                If table.Rows.Count > 0 Then
                                    For Each column As DataColumn In table.Columns
                                        setVariable(column.ColumnName, If(IsDBNull(table.Rows(0)(column)), Nothing, table.Rows(0)(column)))
                                    Next
                                End If
                            Case ClsCompositeTypeEAction.Checking
                                Dim value As Object = FirstValue(Query(connection, transaction, current.StrQuery, parameters))
                                If value IsNot Nothing AndAlso Not (IsNumeric(value) AndAlso Convert.ToDouble(value) = 0) Then Return New Object() {False, current.IntMessageNo, current.StrMessage}
                            Case ClsCompositeTypeEAction.GenerateNumberSystem
                                Dim value As Object = FirstValue(Query(connection, transaction, current.StrQuery, parameters))
                                setVariable(current.StrVarName, If(value Is Nothing, 1L, Convert.ToInt64(value) + 1))
                            Case ClsCompositeTypeEAction.CommonParamter
                                For Each parameter As ClsCompositeTypeStrucParameter In current.StrucParameter
                                    setVariable(parameter.StrFieldName.TrimStart("@"c), parameter.StrFieldValue)
                                Next
                            Case ClsCompositeTypeEAction.LogMaintaince
                                logRows.Add(LogRow(current.SturcSavingLOG))
                        End Select
                    Next
                    transaction.Commit()
                End Using
            End Using
            WriteLog(logRows)
        Catch ex As Exception
            Return New Object() {False, current.IntMessageNo, ex.Message}
        End Try
        Return values.ToArray()
    End Function

    Private Shared Function FirstValue(ByVal table As DataTable) As Object
        If table.Rows.Count = 0 OrElse IsDBNull(table.Rows(0)(0)) Then Return Nothing
        Return table.Rows(0)(0)
    End Function

    Private Shared Function AsDataType(ByVal table As DataTable, ByVal dataType As ClsCompositeTypeEDataType) As Object
        Dim value As Object = FirstValue(table)
        Select Case dataType
            Case ClsCompositeTypeEDataType.TDataTable
                ' The whole result as XML with its schema: DataTable is not a known type of FExecuteCommandArray's result.
                Using writer As New StringWriter()
                    table.WriteXml(writer, XmlWriteMode.WriteSchema)
                    Return writer.ToString()
                End Using
            Case ClsCompositeTypeEDataType.TLong : Return If(value Is Nothing, Nothing, CObj(Convert.ToInt64(value)))
            Case ClsCompositeTypeEDataType.TDouble : Return If(value Is Nothing, Nothing, CObj(Convert.ToDouble(value)))
            Case Else : Return If(value Is Nothing, Nothing, value.ToString())
        End Select
    End Function

    ''' <summary>One row of table Log, as parameters named after its columns.</summary>
    Private Shared Function LogRow(ByVal detail As LogDetail) As Dictionary(Of String, Object)
        Dim saving As ClsStructureStructSaving = detail.StrucSaving
        Return New Dictionary(Of String, Object) From {
            {"@LogTime", Date.Now.ToString("yyyy-MM-dd HH:mm:ss")}, {"@TransactionType", detail.TransactionType.ToString()}, {"@Mode", saving.Mode.ToString()},
            {"@StrCode", saving.StrCode}, {"@StrDescription", saving.StrDescription}, {"@StrUserName", saving.StrUserName},
            {"@StrSytemName", saving.StrSytemName}, {"@StrIPAddress", saving.StrIPAddress}, {"@StrV_No", saving.StrV_No},
            {"@StrV_Date", saving.StrV_Date}, {"@StrVoucher_Desc", saving.StrVoucher_Desc}, {"@StrOldValue", saving.StrOldValue},
            {"@StrNewValue", saving.StrNewValue}, {"@StrRecID", saving.StrRecID}, {"@StrSite_Code", saving.StrSite_Code}, {"@User_Remark", saving.User_Remark}}
    End Function

    Private Sub WriteLog(ByVal rows As List(Of Dictionary(Of String, Object)))
        If rows.Count = 0 Then Return
        Dim columns As String() = rows(0).Keys.Select(Function(k) k.Substring(1)).ToArray()
        Using connection As SqliteConnection = OpenDb(logDbName)
            Run(connection, Nothing, "CREATE TABLE IF NOT EXISTS Log(" & String.Join(", ", columns.Select(Function(c) c & " TEXT")) & ")", Nothing)
            For Each row As Dictionary(Of String, Object) In rows
                Run(connection, Nothing, "INSERT INTO Log(" & String.Join(", ", columns) & ") VALUES (" & String.Join(", ", row.Keys) & ")", row)
            Next
        End Using
    End Sub
#End Region

#Region "Files"
    Public Function FGetBackup_Path(ByVal StrSessionId As String) As String Implements ISvcMain.FGetBackup_Path
        Return Path.Combine(dataFolder, "Backup")
    End Function

    ''' <summary>
    ''' Copies the named database files, and on request this program and the reports, into a new folder
    ''' under the backup folder named by the time; returns that folder.
    ''' </summary>
    Public Function FBackup(ByVal StrDBName() As String, ByVal BlnBackupExe As Boolean, ByVal BlnBackUpReports As String) As String Implements ISvcMain.FBackup
        Dim missing As String = StrDBName.FirstOrDefault(Function(name) Not File.Exists(DbFile(name)))
        If missing IsNot Nothing Then Return "Database " & missing & " not found"
        Dim files As List(Of String) = StrDBName.Select(AddressOf DbFile).ToList()
        If BlnBackupExe Then files.Add(GetType(SvcMainService).Assembly.Location)
        Dim reports As String = Path.Combine(dataFolder, "Reports")
        If String.Equals(BlnBackUpReports, "True", StringComparison.OrdinalIgnoreCase) AndAlso Directory.Exists(reports) Then files.AddRange(Directory.GetFiles(reports))
        Dim folder As String = Path.Combine(FGetBackup_Path(Nothing), Date.Now.ToString("yyyyMMddHHmmss"))
        Directory.CreateDirectory(folder)
        For Each source As String In files
            File.Copy(source, Path.Combine(folder, Path.GetFileName(source)), True)
        Next
        Return folder
    End Function

    ''' <summary>The report's bytes when it was written after DtLastWriteTime, an empty array when not, Nothing when there is no such report.</summary>
    Public Function FGetReport(ByVal StrReportName As String, ByVal DtLastWriteTime As Date) As Byte() Implements ISvcMain.FGetReport
        Dim report As String = Path.Combine(dataFolder, "Reports", StrReportName)
        If Not File.Exists(report) Then Return Nothing
        If File.GetLastWriteTime(report) > DtLastWriteTime Then Return File.ReadAllBytes(report)
        Return New Byte() {}
    End Function

    ''' <summary>The request's stream names a folder of the data folder as UTF-8 text; the reply's stream is a zip of that folder.</summary>
    Public Function FDownloadFolder(ByVal request As ClsDataInfo) As ClsDataInfo Implements ISvcMain.FDownloadFolder
        Dim folder As String = Path.Combine(dataFolder, New StreamReader(request.StmData, Text.Encoding.UTF8).ReadToEnd())
        Dim zipped As New MemoryStream()
        If Directory.Exists(folder) Then
            Using zip As New ZipArchive(zipped, ZipArchiveMode.Create, True)
                For Each source As String In Directory.GetFiles(folder, "*", SearchOption.AllDirectories)
                    zip.CreateEntryFromFile(source, source.Substring(folder.Length).TrimStart(Path.DirectorySeparatorChar).Replace(Path.DirectorySeparatorChar, "/"c))
                Next
            End Using
        End If
        zipped.Position = 0
        Return New ClsDataInfo(zipped.Length, zipped)
    End Function
#End Region

#Region "Task-based forms: Mono dispatches each action to the sync member, so these only hand on"
    Public Function FLogOffAsync(ByVal StrSessionId As String) As Task Implements ISvcMain.FLogOffAsync
        FLogOff(StrSessionId)
        Return Task.CompletedTask
    End Function

    Public Function FBackupAsync(ByVal StrDBName() As String, ByVal BlnBackupExe As Boolean, ByVal BlnBackUpReports As String) As Task(Of String) Implements ISvcMain.FBackupAsync
        Return Task.FromResult(FBackup(StrDBName, BlnBackupExe, BlnBackUpReports))
    End Function

    Public Function FGetBackup_PathAsync(ByVal StrSessionId As String) As Task(Of String) Implements ISvcMain.FGetBackup_PathAsync
        Return Task.FromResult(FGetBackup_Path(StrSessionId))
    End Function

    Public Function FGetCompanyDBNameAsync(ByVal StrSessionId As String) As Task(Of String) Implements ISvcMain.FGetCompanyDBNameAsync
        Return Task.FromResult(FGetCompanyDBName(StrSessionId))
    End Function

    Public Function FGetFileDBNameAsync(ByVal StrSessionId As String) As Task(Of String) Implements ISvcMain.FGetFileDBNameAsync
        Return Task.FromResult(FGetFileDBName(StrSessionId))
    End Function

    Public Function FSetDBNameAsync(ByVal StrdbName As String, ByVal StrLogdbName As String) As Task Implements ISvcMain.FSetDBNameAsync
        FSetDBName(StrdbName, StrLogdbName)
        Return Task.CompletedTask
    End Function

    Public Function FGetAllUsersAsync(ByVal StrUserName As String) As Task(Of String) Implements ISvcMain.FGetAllUsersAsync
        Return Task.FromResult(FGetAllUsers(StrUserName))
    End Function

    Public Function FGetDataByteArrayAsync(ByVal request As ClsQueryInfo) As Task(Of ClsDataInfo) Implements ISvcMain.FGetDataByteArrayAsync
        Return Task.FromResult(FGetDataByteArray(request))
    End Function

    Public Function FGetDataTableAsync(ByVal request As ClsQueryInfo) As Task(Of IResult) Implements ISvcMain.FGetDataTableAsync
        Return Task.FromResult(FGetDataTable(request))
    End Function

    Public Function FGetReportAsync(ByVal StrReportName As String, ByVal DtLastWriteTime As Date) As Task(Of Byte()) Implements ISvcMain.FGetReportAsync
        Return Task.FromResult(FGetReport(StrReportName, DtLastWriteTime))
    End Function

    Public Function FDownloadFolderAsync(ByVal request As ClsDataInfo) As Task(Of ClsDataInfo) Implements ISvcMain.FDownloadFolderAsync
        Return Task.FromResult(FDownloadFolder(request))
    End Function

    Public Function FExecuteCommandArrayAsync(ByVal StrSessionId As String, ByVal CmdAry() As ClsCompositeTypeStruCommandArray, ByVal ConnectionType As ClsCompositeTypeConnectionType) As Task(Of Object()) Implements ISvcMain.FExecuteCommandArrayAsync
        Return Task.FromResult(FExecuteCommandArray(StrSessionId, CmdAry, ConnectionType))
    End Function

    Public Function FExecuteScalarAsync(ByVal StrSessionId As String, ByVal StrSQL As String, ByVal ConnectionType As ClsCompositeTypeConnectionType) As Task(Of Object()) Implements ISvcMain.FExecuteScalarAsync
        Return Task.FromResult(FExecuteScalar(StrSessionId, StrSQL, ConnectionType))
    End Function

    Public Function FExecuteCommandAsync(ByVal StrSessionId As String, ByVal StrSQL As String, ByVal ConnectionType As ClsCompositeTypeConnectionType, ByVal StrucParamter() As ClsCompositeTypeStrucParameter) As Task(Of String()) Implements ISvcMain.FExecuteCommandAsync
        Return Task.FromResult(FExecuteCommand(StrSessionId, StrSQL, ConnectionType, StrucParamter))
    End Function

    Public Function FLogInViaUserAuthenticationAsync(ByVal StrUserName As String, ByVal StrUserPassword As String, ByVal StrLocalIPAddress As String, ByVal StrExternalIPAddress As String, ByVal StrSystemName As String, ByVal StrProcessorID As String, ByVal StrMACAddress As String) As Task(Of String) Implements ISvcMain.FLogInViaUserAuthenticationAsync
        Return Task.FromResult(FLogInViaUserAuthentication(StrUserName, StrUserPassword, StrLocalIPAddress, StrExternalIPAddress, StrSystemName, StrProcessorID, StrMACAddress))
    End Function

    Public Function FLoginViaDBAuthenticationAsync(ByVal StrLocalIPAddress As String, ByVal StrExternalIPAddress As String, ByVal StrSystemName As String, ByVal StrProcessorID As String, ByVal StrMACAddress As String, ByVal StrPassword As String) As Task(Of String) Implements ISvcMain.FLoginViaDBAuthenticationAsync
        Return Task.FromResult(FLoginViaDBAuthentication(StrLocalIPAddress, StrExternalIPAddress, StrSystemName, StrProcessorID, StrMACAddress, StrPassword))
    End Function

    Public Function FChkSystemIsServerAsync(ByVal StrSessionId As String, ByVal StrLocalIPAddress As String, ByVal StrSystemName As String, ByVal StrProcessorID As String, ByVal StrMACAddress As String) As Task(Of String) Implements ISvcMain.FChkSystemIsServerAsync
        Return Task.FromResult(FChkSystemIsServer(StrSessionId, StrLocalIPAddress, StrSystemName, StrProcessorID, StrMACAddress))
    End Function
#End Region
End Class
