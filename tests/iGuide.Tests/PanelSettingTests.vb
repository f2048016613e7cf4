Imports System.Windows.Forms

' The panel-settings jobs (J23-J28) through PanelSetting and its dialogs, on a new Dashboard.ddb.
Public Class PanelSettingTests
    Private Function Count(strSql As String) As Integer
        Return CInt(AccessData.GetDefaultValue(strSql))
    End Function

    ' A new panel as the user makes it: New, name, query, date condition, two column rows, Save.
    Private Function NewPanel(strName As String) As PanelSetting
        Dim frm As New PanelSetting
        frm.Show()
        frm.btnNew.PerformClick()
        frm.txtPanelName.Text = strName
        frm.cboDataSource.Text = "SELECT dtmDate, dblTotal FROM tblInvoice WHERE @DATE@"
        frm.cboDateCondition.Text = "This Year"
        frm.cboDateVariable.Text = "@DATE@"
        frm.cboDateFieldName.Text = "dtmDate"
        frm.grdColumn.Focus()
        For Each strColumn In {"dtmDate", "dblTotal"}
            frm.gvwColumn.AddNewRow()
            frm.gvwColumn.SetFocusedRowCellValue("strColumn", strColumn)
            frm.gvwColumn.UpdateCurrentRow()
        Next
        frm.btnSave.PerformClick()
        Return frm
    End Function

    <Fact>
    Public Sub NewPanel_IsSavedWithItsColumns_ASecondWithTheSameNameIsRefused()
        NewDashboard(True)
        NewPanel("My Invoices").Close()
        Assert.Equal(1, Count("SELECT Count(*) FROM tblSMDashboardPanel WHERE strPanelName = 'My Invoices' AND strDateCondition = 'This Year' AND strPanelType = 'User'"))
        Assert.Equal(2, Count("SELECT Count(*) FROM tblSMDashboardPanelColumn WHERE strPanelName = 'My Invoices' AND strType = 'Grid'"))
        Answering(DialogResult.OK, Sub() NewPanel("MY INVOICES").Close())
        Assert.Equal(1, Count("SELECT Count(*) FROM tblSMDashboardPanel WHERE strPanelName = 'My Invoices'"))
    End Sub

    <Fact>
    Public Sub Save_WithoutAName_StoresNothing()
        NewDashboard(False)
        Dim intPanels As Integer = Count("SELECT Count(*) FROM tblSMDashboardPanel")
        Answering(DialogResult.OK, Sub() NewPanel("").Close())
        Assert.Equal(intPanels, Count("SELECT Count(*) FROM tblSMDashboardPanel"))
        Assert.Equal(0, Count("SELECT Count(*) FROM tblSMDashboardPanelColumn WHERE strPanelName = ''"))
    End Sub

    <Fact>
    Public Sub Rename_MovesThePanelItsColumnsAndItsPlacement()
        NewDashboard(True)
        Dim frm = NewPanel("My Invoices")
        Using conn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDashboard)
            conn.Open()
            Dim cmd As OleDbCommand = conn.CreateCommand()
            cmd.CommandText = ("INSERT INTO tblSMDashboardPanelUser (strUserName, strTabName, strPanelName, intColumn, intSort, intID) VALUES ('demo', 'Home', 'My Invoices', 1, 3, 99)")
            cmd.ExecuteNonQuery()
        End Using
        frm.btnRename.PerformClick()
        iGuide.My.MyProject.Forms.PanelRename.txtNewPanelName.Text = "Invoices 2026"
        Answering(DialogResult.OK, Sub() iGuide.My.MyProject.Forms.PanelRename.btnOK.PerformClick())
        Assert.Equal(0, Count("SELECT Count(*) FROM tblSMDashboardPanel WHERE strPanelName = 'My Invoices'"))
        Assert.Equal(2, Count("SELECT Count(*) FROM tblSMDashboardPanelColumn WHERE strPanelName = 'Invoices 2026'"))
        Assert.Equal(1, Count("SELECT Count(*) FROM tblSMDashboardPanelUser WHERE strPanelName = 'Invoices 2026'"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub Duplicate_CopiesThePanelWithItsColumns()
        NewDashboard(True)
        Dim frm = NewPanel("My Invoices")
        frm.btnDuplicate.PerformClick()
        iGuide.My.MyProject.Forms.PanelDuplicate.txtNewPanelName.Text = "My Invoices Copy"
        Answering(DialogResult.OK, Sub() iGuide.My.MyProject.Forms.PanelDuplicate.btnOK.PerformClick())
        Assert.Equal(1, Count("SELECT Count(*) FROM tblSMDashboardPanel WHERE strPanelName = 'My Invoices'"))
        Assert.Equal(2, Count("SELECT Count(*) FROM tblSMDashboardPanelColumn WHERE strPanelName = 'My Invoices Copy'"))
        For Each f In Application.OpenForms.OfType(Of PanelSetting).ToList()
            f.Close()
        Next
    End Sub

    <Fact>
    Public Sub ExportedPanel_ReadsBackFromItsFile()
        NewDashboard(True)
        NewPanel("My Invoices").Close()
        Dim strFile As String = Functions.ExportPanel("My Invoices", False)
        Dim ds As New DataSet
        ds.ReadXml(strFile)
        Assert.Equal("My Invoices", ds.Tables("tblSMDashboardPanel").Rows(0)("strPanelName"))
        Assert.Equal(2, ds.Tables("tblSMDashboardPanelColumn").Rows.Count)
        File.Delete(strFile)
    End Sub
End Class
