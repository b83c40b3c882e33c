''' <summary>
''' Drives FExecuteCommandArray with batches built by the helpers below, then reads the results back
''' with FGetDataTable on the Company and LogServer databases. One test runs the same batch twice to
''' show variables, number generation and logging carrying through it. Another shows a failed check
''' or an SQL error undoing the batch's insert and log entry. The last checks that PropertyChanged
''' fires only when a set value actually changes.
''' </summary>
Public Class BatchTests
    Private Shared Function Command(ByVal action As ClsCompositeTypeEAction, ByVal query As String, Optional ByVal varName As String = Nothing) As ClsCompositeTypeStruCommandArray
        Dim result As New ClsCompositeTypeStruCommandArray()
        result.EAAction = action
        result.StrQuery = query
        result.StrVarName = varName
        Return result
    End Function

    ''' <summary>
    ''' Builds a LogMaintaince entry with no query, whose LogDetail carries a Transaction-type Edit
    ''' of code D1. Each batch that completes adds one Log row reading Transaction Edit D1 on the
    ''' LogServer database.
    ''' </summary>
    Private Shared Function LogCommand() As ClsCompositeTypeStruCommandArray
        Dim saving As New ClsStructureStructSaving()
        saving.Mode = LogMode.Edit
        saving.StrCode = "D1"
        Dim result As ClsCompositeTypeStruCommandArray = Command(ClsCompositeTypeEAction.LogMaintaince, Nothing)
        result.SturcSavingLOG = New LogDetail()
        result.SturcSavingLOG.TransactionType = LogTransactionType.Transaction
        result.SturcSavingLOG.StrucSaving = saving
        Return result
    End Function

    ''' <summary>
    ''' Flattens each row to its values joined by spaces; on failure the error message comes back as
    ''' the only element, so tests can assert on it like a row.
    ''' </summary>
    Private Shared Function Rows(ByVal client As SvcMainClient, ByVal sessionId As String, ByVal sql As String, ByVal connectionType As ClsCompositeTypeConnectionType) As String()
        Dim result As IResult = client.FGetDataTable(New ClsQueryInfo(sql, sessionId, connectionType, Nothing))
        If Not result.BlnResult Then Return {result.ErrMessage}
        Return result.DTTable.Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", r.ItemArray)).ToArray()
    End Function

    <Fact>
    Public Sub BatchSetsVariablesSavesRowsAndLogs()
        Using standIn As New StandIn()
            Dim sessionId As String = Nothing
            Dim client As SvcMainClient = standIn.LogIn(sessionId)
            client.FExecuteCommand(sessionId, "CREATE TABLE Docs(No INTEGER, Name TEXT)", ClsCompositeTypeConnectionType.Company, Nothing)
            Dim name As ClsCompositeTypeStruCommandArray = Command(ClsCompositeTypeEAction.IniVariable, Nothing, "Name")
            name.ObjVarData = "Widget"
            Dim saved As ClsCompositeTypeStruCommandArray = Command(ClsCompositeTypeEAction.ExcuteScalar, "SELECT No || ' ' || Name FROM Docs WHERE No = @No", "Saved")
            saved.EDDataType = ClsCompositeTypeEDataType.TString
            Dim docs As ClsCompositeTypeStruCommandArray = Command(ClsCompositeTypeEAction.ExcuteScalar, "SELECT No, Name FROM Docs ORDER BY No", "Docs")
            docs.EDDataType = ClsCompositeTypeEDataType.TDataTable
            Dim batch As ClsCompositeTypeStruCommandArray() = {
                name,
                Command(ClsCompositeTypeEAction.GenerateNumberSystem, "SELECT MAX(No) FROM Docs", "No"),
                Command(ClsCompositeTypeEAction.ExecuteNonQuery, "INSERT INTO Docs VALUES (@No, @Name)"),
                saved,
                docs,
                LogCommand()}

            ' First run: Name is set to Widget, MAX(No) over the empty table gives No = 1, the row
            ' (1, Widget) is inserted, and Saved reads back 1 Widget. The result therefore starts
            ' True, Widget, 1, 1 Widget; element 4, which holds Docs, is checked after the second
            ' run.
            Assert.Equal(New Object() {True, "Widget", 1L, "1 Widget"}, client.FExecuteCommandArray(sessionId, batch, ClsCompositeTypeConnectionType.Company).Take(4))
            Dim second As Object() = client.FExecuteCommandArray(sessionId, batch, ClsCompositeTypeConnectionType.Company)
            ' The second run sees MAX(No) = 1, so No becomes 2 and Saved reads 2 Widget.
            Assert.Equal(New Object() {True, "Widget", 2L, "2 Widget"}, second.Take(4))
            Dim table As New DataTable()
            ' A TDataTable variable comes back as DataTable XML text; it holds both rows because
            ' the insert runs before the Docs query.
            table.ReadXml(New StringReader(CStr(second(4))))
            Assert.Equal({"1 Widget", "2 Widget"}, table.Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", r.ItemArray)))
            Assert.Equal({"1 Widget", "2 Widget"}, Rows(client, sessionId, "SELECT * FROM Docs ORDER BY No", ClsCompositeTypeConnectionType.Company))
            Assert.Equal({"Transaction Edit D1", "Transaction Edit D1"}, Rows(client, sessionId, "SELECT TransactionType, Mode, StrCode FROM Log", ClsCompositeTypeConnectionType.LogServer))
        End Using
    End Sub

    <Fact>
    Public Sub FailedCheckOrErrorRollsTheBatchBack()
        Using standIn As New StandIn()
            Dim sessionId As String = Nothing
            Dim client As SvcMainClient = standIn.LogIn(sessionId)
            client.FExecuteCommand(sessionId, "CREATE TABLE Docs(No INTEGER, Name TEXT)", ClsCompositeTypeConnectionType.Company, Nothing)
            Dim check As ClsCompositeTypeStruCommandArray = Command(ClsCompositeTypeEAction.Checking, "SELECT COUNT(*) FROM Docs")
            check.IntMessageNo = 7
            check.StrMessage = "Document exists"
            Dim bad As ClsCompositeTypeStruCommandArray = Command(ClsCompositeTypeEAction.ExecuteNonQuery, "INSERT INTO Nowhere VALUES (1)")
            bad.IntMessageNo = 9
            Dim insert As ClsCompositeTypeStruCommandArray = Command(ClsCompositeTypeEAction.ExecuteNonQuery, "INSERT INTO Docs VALUES (1, 'x')")

            ' After the insert, COUNT(*) is 1, and the Checking entry fails the batch with its own
            ' IntMessageNo and StrMessage rather than any SQL error text.
            Assert.Equal(New Object() {False, 7, "Document exists"}, client.FExecuteCommandArray(sessionId, {LogCommand(), insert, check}, ClsCompositeTypeConnectionType.Company))
            check.StrQuery = "SELECT Name FROM Docs"
            Assert.Equal(New Object() {False, 7, "Document exists"}, client.FExecuteCommandArray(sessionId, {insert, check}, ClsCompositeTypeConnectionType.Company))
            ' An SQL error fails the batch with the entry's IntMessageNo 9 and the database's
            ' error text as the third element.
            Dim failed As Object() = client.FExecuteCommandArray(sessionId, {LogCommand(), insert, bad}, ClsCompositeTypeConnectionType.Company)
            Assert.Equal({False, 9}, failed.Take(2))
            Assert.Contains("no such table", CStr(failed(2)))
            ' All three failed batches inserted a row before failing, yet the table is empty, so
            ' each failure rolled its batch back.
            Assert.Equal({"0"}, Rows(client, sessionId, "SELECT COUNT(*) FROM Docs", ClsCompositeTypeConnectionType.Company))
            ' The Log table was never created on the LogServer database, so neither failed batch's
            ' log entry survived.
            Assert.Contains("no such table", Rows(client, sessionId, "SELECT * FROM Log", ClsCompositeTypeConnectionType.LogServer)(0))
        End Using
    End Sub

    <Fact>
    Public Sub PropertyChangedReportsOnlyNewValues()
        Dim changed As New List(Of String)
        Dim detail As New LogDetail()
        AddHandler detail.PropertyChanged, Sub(sender, e) changed.Add(e.PropertyName)
        detail.TransactionType = LogTransactionType.Transaction
        ' Assigning the same value a second time raises no second event, so each property name
        ' appears only once.
        detail.TransactionType = LogTransactionType.Transaction
        Dim parameter As New ClsCompositeTypeStrucParameter()
        AddHandler parameter.PropertyChanged, Sub(sender, e) changed.Add(e.PropertyName)
        Dim code As String = "@Code"
        parameter.StrFieldName = code
        parameter.StrFieldName = code
        Assert.Equal({"TransactionType", "StrFieldName"}, changed)
    End Sub
End Class
