''' <summary>
''' Covers the client calls that move files rather than rows. FBackup writes into the folder that
''' FGetBackup_Path names, and FGetReport serves files from the data folder's Reports directory.
''' FDownloadFolder turns a folder name, sent as stream text, into a zip stream. WriteFile places
''' each input file under StandIn.DataFolder, creating subfolders as needed.
''' </summary>
Public Class FileTests
    Private Shared Function WriteFile(ByVal folder As String, ByVal name As String, ByVal text As String) As String
        Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(folder, name)))
        File.WriteAllText(Path.Combine(folder, name), text)
        Return Path.Combine(folder, name)
    End Function

    <Fact>
    Public Sub BackupCopiesDatabasesAndReports()
        Using standIn As New StandIn()
            Dim sessionId As String = Nothing
            Dim client As SvcMainClient = standIn.LogIn(sessionId)
            client.FExecuteCommand(sessionId, "CREATE TABLE T(A)", ClsCompositeTypeConnectionType.Company, Nothing)
            WriteFile(standIn.DataFolder, "Reports/Sales.rpt", "report")
            Dim backupPath As String = client.FGetBackup_Path(sessionId)

            ' One unknown database name fails the whole backup with a message, and no backup
            ' folder is created.
            Assert.Equal("Database Nope not found", client.FBackup({"Master", "Nope"}, False, "True"))
            Assert.False(Directory.Exists(backupPath))
            Dim folder As String = client.FBackup({"Master", "Company"}, False, "true")
            ' A successful backup returns a new folder directly inside the backup path, holding
            ' the named .db files and the report.
            Assert.Equal(backupPath, Path.GetDirectoryName(folder))
            Assert.Equal({"Company.db", "Master.db", "Sales.rpt"}, Directory.GetFiles(folder).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n))
        End Using
    End Sub

    <Fact>
    Public Sub ReportComesOnlyWhenNewer()
        Using standIn As New StandIn()
            Dim report As String = WriteFile(standIn.DataFolder, "Reports/Sales.rpt", "report")
            Dim written As Date = File.GetLastWriteTime(report)
            Dim client As SvcMainClient = standIn.NewClient()
            ' The report comes back as its bytes when its write time is later than the given date,
            ' as an empty array when it is not, and as Nothing when the file is missing.
            Assert.Equal(Text.Encoding.UTF8.GetBytes("report"), client.FGetReport("Sales.rpt", written.AddDays(-1)))
            Assert.Empty(client.FGetReport("Sales.rpt", written.AddDays(1)))
            Assert.Null(client.FGetReport("Missing.rpt", written))
        End Using
    End Sub

    <Fact>
    Public Sub FolderComesBackZipped()
        Using standIn As New StandIn()
            WriteFile(standIn.DataFolder, "Docs/a.txt", "alpha")
            WriteFile(standIn.DataFolder, "Docs/sub/b.txt", "beta")
            Dim client As SvcMainClient = standIn.NewClient()
            ' The folder name, relative to the data folder, goes in as UTF-8 text; on return,
            ' length and stream describe the zip instead.
            Dim stream As Stream = New MemoryStream(Text.Encoding.UTF8.GetBytes("Docs"))
            Dim length As Long = stream.Length
            client.FDownloadFolder(length, stream)
            Dim zipped As New MemoryStream()
            stream.CopyTo(zipped)
            Assert.Equal(zipped.Length, length)
            Using zip As New Compression.ZipArchive(zipped)
                ' Entry names are relative to the requested folder and keep sub/ for nested files.
                Assert.Equal({"a.txt alpha", "sub/b.txt beta"}, zip.Entries.Select(Function(e) e.FullName & " " & New StreamReader(e.Open()).ReadToEnd()).OrderBy(Function(n) n))
            End Using

            stream = New MemoryStream(Text.Encoding.UTF8.GetBytes("Missing"))
            client.FDownloadFolder(length, stream)
            ' A missing folder sets length to 0.
            Assert.Equal(0L, length)
        End Using
    End Sub
End Class
