Imports System.Windows.Forms

' The reports side: report groups, a report's default filters, a new report's template, a report exported to a
' .drp file and imported again (ReportGroup, ReportSetting, ReportManager, Reports.vb, ReportImport).
Public Class ReportTests
    ''' <summary>
    ''' ExportReport writes the sample report here, in the test output folder, and ImportAs reads it
    ''' back.
    ''' </summary>
    Private Shared ReadOnly strFile As String = strDir & "/SAMPLE Customer Invoices.drp"

    ''' <summary>
    ''' Names are sorted so that the assertions do not depend on the order of rows in the table.
    ''' </summary>
    Private Shared Function ReportNames() As String()
        Return DashboardData.ReportDatabaseOpen("ALL").Tables("tblSMReport").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("strReportName"))).OrderBy(Function(s) s).ToArray()
    End Function

    ' The sample report exported by the program, then the Import window filled in and its OK pressed.
    Private Shared Sub ImportAs(strName As String, strConnection As String, strGroup As String)
        ' Using disposes the Import window after OK. Answering dismisses whatever message the
        ' import shows, so the tests can check the tables afterwards.
        Using frm As New ReportImport
            frm.strReportFile = strFile
            frm.Show()
            frm.txtReportName.Text = strName
            frm.cboConnectionName.EditValue = strConnection
            frm.cboGroup.EditValue = strGroup
            Answering(DialogResult.OK, AddressOf frm.btnOK.PerformClick)
        End Using
    End Sub

    ''' <summary>
    ''' The file is deleted first, so File.Exists below proves that this export wrote it.
    ''' </summary>
    Private Shared Sub NewDashboardWithExport()
        NewDashboard(True)
        File.Delete(strFile)
        ' ExportReport returns the path with a backslash before the name, while strFile uses a
        ' forward slash. Both name the same file on Windows.
        Answering(DialogResult.OK, Sub() Assert.Equal(strDir & "\SAMPLE Customer Invoices.drp", Reports.ExportReport("SAMPLE Customer Invoices", False)))
        Assert.True(File.Exists(strFile))
    End Sub

    Private Shared Function StoredReport(strName As String) As DataRow
        ' Single fails when no stored report, or more than one, has that name.
        Return DashboardData.ReportDatabaseOpen("tblSMReport").Tables("tblSMReport").Select("strReportName = '" & strName & "'").Single()
    End Function

    ''' <summary>
    ''' Each row's columns are joined with "|", and Convert.ToString turns DBNull into "". A row
    ''' with no criterion therefore reads like "dtmDate|Date|All Dates||2".
    ''' </summary>
    Private Shared Function Rows(sql As String) As String()
        Using conn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDashboard)
            conn.Open()
            Dim cmd As OleDbCommand = conn.CreateCommand()
            cmd.CommandText = sql
            Dim l As New List(Of String)
            Using r = cmd.ExecuteReader()
                While r.Read()
                    l.Add(String.Join("|", Enumerable.Range(0, r.FieldCount).Select(Function(i) Convert.ToString(r(i)))))
                End While
            End Using
            Return l.ToArray()
        End Using
    End Function

    ' The sample connection's data as the build makes it beside iGuide.exe.
    Private Shared Sub NewDashboardWithSampleData()
        NewDashboard(True)
        ' The path climbs four levels from the test output folder to src/bin, into the folder with
        ' the same configuration name.
        File.Copy(Path.Combine(strDir, "..", "..", "..", "..", "src", "bin", New DirectoryInfo(strDir).Name, "SampleData.ddb"), Path.Combine(strDir, "SampleData.ddb"), True)
    End Sub

    ''' <summary>
    ''' A new row "Sales" is added, the existing group is renamed to "Main", Sales is moved up and
    ''' made the default. Nothing reaches the database until OK.
    ''' </summary>
    <Fact>
    Public Sub ReportGroups_AddRenameMoveAndDefault_SavedOnOK_ReportsFollowTheRename()
        NewDashboard(True)
        Dim mgr As New ReportManager
        mgr.Show()
        mgr.btnReportGroup.PerformClick()
        Dim grp As ReportGroup = Application.OpenForms.OfType(Of ReportGroup)().Single()
        grp.gvwGroup.AddNewRow()
        grp.gvwGroup.SetFocusedRowCellValue("strGroup", "Sales")
        grp.gvwGroup.UpdateCurrentRow()
        grp.gvwGroup.SetRowCellValue(0, "strGroup", "Main")
        ' Row 1 is the new Sales row, and moving it up puts it first in intSort order.
        grp.gvwGroup.FocusedRowHandle = 1
        grp.btnUp.PerformClick()
        grp.cboDefaultGroup.Text = "Sales"
        grp.btnOk.PerformClick()
        ' Both groups are stored for demo, and Sales sorts before Main.
        Assert.Equal({"Sales|demo", "Main|demo"}, Rows("SELECT strGroup, strUserName FROM tblSMReportGroup ORDER BY intSort"))
        ' The sample report's group follows the rename from its old name to Main.
        Assert.Equal({"Main"}, Rows("SELECT strGroup FROM tblSMReport"))
        Assert.Equal({"Sales"}, Rows("SELECT strDefaultGroupName FROM tblSMDashboardSetting"))
        mgr.Close()
    End Sub

    ''' <summary>
    ''' The column list comes from running the report's query on the sample data, which is why
    ''' SampleData.ddb is copied. The conditions offered depend on strDataType: Number offers &gt;=
    ''' but not Like.
    ''' </summary>
    <Fact>
    Public Sub Filters_ColumnsFromTheQuery_ConditionsByType_MovedUp_Saved()
        NewDashboardWithSampleData()
        Reports._gstrReport = "SAMPLE Customer Invoices"
        Using rs As New ReportSetting
            rs.Show()
            rs.grdFilter.Focus()
            Assert.Contains("dblTotal", rs.repColumnComboBox.Items.Cast(Of Object).Select(Function(o) CStr(o)))
            rs.gvwFilter.AddNewRow()
            rs.gvwFilter.SetFocusedRowCellValue("strColumn", "dblTotal")
            rs.gvwFilter.SetFocusedRowCellValue("strDataType", "Number")
            Dim conditions = rs.repConditionComboBox.Items.Cast(Of Object).Select(Function(o) CStr(o)).ToArray()
            Assert.Contains(">=", conditions)
            Assert.DoesNotContain("Like", conditions)
            rs.gvwFilter.SetFocusedRowCellValue("strCriteria", "1000")
            rs.gvwFilter.UpdateCurrentRow()
            rs.btnMoveUpColumn.PerformClick()
            rs.btnSave.PerformClick()
        End Using
        ' The new row is stored with condition "=" although none was set. Moving it up gave it
        ' intSort 1 and pushed the default dtmDate row to 2.
        Assert.Equal({"dblTotal|Number|=|1000|1", "dtmDate|Date|All Dates||2"}, Rows("SELECT strColumn, strDataType, strCondition, strCriteria, intSort FROM tblSMReportFilter ORDER BY intSort"))
    End Sub

    ' A criterion typed and left with Tab (focus cues shown), then the new-row strip: no error in the message loop; Save
    ' stores both rows, the second typed and not left.
    <Fact>
    Public Sub Filters_ACriterionLeftWithTab_ThenTheNewRowStrip_SaveStoresTheNewRow()
        NewDashboardWithSampleData()
        Reports._gstrReport = "SAMPLE Customer Invoices"
        Using rs As New ReportSetting
            rs.Show()
            ' The filter grid holds a DataGridView, which is driven directly here to reproduce
            ' keyboard editing.
            Dim g = rs.grdFilter.Controls.OfType(Of DataGridView)().Single()
            Assert.Empty(Caught(Sub()
                                    g.Focus()
                                    ' The criteria cell is found by its bound property name, not
                                    ' by column index. Row 0 is the default dtmDate row.
                                    g.CurrentCell = g.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) c.OwningColumn.DataPropertyName = "strCriteria")
                                    g.BeginEdit(True)
                                    g.EditingControl.Text = "1/1/2020"
                                    ' ProcessTabKey is not public, so reflection calls it with
                                    ' Keys.Tab to leave the cell the way the Tab key does.
                                    g.GetType().GetMethod("ProcessTabKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {GetType(Keys)}, Nothing).Invoke(g, {Keys.Tab})
                                    rs.gvwFilter.AddNewRowAndEdit()
                                    ' DoEvents runs the queued messages inside Caught, so an error
                                    ' raised from them is collected rather than missed.
                                    Application.DoEvents()
                                End Sub))
            ' Typed into the cell's editor, and saved without leaving the cell.
            g.CurrentCell = g.CurrentRow.Cells.Cast(Of DataGridViewCell).First(Function(c) c.OwningColumn.DataPropertyName = "strCriteria")
            g.BeginEdit(True)
            g.EditingControl.Text = "abc"
            rs.btnSave.PerformClick()
        End Using
        ' Row 1 kept the criterion typed before Tab. Row 2 kept "abc" although its cell was never
        ' left.
        Assert.Equal({"1/1/2020|1", "abc|2"}, Rows("SELECT strCriteria, intSort FROM tblSMReportFilter ORDER BY intSort"))
    End Sub

    ''' <summary>
    ''' For each template, New then OK opens the designer on the class named "XtraReport_" plus the
    ''' template's first word: "Table Report" gives XtraReport_Table.
    ''' </summary>
    <Fact>
    Public Sub NewReport_OK_OpensTheDesignerOnTheChosenTemplate_ManagerDesignerOpensTheSampleOnStandard()
        NewDashboardWithSampleData()
        Dim mgr As New ReportManager
        mgr.Show()
        For Each t In {"Empty Report", "Standard Report", "Table Report"}
            mgr.btnNew.PerformClick()
            Dim rs As ReportSetting = Application.OpenForms.OfType(Of ReportSetting)().Single()
            rs.txtReportName.Text = t
            rs.cboDataSource.Text = "SELECT * FROM tblInvoice"
            rs.cboReportTemplate.EditValue = t
            rs.btnOk.PerformClick()
            Dim des As ReportDesigner = Application.OpenForms.OfType(Of ReportDesigner)().Single()
            Assert.Equal("XtraReport_" & t.Split(" "c)(0), des.XrDesignMdiController.ActiveDesignPanel.Report.GetType().Name)
            des.Close()
        Next
        ' Four reports in General: the three new ones plus the sample.
        Assert.Equal(4, Rows("SELECT strReportName FROM tblSMReport WHERE strGroup = 'General'").Length)
        ' A name in use in another case: the message, and the window stays for another name with no designer.
        Dim layout As Byte() = StoredReport("Table Report")("oleReport")
        mgr.btnNew.PerformClick()
        Dim rsDuplicate As ReportSetting = Application.OpenForms.OfType(Of ReportSetting)().Single()
        ' "TABLE REPORT" differs from an existing name only in case, and is still refused.
        rsDuplicate.txtReportName.Text = "TABLE REPORT"
        rsDuplicate.cboDataSource.Text = "SELECT * FROM tblInvoice"
        rsDuplicate.cboReportTemplate.EditValue = "Empty Report"
        Assert.Contains("Duplicate Report Name", Answering(DialogResult.OK, AddressOf rsDuplicate.btnOk.PerformClick))
        Assert.Empty(Application.OpenForms.OfType(Of ReportDesigner)())
        Assert.True(rsDuplicate.Visible)
        ' A second save is still a new report's, so it is refused again and no report is overwritten.
        Assert.Contains("Duplicate Report Name", Answering(DialogResult.OK, AddressOf rsDuplicate.btnSave.PerformClick))
        ' Close asks a question that is answered No. Table Report's stored layout is then compared
        ' byte for byte.
        Answering(DialogResult.No, AddressOf rsDuplicate.Close)
        Assert.Equal(layout, StoredReport("Table Report")("oleReport"))
        ' The sample report has no layout yet: the manager's Designer opens it on the Standard template.
        mgr.gvwReport.FocusedRowHandle = 0
        mgr.btnReportDesigner.PerformClick()
        Dim d As ReportDesigner = Application.OpenForms.OfType(Of ReportDesigner)().Single()
        Assert.IsType(Of XtraReport_Standard)(d.XrDesignMdiController.ActiveDesignPanel.Report)
        d.Close()
        ' So does the Designer of a report's settings window, for a report saved with no layout (as
        ' OK leaves one whose query did not run).
        Execute("UPDATE tblSMReport SET oleReport = NULL WHERE strReportName = 'SAMPLE Customer Invoices'")
        Reports._gstrReport = "SAMPLE Customer Invoices"
        Dim rsSample As New ReportSetting
        rsSample.Show()
        rsSample.btnReportDesigner.PerformClick()
        d = Application.OpenForms.OfType(Of ReportDesigner)().Single()
        Assert.IsType(Of XtraReport_Standard)(d.XrDesignMdiController.ActiveDesignPanel.Report)
        d.Close()
    End Sub

    ''' <summary>
    ''' Undo after a save restores the saved values, not those from before the save.
    ''' </summary>
    <Fact>
    Public Sub Settings_UndoAfterASave_ShowsTheSavedValues()
        NewDashboard(True)
        Reports._gstrReport = "SAMPLE Customer Invoices"
        Using rs As New ReportSetting
            rs.Show()
            rs.txtDescription.Text = "Saved description"
            rs.btnSave.PerformClick()
            rs.btnUndo.PerformClick()
            Assert.Equal("Saved description", rs.txtDescription.Text)
        End Using
    End Sub

    ''' <summary>
    ''' The exported file brings the query text and the filter rows. The name, connection and group
    ''' come from the Import window. intSort 2 places the import after the sample report in General.
    ''' </summary>
    <Fact>
    Public Sub ExportThenImport_AddsTheReportAndItsFiltersUnderTheNewNameGroupAndConnection()
        NewDashboardWithExport()
        ImportAs("Imported Invoices", "MySQL", "General")
        Dim ds As DataSet = DashboardData.ReportDatabaseOpen("ALL")
        Dim r As DataRow = ds.Tables("tblSMReport").Select("strReportName = 'Imported Invoices'").Single()
        Assert.Equal("MySQL", r("strConnectionName"))
        Assert.Equal("General", r("strGroup"))
        Assert.Equal("SELECT * FROM tblInvoice", r("strDataSource"))
        Assert.Equal(2, CInt(r("intSort")))
        Dim f As DataRow = ds.Tables("tblSMReportFilter").Select("strReportName = 'Imported Invoices'").Single()
        ' The filter row is stored under the new report name.
        Assert.Equal({"dtmDate", "Date", "All Dates"}, {f("strColumn"), f("strDataType"), f("strCondition")})
    End Sub

    <Fact>
    Public Sub Import_UnderAnExistingNameInAnyCase_AddsNothing()
        NewDashboardWithExport()
        ' ImportReport compares names ignoring case and returns "Duplicate" without adding a row.
        ' The Import window's route adds nothing either.
        Assert.Equal("Duplicate", Reports.ImportReport("sample customer INVOICES", "General", "Sample", strFile))
        ImportAs("Sample Customer Invoices", "Sample", "General")
        Assert.Equal({"SAMPLE Customer Invoices"}, ReportNames())
    End Sub

    <Fact>
    Public Sub Import_WithoutAGroup_AddsNothing()
        NewDashboardWithExport()
        ' An empty group leaves the report table as it was.
        ImportAs("Imported Invoices", "Sample", "")
        Assert.Equal({"SAMPLE Customer Invoices"}, ReportNames())
    End Sub
End Class
