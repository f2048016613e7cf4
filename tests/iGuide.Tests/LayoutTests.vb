Imports System.Reflection
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.Grid

' The dashboard's layout jobs through their own windows: Tab Setup (PanelTab), Panel Layout (PanelLayout), Options (Setting).
Public Class LayoutTests
    ' The main window, opened as after a login of demo (its Load builds the tab strip and loads the startup tab).
    Private Shared Function OpenDashboard() As DevExpress.XtraTab.XtraTabControl
        ' Copies SampleData.ddb over any earlier copy, so each test starts from the same file. The
        ' source is four folders up, then src\bin\ and a folder named like the test's own output
        ' folder (for example Debug).
        File.Copy(Path.Combine(strDir, "..", "..", "..", "..", "src", "bin", New DirectoryInfo(strDir).Name, "SampleData.ddb"), Path.Combine(strDir, "SampleData.ddb"), True)
        Misc.SaveUserName()
        ' With the login turned off, the main window opens straight onto the dashboard.
        ' CloseDashboard sets the flag back to True, so every OpenDashboard needs a matching
        ' CloseDashboard, or later tests open without a login.
        DashboardLoad._gblnShowLogin = False
        Dim frm = MainWindow()
        ' Pump runs the messages queued by Load, so the tab strip is built before it is read.
        frm.Show() : Pump()
        Return CType(frm.Controls("tabDashboard"), DevExpress.XtraTab.XtraTabControl)
    End Function

    Private Shared Sub CloseDashboard()
        ' Closes the default Dashboard instance, which MainWindow is expected to have shown.
        iGuide.My.MyProject.Forms.Dashboard.Close()
        DashboardLoad._gblnShowLogin = True
    End Sub

    Private Shared Function Pages(tab As DevExpress.XtraTab.XtraTabControl) As String()
        ' Returns the tab captions in strip order, left to right.
        Return tab.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage).Select(Function(p) p.Text).ToArray()
    End Function

    Private Shared Function Query(sql As String) As String()
        ' Flattens each row into its fields joined by "|". For example, a row ("Sales", 1) becomes
        ' "Sales|1", the form the asserts below compare against.
        Return DashboardData.DashboardDatabaseOpen("Command", sql).Tables("Command").Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
    End Function

    Private Shared Sub Pump()
        ' Runs a fixed five rounds of DoEvents, so messages posted while earlier ones are handled
        ' also get processed.
        For i = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    ' A mouse click on the editor button at the left (or right) edge of a row's first visible cell, as the user clicks it.
    Private Shared Sub ClickCellButton(gv As GridView, rowHandle As Integer, blnLeft As Boolean)
        Pump()
        ' Takes the first DataGridView among the grid control's child controls. First throws if
        ' there is none.
        Dim g = gv.GridControl.Controls.OfType(Of DataGridView)().First()
        ' Picks the visible column with the lowest index, not the lowest display position.
        Dim ci = g.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index
        Dim r = g.GetCellDisplayRectangle(ci, rowHandle, False)
        ' Sets x 5 pixels in from the chosen edge. For example, in a 120-pixel cell the click
        ' lands at x 5 for the left button or x 115 for the right one.
        Dim x = If(blnLeft, 5, r.Width - 5)
        ' The cell arguments carry cell-relative coordinates. The mouse arguments carry the same
        ' point relative to the grid: the cell's offset plus x, at half the cell's height.
        Dim e As New DataGridViewCellMouseEventArgs(ci, rowHandle, x, r.Height \ 2, New MouseEventArgs(MouseButtons.Left, 1, r.X + x, r.Y + r.Height \ 2, 0))
        ' OnCellMouseClick is protected, so it is invoked through reflection. This raises
        ' CellMouseClick as a real click would, without moving the mouse.
        GetType(DataGridView).GetMethod("OnCellMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {e})
        Pump()
    End Sub

    <Fact>
    Public Sub TabSetup_AddRenameReorderDeleteAndDefault_AreSavedAndTheTabStripFollows()
        NewDashboard(True)
        Dim tab = OpenDashboard()
        Dim f As New PanelTab
        f.Show() : Pump()
        Dim gv = f.gvwColumn1
        For Each strName In {"Sales", "Temp"}
            ' The new database already holds one tab, Home, at row 0, so these two rows become
            ' rows 1 and 2.
            gv.AddNewRow()
            gv.SetFocusedRowCellValue("strTabName", strName)
        Next
        ' Commits the last new row. Without this, "Temp" would still be in edit and the moves and
        ' deletes below would see different rows.
        gv.UpdateCurrentRow()
        gv.SetRowCellValue(0, "strTabName", "Main")
        gv.FocusedRowHandle = 1
        ' Moves Sales above the renamed Home, giving Sales, Main, Temp.
        f.btnUp.PerformClick()
        ' The left button of row 2 deletes Temp. Its confirmation is answered Yes, leaving the two
        ' rows checked next.
        Answering(DialogResult.Yes, Sub() ClickCellButton(gv, 2, True))
        Assert.Equal({"Sales", "Main"}, Enumerable.Range(0, gv.DataRowCount).Select(Function(i) CStr(gv.GetRowCellValue(i, "strTabName"))).ToArray())
        f.cboDefaultTab.Text = "Sales"
        f.btnOk.PerformClick() : Pump()

        ' intSort follows the grid order and starts at 1.
        Assert.Equal({"Sales|1", "Main|2"}, Query("SELECT strTabName, intSort FROM tblSMDashboardPanelTab ORDER BY intSort"))
        Assert.Equal({"Sales"}, Query("SELECT strDefaultTabName FROM tblSMDashboardSetting"))
        ' The Home tab's four panels moved with its new name.
        Assert.Equal({"Main|4"}, Query("SELECT strTabName, Count(*) FROM tblSMDashboardPanelUser GROUP BY strTabName"))
        Assert.Equal({"Sales", "Main"}, Pages(tab))
        CloseDashboard()
    End Sub

    <Fact>
    Public Sub PanelLayout_PlaceReorderRemoveAndWidths_AreSavedAndTheTabReloadsSo()
        NewDashboard(True)
        Dim tab = OpenDashboard()
        Dim f As New PanelLayout
        f.Show() : Pump()
        ' The title names the tab that the window's layout belongs to.
        Assert.Equal("Panel Layout - (Home tab)", f.Text)
        Dim gv = f.gvwColumn1
        Assert.Equal({"SAMPLE Sales Revenue", "SAMPLE Revenue Expenses"}, Enumerable.Range(0, gv.DataRowCount).Select(Function(i) CStr(gv.GetRowCellValue(i, "strPanelName"))).ToArray())

        ' The combo button opens the panel's settings.
        ClickCellButton(gv, 0, False)
        ' Single also proves the button opened exactly one settings window.
        Dim frmSetting = Application.OpenForms.OfType(Of PanelSetting)().Single()
        Assert.Equal("SAMPLE Sales Revenue", frmSetting.txtPanelName.Text)
        ' Closing the settings window raises a prompt, answered No.
        Answering(DialogResult.No, AddressOf frmSetting.Close)

        ' A new row offers only the panels placed nowhere.
        gv.AddNewRow()
        Dim repCombo = CType(gv.Columns("strPanelName").ColumnEdit, DevExpress.XtraEditors.Repository.RepositoryItemComboBox)
        ' The offered panels are sorted first because their order in the combo is not what is
        ' checked.
        Assert.Equal({"SAMPLE Customer List", "SAMPLE Top Invoices"}, repCombo.Items.Cast(Of Object).Select(Function(o) CStr(o)).OrderBy(Function(s) s).ToArray())
        gv.SetFocusedRowCellValue("strPanelName", "SAMPLE Top Invoices")
        gv.UpdateCurrentRow()
        ' Commits the new row at index 2, then moves it above Revenue Expenses.
        f.btnUp1.PerformClick()
        ' The left button on row 2 now removes Revenue Expenses. Its message is answered OK.
        Answering(DialogResult.OK, Sub() ClickCellButton(gv, 2, True))
        f.cboDisplayColumns1.Text = "1"
        ' With one display column chosen, the second column's page is hidden. Its rows are still
        ' saved, as the next assert shows.
        Assert.False(f.tabColumn2.PageVisible)
        f.cboColumnWidth1.Text = "500"
        f.btnOk.PerformClick() : Pump()

        ' Each column's intSort is renumbered from 1 in grid order.
        Assert.Equal({"1|SAMPLE Sales Revenue|1", "1|SAMPLE Top Invoices|2", "2|SAMPLE Sales Totals|1", "2|SAMPLE Top Customers|2"},
                     Query("SELECT intColumn, strPanelName, intSort FROM tblSMDashboardPanelUser WHERE strTabName = 'Home' ORDER BY intColumn, intSort"))
        Assert.Equal({"1|500"}, Query("SELECT intColumnCount, intColumn1Width FROM tblSMDashboardPanelTab"))
        ' The tab is reloaded with the panels where they were put.
        Dim scr = tab.TabPages(0).Controls(0)
        ' Panels are named "pnl" plus the panel name. Ordering them by Top checks that the
        ' reloaded tab stacks them in their saved order.
        Assert.Equal({"pnlSAMPLE Sales Revenue", "pnlSAMPLE Top Invoices"}, scr.Controls.Cast(Of Control).Where(Function(c) c.Name.StartsWith("pnl")).OrderBy(Function(c) c.Top).Select(Function(c) c.Name).ToArray())
        CloseDashboard()
    End Sub

    <Fact>
    Public Sub Options_SavedSettingsTakeEffect_TimerGridFlagsAndTheNextLoginsUserName()
        NewDashboard(False)
        Using frmLogin As New Login
            frmLogin.Show() : Pump()
            frmLogin.txtUserName.Text = "demo"
            frmLogin.txtPassword.Text = "demo"
            ' Logs in as demo through the real form. Any message the OK click raises is answered
            ' OK.
            Answering(DialogResult.OK, AddressOf frmLogin.btnOk.PerformClick)
        End Using
        Dim f As New Setting
        f.Show() : Pump()
        f.chkAutoRefresh.Checked = True
        f.cboAutoRefreshMinute.Text = "5"
        f.chkRefreshTab.Checked = True
        f.chkColumnSorting.Checked = False
        f.chkRememberUserName.Checked = True
        f.lstTheme.SelectedItem = "Caramel"
        f.btnOk.PerformClick() : Pump()

        ' Boolean fields come back as True/False through String.Join, so the row reads in field
        ' order.
        Assert.Equal({"Caramel|True|5|True|False|True"}, Query("SELECT strSkin, ysnAutoRefresh, intAutoRefreshMinute, ysnRefreshTab, ysnColumnSorting, ysnRememberUserName FROM tblSMDashboardSetting"))
        Assert.True(DashboardLoad._timeRefresh.Enabled)
        ' A 5-minute refresh gives 5 × 60 × 1000 = 300000 milliseconds.
        Assert.Equal(300000, DashboardLoad._timeRefresh.Interval)
        Assert.False(DashboardLoad._gblnColumnSorting)
        Assert.True(DashboardLoad._gblnRefreshTab)
        Using frmLogin As New Login
            frmLogin.Show() : Pump()
            ' A new Login form fills in the remembered user name.
            Assert.Equal("demo", frmLogin.txtUserName.Text)
        End Using

        ' Auto refresh off stops the timer; a user name not remembered is not offered at login.
        f = New Setting
        f.Show() : Pump()
        f.chkAutoRefresh.Checked = False
        f.chkRememberUserName.Checked = False
        f.btnOk.PerformClick() : Pump()
        Assert.False(DashboardLoad._timeRefresh.Enabled)
        Using frmLogin As New Login
            frmLogin.Show() : Pump()
            Assert.Equal("", frmLogin.txtUserName.Text)
        End Using
    End Sub
End Class
