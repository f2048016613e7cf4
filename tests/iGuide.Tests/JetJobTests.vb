Imports System.Windows.Forms

' The program's local-database jobs (AccessData, DashboardData, Update, Misc) on the Jet stand-in.
Public Class JetJobTests
    ''' <summary>
    ''' Returns the values of one column as strings, sorted, so a test can compare them with an
    ''' expected array whatever order the rows come back in. Rows marked Deleted are skipped because
    ''' reading a field of such a row throws. For example, rows "Sample" and "MySQL" give {"MySQL",
    ''' "Sample"}. A DBNull value would make CStr throw.
    ''' </summary>
    Private Shared Function Values(dt As DataTable, strColumn As String) As String()
        Return dt.Rows.Cast(Of DataRow).Where(Function(r) r.RowState <> DataRowState.Deleted).Select(Function(r) CStr(r(strColumn))).OrderBy(Function(s) s).ToArray()
    End Function

    <Fact>
    Public Sub NewDatabase_GetsEveryTableTheHomeTabTheSettingsRowAndTheConnections()
        ' The assertions below fix what a newly made dashboard database must hold: two
        ' connections, one Home tab, exactly one settings row stamped with the current version and
        ' today's date, six panels, and the sample report with its filter and group.
        NewDashboard(True)
        Dim ds As DataSet = DashboardData.DashboardDatabaseOpen("ALL")
        Assert.Equal({"MySQL", "Sample"}, Values(ds.Tables("tblSMDashboardConnection"), "strConnectionName"))
        Assert.Equal({"Home"}, Values(ds.Tables("tblSMDashboardPanelTab"), "strTabName"))
        Dim rSetting As DataRow = ds.Tables("tblSMDashboardSetting").Rows.Cast(Of DataRow).Single()
        Assert.Equal(Version.VersionNumber, CDbl(rSetting("dblVersionNumber")))
        Assert.Equal(Today, CDate(rSetting("dtmVersionDate")).Date)
        ' The license key stored in the settings row has to report between 30 and 35 days.
        Assert.InRange(Registration.CheckLicenseKeyDays(rSetting("strLicenseKey"), False), 30, 35)
        Assert.Equal(6, ds.Tables("tblSMDashboardPanel").Rows.Count)
        Assert.NotEmpty(ds.Tables("tblSMDashboardPanelColumn").Rows)
        Assert.NotEmpty(ds.Tables("tblSMDashboardPanelFormat").Rows)
        Assert.All(ds.Tables("qrySMDashboardUser").Rows.Cast(Of DataRow), Sub(r) Assert.Equal("Home", r("strTabName")))
        ' Assert.All passes on an empty collection, so this keeps the check above from passing
        ' without ever looking at a row.
        Assert.NotEmpty(ds.Tables("qrySMDashboardUser").Rows)
        Dim dsReport As DataSet = DashboardData.ReportDatabaseOpen("ALL")
        Assert.Equal({"SAMPLE Customer Invoices"}, Values(dsReport.Tables("tblSMReport"), "strReportName"))
        Assert.Equal(#11/13/2011 10:01:13 PM#, dsReport.Tables("tblSMReport").Rows(0)("dtmDateModified"))
        Assert.Equal({"dtmDate"}, Values(dsReport.Tables("tblSMReportFilter"), "strColumn"))
        Assert.Equal({"General"}, Values(dsReport.Tables("tblSMReportGroup"), "strGroup"))
        ' In "Command" mode the given SQL runs and its result comes back as a table named
        ' "Command". Here the sample panel must appear exactly once in the user query.
        Assert.Equal(1, CInt(DashboardData.DashboardDatabaseOpen("Command", "SELECT Count(*) AS n FROM qrySMDashboardUser WHERE strPanelName = 'SAMPLE Top Customers'").Tables("Command").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub OpenChangeSave_ReopenedShowsTheChangeAndTheDeletedRowIsGone()
        NewDashboard(False)
        Dim ds As DataSet = DashboardData.DashboardDatabaseOpen("ALL")
        ds.Tables("tblSMDashboardPanelTab").Rows(0)("intColumnCount") = 3
        ' Delete only marks the row, so Values stops listing it at once, but the file keeps it
        ' until the save below.
        ds.Tables("tblSMDashboardConnection").Select("strConnectionName = 'MySQL'").Single().Delete()
        Dim rTab As DataRow = ds.Tables("tblSMDashboardPanelTab").NewRow()
        ' The new tab belongs to user "demo", the same user the later reopen reads for.
        rTab("strTabName") = "Sales" : rTab("intSort") = 2 : rTab("intColumnCount") = 2 : rTab("strUserName") = "demo" : rTab("intID") = 2
        ds.Tables("tblSMDashboardPanelTab").Rows.Add(rTab)
        DashboardData.DashboardDatabaseSave(ds)

        ' Reopening reads from the file again, so these assertions see only what the save wrote:
        ' the edit, the insert and the delete.
        ds = DashboardData.DashboardDatabaseOpen("ALL")
        Assert.Equal({"Sample"}, Values(ds.Tables("tblSMDashboardConnection"), "strConnectionName"))
        Assert.Equal({"Home", "Sales"}, Values(ds.Tables("tblSMDashboardPanelTab"), "strTabName"))
        Assert.Equal(3, CInt(ds.Tables("tblSMDashboardPanelTab").Select("strTabName = 'Home'").Single()("intColumnCount")))
        ' Once the shared user name changes, the same open returns no tabs at all, so tab rows are
        ' read only for the current user.
        DashboardData._gstrUserName = "someone else"
        Assert.Empty(DashboardData.DashboardDatabaseOpen("ALL").Tables("tblSMDashboardPanelTab").Rows)
    End Sub

    <Fact>
    Public Sub UpdateDashboardDatabase_FromAnOlderVersion_RunsTheLaterStepsAndStampsThisVersion()
        NewDashboard(False)
        Using conn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDashboard)
            conn.Open()
            ' These calls leave the file as an older database would be: a lower version, a removed
            ' panel column and empty timeouts. The update must then put each one right again.
            AccessData.DashboardDatabaseUpdateData(conn, "tblSMDashboardSetting", "dblVersionNumber", "3.10")
            AccessData.DashboardDatabaseUpdateData(conn, "tblSMDashboardSetting", "strDefaultUser", "demo")
            AccessData.DashboardDatabaseDeleteField(conn, "tblSMDashboardPanel", "intDefaultWidth")
            AccessData.DashboardDatabaseUpdateData(conn, "tblSMDashboardConnection", "intTimeout", "Null", True)
        End Using
        ' The connection above is already closed by its Using block when the update runs on the
        ' file.
        Assert.True(Update.UpdateDashboardDatabase())

        Dim ds As DataSet = DashboardData.DashboardDatabaseOpen("ALL")
        Assert.Equal(Version.VersionNumber, CDbl(ds.Tables("tblSMDashboardSetting").Rows(0)("dblVersionNumber")))
        Assert.Contains("intDefaultWidth", ds.Tables("tblSMDashboardPanel").Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
        Assert.All(ds.Tables("tblSMDashboardConnection").Rows.Cast(Of DataRow), Sub(r) Assert.Equal(30, CInt(r("intTimeout"))))
        Assert.NotEmpty(ds.Tables("qrySMDashboardUser").Columns)
        ' Stamped with this version, a second run changes nothing.
        Assert.True(Update.UpdateDashboardDatabase())
    End Sub

    <Fact>
    Public Sub SamplePanelQuery_WithTheAccessDateCondition_ReturnsTheSampleRows()
        Dim strBin As String = AppDomain.CurrentDomain.BaseDirectory
        ' Copies the sample database from the main project's output folder that has the same name
        ' as this test's own output folder. If the base directory is
        ' ...\tests\iGuide.Tests\bin\Debug, going up four levels reaches the folder that holds
        ' tests, and the file comes from src\bin\Debug.
        File.Copy(Path.Combine(strBin, "..", "..", "..", "..", "src", "bin", New DirectoryInfo(strBin).Name, "SampleData.ddb"), Path.Combine(strBin, "SampleData.ddb"), True)
        NewDashboard(False)
        Dim ds As DataSet = DashboardData.DashboardDatabaseOpen("ALL")
        ' The panel's stored SQL holds an @DATE@ placeholder, which is replaced below by the
        ' Access date condition for the chosen range.
        Dim strSQL As String = CStr(ds.Tables("tblSMDashboardPanel").Select("strPanelName = 'SAMPLE Top Invoices'").Single()("strDatasource"))
        Dim dtAll As DataTable = DashboardData.GetDashboardData(ds, strSQL.Replace("@DATE@", DashboardLoad.GetDateConditionAccess("All Dates", "dtmDate", "Sample")), "Sample")
        Dim dtYear As DataTable = DashboardData.GetDashboardData(ds, strSQL.Replace("@DATE@", DashboardLoad.GetDateConditionAccess("This Year", "dtmDate", "Sample")), "Sample", 2)
        Assert.Equal(7, dtAll.Rows.Count)
        Assert.Equal(2, dtYear.Rows.Count)
        Assert.All(dtYear.Rows.Cast(Of DataRow), Sub(r) Assert.Equal(Today.Year, CDate(r("dtmDate")).Year))
        ' The first row holds the largest total, so the panel's descending sort on dblTotal still
        ' holds after the date condition is put in.
        Assert.Equal(dtAll.Rows.Cast(Of DataRow).Max(Function(r) CDbl(r("dblTotal"))), CDbl(dtAll.Rows(0)("dblTotal")))

        ' A user's own Access file goes through the same stand-in.
        Using conn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDashboard)
            conn.Open()
            Dim cmd As OleDbCommand = conn.CreateCommand()
            cmd.CommandText = "INSERT INTO tblSMDashboardConnection (strConnectionName, strDataType, intTimeout, strDatabase, strUserName) VALUES ('Books', 'MS Access', 30, ?, 'demo')"
            ' OLE DB parameters bind by position to the ?, so the name given here is not matched
            ' against anything.
            cmd.Parameters.AddWithValue("strDatabase", strDir & "\SampleData.ddb")
            cmd.ExecuteNonQuery()
        End Using
        ' The reopen is needed so that the dataset contains the Books connection, which
        ' GetDashboardData then looks up by name.
        ds = DashboardData.DashboardDatabaseOpen("ALL")
        Assert.Equal(4, DashboardData.GetDashboardData(ds, "SELECT * FROM tblCustomer", "Books").Rows.Count)
    End Sub

    <Fact>
    Public Sub BackupData_CopiesDashboardIntoTheVersionFolderOnce()
        NewDashboard(False)
        Dim strBackup As String = strDir & "/Backup/" & Version.VersionNumber
        ' The backup folder is removed first so that the first BackupData call does not find a
        ' folder left by an earlier run.
        If Directory.Exists(strDir & "/Backup") Then Directory.Delete(strDir & "/Backup", True)
        Misc.BackupData()
        Assert.Equal(File.ReadAllBytes(strDashboard), File.ReadAllBytes(strBackup & "/Dashboard.ddb"))
        File.Delete(strBackup & "/Dashboard.ddb")
        ' The version folder still exists after the file is deleted, and a second call does not
        ' copy the file back into it.
        Misc.BackupData()
        Assert.False(File.Exists(strBackup & "/Dashboard.ddb"))
    End Sub
End Class
