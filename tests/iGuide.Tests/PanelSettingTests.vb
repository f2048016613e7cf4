Imports System.Windows.Forms

' The panel-settings jobs (J23-J28) through PanelSetting and its dialogs, on a new Dashboard.ddb.
Public Class PanelSettingTests
    Private Function Count(strSql As String) As Integer
        ' Returns the value GetDefaultValue gives for the query, converted with CInt, so it suits
        ' Count(*) queries.
        Return CInt(AccessData.GetDefaultValue(strSql))
    End Function

    ' A new panel as the user makes it: New, name, query, date condition, two column rows, Save.
    Private Function NewPanel(strName As String) As PanelSetting
        ' The form is left open and returned, so callers can retry or use its buttons. Each caller
        ' closes it.
        Dim frm As New PanelSetting
        frm.Show()
        frm.btnNew.PerformClick()
        frm.txtPanelName.Text = strName
        ' The query holds the @DATE@ token, which the date variable box names, with dtmDate as the
        ' field the condition is applied to.
        frm.cboDataSource.Text = "SELECT dtmDate, dblTotal FROM tblInvoice WHERE @DATE@"
        frm.cboDateCondition.Text = "This Year"
        frm.cboDateVariable.Text = "@DATE@"
        frm.cboDateFieldName.Text = "dtmDate"
        ' The grid is focused before rows are added. A later test notes each grid is rebound on
        ' Enter, so rows added first could be lost to that rebinding.
        frm.grdColumn.Focus()
        For Each strColumn In {"dtmDate", "dblTotal"}
            frm.gvwColumn.AddNewRow()
            frm.gvwColumn.SetFocusedRowCellValue("strColumn", strColumn)
            ' Commits each row, so both column rows exist when Save runs.
            frm.gvwColumn.UpdateCurrentRow()
        Next
        frm.btnSave.PerformClick()
        Return frm
    End Function

    <Fact>
    Public Sub NewPanel_IsSavedWithItsColumns_ASecondWithTheSameNameIsRefused()
        NewDashboard(True)
        NewPanel("My Invoices").Close()
        ' A panel made here is stored as type User, and its columns as type Grid.
        Assert.Equal(1, Count("SELECT Count(*) FROM tblSMDashboardPanel WHERE strPanelName = 'My Invoices' AND strDateCondition = 'This Year' AND strPanelType = 'User'"))
        Assert.Equal(2, Count("SELECT Count(*) FROM tblSMDashboardPanelColumn WHERE strPanelName = 'My Invoices' AND strType = 'Grid'"))
        ' A name that differs only in case is refused with a message answered OK, so the count
        ' below stays at 1.
        Answering(DialogResult.OK, Sub() NewPanel("MY INVOICES").Close())
        Assert.Equal(1, Count("SELECT Count(*) FROM tblSMDashboardPanel WHERE strPanelName = 'My Invoices'"))
    End Sub

    <Fact>
    Public Sub Save_WithoutAName_StoresNothing_ThenWithANameStoresThePanel()
        NewDashboard(False)
        ' The starting count is read first, so the check does not depend on how many panels the
        ' new database holds.
        Dim intPanels As Integer = Count("SELECT Count(*) FROM tblSMDashboardPanel")
        Dim frm As PanelSetting = Nothing
        ' frm is set inside the lambda, so the same still-open form can be retried below.
        Assert.Contains("Panel Name Required", Answering(DialogResult.OK, Sub() frm = NewPanel("")))
        Assert.Equal(intPanels, Count("SELECT Count(*) FROM tblSMDashboardPanel"))
        Assert.Equal(0, Count("SELECT Count(*) FROM tblSMDashboardPanelColumn WHERE strPanelName = ''"))
        frm.txtPanelName.Text = "Second Try"
        frm.btnSave.PerformClick()
        ' Closing asks a question, answered No.
        Answering(DialogResult.No, AddressOf frm.Close)
        ' Only one date condition was entered, yet strDateCondition2 is stored with the same
        ' value.
        Assert.Equal(1, Count("SELECT Count(*) FROM tblSMDashboardPanel WHERE strPanelName = 'Second Try' AND strDateCondition = 'This Year' AND strDateCondition2 = 'This Year'"))
        Assert.Equal(2, Count("SELECT Count(*) FROM tblSMDashboardPanelColumn WHERE strPanelName = 'Second Try'"))
    End Sub

    <Fact>
    Public Sub Rename_MovesThePanelItsColumnsAndItsPlacement()
        NewDashboard(True)
        Dim frm = NewPanel("My Invoices")
        ' Places the panel on the Home tab straight through Jet OLE DB, so the rename must also
        ' carry the tblSMDashboardPanelUser row.
        Using conn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDashboard)
            conn.Open()
            Dim cmd As OleDbCommand = conn.CreateCommand()
            cmd.CommandText = ("INSERT INTO tblSMDashboardPanelUser (strUserName, strTabName, strPanelName, intColumn, intSort, intID) VALUES ('demo', 'Home', 'My Invoices', 1, 3, 99)")
            cmd.ExecuteNonQuery()
        End Using
        frm.btnRename.PerformClick()
        ' btnRename shows the default PanelRename instance, which is filled in here.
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
        ' The original panel is kept alongside the copy.
        Assert.Equal(1, Count("SELECT Count(*) FROM tblSMDashboardPanel WHERE strPanelName = 'My Invoices'"))
        Assert.Equal(2, Count("SELECT Count(*) FROM tblSMDashboardPanelColumn WHERE strPanelName = 'My Invoices Copy'"))
        ' Closes every open settings form, not just frm. ToList takes a snapshot first, because
        ' closing a form changes OpenForms during the loop.
        For Each f In Application.OpenForms.OfType(Of PanelSetting).ToList()
            f.Close()
        Next
    End Sub

    <Fact>
    Public Sub ExportedPanel_ReadsBackFromItsFile()
        NewDashboard(True)
        NewPanel("My Invoices").Close()
        ' ExportPanel returns the path of the file it wrote.
        Dim strFile As String = Functions.ExportPanel("My Invoices", False)
        Dim ds As New DataSet
        ' The file is read as XML into a DataSet with one table per database table it came from.
        ds.ReadXml(strFile)
        Assert.Equal("My Invoices", ds.Tables("tblSMDashboardPanel").Rows(0)("strPanelName"))
        Assert.Equal(2, ds.Tables("tblSMDashboardPanelColumn").Rows.Count)
        File.Delete(strFile)
    End Sub
    <Fact>
    Public Sub Import_ReadsAnExportedPanelBack_RefusesADuplicateNameAndAnUnreadableFile()
        NewDashboard(False)
        NewPanel("My Invoices").Close()
        Dim strFile As String = Functions.ExportPanel("My Invoices", False)
        Dim frm As New PanelSetting
        frm.Show()
        ' Opening supplies the file to the dialog the button opens and returns the dialogs shown.
        ' Importing a name that already exists gives "Duplicate Panel Name" and leaves the name
        ' box empty.
        Assert.Contains("Duplicate Panel Name", Opening(strFile, AddressOf frm.btnImport.PerformClick))
        Assert.Equal("", frm.txtPanelName.Text)
        frm.Close()
        ' A fresh database, so the imported name is free.
        NewDashboard(False)
        frm = New PanelSetting
        frm.Show()
        ' Only the file dialog appears this time, with no error.
        Assert.Equal({"Import Dashboard Panel"}, Opening(strFile, AddressOf frm.btnImport.PerformClick))
        ' The import only fills the form; Save is what stores it.
        frm.btnSave.PerformClick()
        frm.Close()
        Assert.Equal(2, Count("SELECT Count(*) FROM tblSMDashboardPanelColumn WHERE strPanelName = 'My Invoices' AND strType = 'Grid'"))
        ' Overwrites the exported file with text that is not a panel.
        File.WriteAllText(strFile, "not a panel")
        frm = New PanelSetting
        frm.Show()
        Assert.Equal(2, Opening(strFile, AddressOf frm.btnImport.PerformClick).Count) ' the file dialog, then the error
        Assert.Equal("", frm.txtPanelName.Text)
        frm.Close()
        File.Delete(strFile)
    End Sub

    <Fact>
    Public Sub Delete_AsksFirst_ThenRemovesThePanelAndItsColumns()
        NewDashboard(True)
        ' Sets which panel the settings form opens on.
        DashboardData._gstrPanel = "SAMPLE Customer List"
        Dim frm As New PanelSetting
        frm.Show()
        ' Answering No keeps the panel, so all four of its column rows remain.
        Assert.Contains("Delete Panel", Answering(DialogResult.No, AddressOf frm.btnDelete.PerformClick))
        Assert.Equal(4, Count("SELECT Count(*) FROM tblSMDashboardPanelColumn WHERE strPanelName = 'SAMPLE Customer List'"))
        Answering(DialogResult.Yes, AddressOf frm.btnDelete.PerformClick)
        Assert.Equal(0, Count("SELECT Count(*) FROM tblSMDashboardPanel WHERE strPanelName = 'SAMPLE Customer List'"))
        Assert.Equal(0, Count("SELECT Count(*) FROM tblSMDashboardPanelColumn WHERE strPanelName = 'SAMPLE Customer List'"))
        ' After the confirmed delete, the form is no longer shown.
        Assert.False(frm.Visible)
    End Sub

    ' Panel List: a panel's Delete button (the second in its first cell), then Cancel or OK.
    Private Sub DeleteFromList(strPanel As String, blnOk As Boolean)
        Dim frm As New PanelList
        frm.Show()
        Application.DoEvents() ' the grid shows its columns
        Dim g = frm.grdPanelList.Controls.OfType(Of DataGridView).Single()
        ' Finds the data row by panel name. First throws if the panel is not listed.
        Dim intRow = Enumerable.Range(0, frm.gvwPanelList.DataRowCount).First(Function(i) CStr(frm.gvwPanelList.GetDataRow(i)("strPanelName")) = strPanel)
        ' Uses the column shown first (display index 0), which may differ from the first column by
        ' index.
        Dim dc = g.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible AndAlso c.DisplayIndex = 0)
        Assert.Contains("Delete Panel", Answering(DialogResult.Yes, Sub()
                                                                       ' x is 4 pixels in from the cell's right edge, where
                                                                       ' the second button sits. The view's
                                                                       ' OnCellMouseClick is called directly with these
                                                                       ' coordinates.
                                                                       frm.gvwPanelList.OnCellMouseClick(New DataGridViewCellMouseEventArgs(dc.Index, intRow, dc.Width - 4, 5, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
                                                                       Application.DoEvents()
                                                                   End Sub))
        ' OK keeps the deletes made in the list; Cancel drops them, as the test below checks.
        If blnOk Then frm.btnOk.PerformClick() Else frm.btnCancel.PerformClick()
    End Sub

    <Fact>
    Public Sub PanelList_DeleteIsKeptOnlyOnOk()
        NewDashboard(True)
        DeleteFromList("SAMPLE Customer List", False)
        Assert.Equal(1, Count("SELECT Count(*) FROM tblSMDashboardPanel WHERE strPanelName = 'SAMPLE Customer List'"))
        DeleteFromList("SAMPLE Customer List", True)
        Assert.Equal(0, Count("SELECT Count(*) FROM tblSMDashboardPanel WHERE strPanelName = 'SAMPLE Customer List'"))
        Assert.Equal(0, Count("SELECT Count(*) FROM tblSMDashboardPanelColumn WHERE strPanelName = 'SAMPLE Customer List'"))
    End Sub

    ' A Tab pressed (focus cues shown), a new row in the column grid, then in the format grid, as the new-row strip
    ' adds it: each grid is rebound on Enter; no error in the message loop, and Save stores the format row.
    <Fact>
    Public Sub AfterATab_NewRowsInTheColumnThenTheFormatGrid_SaveStoresTheFormat()
        NewDashboard(False)
        Dim frm As New PanelSetting
        frm.Show()
        frm.btnNew.PerformClick()
        frm.txtPanelName.Text = "Tabbed"
        frm.txtPanelName.Focus()
        Assert.Empty(Caught(Sub()
                                ' ProcessTabKey(True) is a forward Tab press, which turns on the
                                ' focus cues. It is protected on Form, so it is invoked through
                                ' reflection.
                                GetType(Form).GetMethod("ProcessTabKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {True})
                                frm.gvwColumn.AddNewRowAndEdit()
                                Application.DoEvents()
                                ' Switches to the Format page, so its grid can take the new row.
                                frm.tabPanelOptions.SelectedTabPage = frm.pgeFormat
                                frm.gvwFormatCondition.AddNewRowAndEdit()
                                Application.DoEvents()
                            End Sub))
        ' The value is set after the new row exists, so Save has a format row to store.
        frm.gvwFormatCondition.SetFocusedRowCellValue("strValue1", "5")
        frm.btnSave.PerformClick()
        Assert.Equal(1, Count("SELECT Count(*) FROM tblSMDashboardPanelFormat WHERE strPanelName = 'Tabbed' AND strValue1 = '5'"))
        frm.Close()
    End Sub

    ' The column grid clicked before a name is typed: the message once per click into it, and the focus is in the name box,
    ' which a click reaches (a click goes to the control that holds the mouse capture, if any).
    <Fact>
    Public Sub ColumnGridBeforeAName_AfterTheMessage_TheNameBoxHasTheFocusAndTakesAClick()
        NewDashboard(False)
        Dim frm As New PanelSetting
        frm.Show()
        frm.btnNew.PerformClick()
        Dim g = frm.grdColumn.Controls.OfType(Of DataGridView)().Single()
        ' Sends a mouse message through WndProc to whichever control on the form holds the mouse
        ' capture, or to c if none does. wParam 1 marks the left button, and lParam packs x 5 in
        ' the low word and y 5 in the high word.
        Dim send = Sub(c As Control, intMsg As Integer) GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(
            If(Descendants(frm).FirstOrDefault(Function(x) x.Capture), c), {Message.Create(c.Handle, intMsg, New IntPtr(1), New IntPtr(5 << 16 Or 5))})
        ' The grid is clicked again last, to show the message appears on every click into it, not
        ' only the first.
        For Each c As Control In {g, frm.txtPanelName, frm.txtCaption, g}
            ' &H201 is a left button-down. The grid raises one message; the two text boxes raise
            ' none.
            Assert.Equal(If(c Is g, 1, 0), Answering(DialogResult.OK, Sub() send(c, &H201)).Count)
            ' The button-up of the click into the grid went to the message.
            If c Is g Then Assert.True(frm.txtPanelName.Focused) Else send(c, &H202)
        Next
        frm.Close()
    End Sub

    ' Panel List: a double-click on a row opens that panel's settings and closes the list.
    <Fact>
    Public Sub PanelList_DoubleClick_OpensThePanelsSettingsAndClosesTheList()
        NewDashboard(True)
        Dim frm As New PanelList
        frm.Show()
        Application.DoEvents()
        Dim g = frm.grdPanelList.Controls.OfType(Of DataGridView).Single()
        ' Focuses the row of the named panel. First throws if it is not listed.
        frm.gvwPanelList.FocusedRowHandle = Enumerable.Range(0, frm.gvwPanelList.DataRowCount).First(Function(i) CStr(frm.gvwPanelList.GetDataRow(i)("strPanelName")) = "SAMPLE Top Customers")
        ' OnDoubleClick is protected, so it is invoked on the DataGridView through reflection.
        g.GetType().GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {EventArgs.Empty})
        Application.DoEvents()
        Assert.True(frm.IsDisposed)
        ' Single proves exactly one settings form opened.
        Dim ps = Application.OpenForms.OfType(Of PanelSetting)().Single()
        Assert.Equal("SAMPLE Top Customers", ps.txtPanelName.Text)
        ps.Close()
    End Sub
End Class
