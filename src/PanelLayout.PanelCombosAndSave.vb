' Handles the panel-layout screen's editing actions and saves the layout for the current tab and
' user. Buttons on the in-grid panel combo open the panel settings form, place a panel in a
' column, or remove it. The combo's item list is rebuilt from panels not yet in use. Six grid
' columns (GridControl1-6, shown through views gvwColumn1-6) hold the tab's panel rows, and shared
' fields such as strTab, _gstrUserName, dtDashboardPanel and dtDashboardPanelUser tie the methods
' together. repCombo_ButtonClick edits rows in those views, repUpdateComboBoxItems reads the same
' views to leave out placed panels, and SavePanels replaces the stored rows with what the grids
' hold. The display-column combos stay in step with each other and drive ShowTabs.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class PanelLayout
    Inherits iGuide._base

    ''' <summary>
    ''' Chooses by which combo button was pressed: index 0 opens the settings form, 1 assigns the
    ''' chosen panel to the clicked column, and 2 removes it. sender is the combo editor, reached
    ''' late-bound, and its Parent is the GridControl whose focused view holds the row being edited.
    ''' An exception in any branch is logged and swallowed.
    ''' </summary>
    Private Sub repCombo_ButtonClick(sender As Object, e As ButtonPressedEventArgs)
        Try
            If e.Button.Index = 0 Then
                Dim grdView As DevExpress.XtraGrid.GridControl = sender.Parent
                Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(grdView.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
                ' These shared fields are set before the form is shown. The new-panel flag is
                ' decided below from whether the editing value is empty.
                _gstrPanel = View.EditingValue
                _gblnSystemPanel = False
                Dim objFrm As PanelSetting
                objFrm = New PanelSetting
                objFrm.Show()
                objFrm.TopMost = True
                ' VB treats an empty string as equal to Nothing, so a blank or missing value both
                ' count as no panel chosen. The form is then filled with defaults for a new user
                ' panel (Grid style, 5 rows, bar chart at height 250, all series fields blank),
                ' and the method returns without showing a load time. A failure while filling
                ' defaults is logged, and the early exit still happens.
                If _gstrPanel = Nothing Then
                    _gblnNewPanel = True
                    Try
                        objFrm.txtPanelName.Enabled = True
                        objFrm.txtPanelName.Text = ""
                        objFrm.cboClass.Text = "Master"
                        objFrm.txtCaption.Text = ""
                        objFrm.cboDataSource.Text = ""
                        objFrm.cboDataSource2.Text = ""
                        objFrm.cboDateCondition.Text = "None"
                        objFrm.cboDateFieldName.Text = ""
                        objFrm.cboDateVariable.Text = "@DATE@"
                        objFrm.txtDescription.Text = ""
                        Dim ConnectionName As String = GetConnectionDataType("")
                        objFrm.cboConnectionName.Text = ConnectionName
                        objFrm.txtPanelType.Text = "User"
                        objFrm.cboStyle.Text = "Grid"
                        objFrm.cboRowsReturned.Text = "5"
                        objFrm.cboRowsVisible.Text = "5"
                        objFrm.cboChart.Text = "Bar"
                        objFrm.cboChartPosition.Text = "Inside"
                        objFrm.cboChartColor.Text = "Chameleon"
                        objFrm.cboChartZoom.Text = "100"
                        objFrm.cboChartHeight.Text = "250"
                        objFrm.chkChartLegend.Checked = False
                        objFrm.cboFieldNameSeries1AxisY.Text = ""
                        objFrm.txtCaptionSeries1AxisY.Text = ""
                        objFrm.chkDisplayTitleSeries1AxisY.Checked = False
                        objFrm.cboFormatSeries1AxisY.Text = ""
                        objFrm.cboFieldNameSeries1AxisX.Text = ""
                        objFrm.txtCaptionSeries1AxisX.Text = ""
                        objFrm.chkDisplayTitleSeries1AxisX.Checked = False
                        objFrm.cboFormatSeries1AxisX.Text = ""
                        objFrm.cboFieldNameSeries2AxisY.Text = ""
                        objFrm.txtCaptionSeries2AxisY.Text = ""
                        objFrm.chkDisplayTitleSeries2AxisY.Checked = False
                        objFrm.cboFormatSeries2AxisY.Text = ""
                        objFrm.cboFieldNameSeries2AxisX.Text = ""
                        objFrm.txtCaptionSeries2AxisX.Text = ""
                        objFrm.chkDisplayTitleSeries2AxisX.Checked = False
                        objFrm.cboFormatSeries2AxisX.Text = ""
                    Catch ex As Exception
                        Log.UpdateLog(ex.Message, "")
                    End Try
                    Exit Sub
                End If
                _gblnNewPanel = False
                ' For an existing panel, the number in the grid's AccessibleDescription is divided
                ' by 1000 for display. For example, "2500" gives "Load Time: 2.5 Seconds". A
                ' non-numeric description makes CDbl throw, which the outer catch logs after the
                ' form is already open.
                Dim dblDuration As Double = CDbl(sender.GridControl.AccessibleDescription) / 1000
                objFrm.lblLoadTime.Text = "Load Time: " & dblDuration & " Seconds"
            ElseIf e.Button.Index = 1 Then
                Dim grdView As DevExpress.XtraGrid.GridControl = sender.Parent
                Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(grdView.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
                Dim strPanel As String = ""
                strPanel = View.EditingValue
                ' Single quotes in the name are doubled so the RowFilter expression stays valid;
                ' for example, O'Neil becomes O''Neil. The filter remains set on
                ' dtDashboardPanel's DefaultView after this branch ends.
                dtDashboardPanel.DefaultView.RowFilter = "strPanelName = '" & Replace(strPanel, "'", "''") & "'"
                Dim dt As DataTable = dtDashboardPanel.DefaultView.ToTable
                For Each row As DataRow In dt.Rows
                    For Each col As DataColumn In dt.Columns
                    Next
                Next
                ' The view's name decides which column the row belongs to: gvwColumn1 to
                ' gvwColumn6 give intColumn 1 to 6. Any other view leaves intColumn unchanged.
                If View.Name = "gvwColumn1" Then
                    View.SetFocusedRowCellValue("intColumn", 1)
                ElseIf View.Name = "gvwColumn2" Then
                    View.SetFocusedRowCellValue("intColumn", 2)
                ElseIf View.Name = "gvwColumn3" Then
                    View.SetFocusedRowCellValue("intColumn", 3)
                ElseIf View.Name = "gvwColumn4" Then
                    View.SetFocusedRowCellValue("intColumn", 4)
                ElseIf View.Name = "gvwColumn5" Then
                    View.SetFocusedRowCellValue("intColumn", 5)
                ElseIf View.Name = "gvwColumn6" Then
                    View.SetFocusedRowCellValue("intColumn", 6)
                End If
                ' Finds the largest intSort among this view's data rows, starting from 0. A row
                ' whose intSort can't be converted, such as DBNull, is logged and skipped. With
                ' sorts 1, 3 and 2 the result is 3, so a newly placed row gets 4.
                Dim intSort As Integer = 0
                Dim strName As String
                For intI = 0 To View.DataRowCount - 1
                    strName = View.GetDataRow(intI)("strPanelName")
                    Try
                        If intSort < CInt(View.GetDataRow(intI)("intSort")) Then
                            intSort = View.GetDataRow(intI)("intSort")
                        End If
                    Catch ex As Exception
                        iGuide.Log.UpdateLog(ex.Message, "")
                    End Try
                Next
                ' Only a row with no sort yet takes the next one; a placed row keeps its place.
                If IsDBNull(View.GetFocusedRowCellValue("intSort")) Then View.SetFocusedRowCellValue("intSort", (intSort + 1))
                ' Stamps the row with the current user and tab. SavePanels uses these same two
                ' values to delete and rewrite this user's rows for the tab.
                View.SetFocusedRowCellValue("strUserName", _gstrUserName)
                View.SetFocusedRowCellValue("strTabName", strTab)
            ElseIf e.Button.Index = 2 Then
                'Delete
                If MessageBox.Show("You are about to remove the '" & sender.editvalue & "' panel from iGuide.  All your settings for this panel will be saved but it will no longer appear in iGuide." & vbNewLine & vbNewLine & "Are you sure you want to remove this panel?", "Remove Panel", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
                    ' Removal only deletes the focused row from the view, and nothing in this
                    ' branch touches the database. SavePanels later rewrites the tab from what the
                    ' grids then hold. Cancel is the default button and leaves everything as is.
                    Dim grdView As DevExpress.XtraGrid.GridControl = sender.Parent
                    Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(grdView.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
                    View.DeleteRow(View.FocusedRowHandle)
                    View.RefreshData()
                End If
            End If
        Catch ex As Exception
            iGuide.Log.UpdateLog(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the combo's list in two passes. First it collects each panel in dtDashboardPanel
    ''' that no row of dtDashboardPanelUser places on a different tab. Then it drops any name
    ''' already shown in one of the six column grids. For example, with panels A, B and C, where B
    ''' is used on another tab and A sits in gvwColumn2, only C is offered. An error is logged and
    ''' leaves whatever items were added so far.
    ''' </summary>
    Public Sub repUpdateComboBoxItems(ByVal repCombo As RepositoryItemComboBox)
        Dim strName As String = ""
        Dim blnFoundString As Boolean = False
        Dim arrStr As New ArrayList
        Dim arrStr2 As New ArrayList
        Try
            'This section clears the items in the combobox 
            'and then populates it with candidates
            repCombo.Items.Clear()
            For Each row As DataRow In dtDashboardPanel.Rows
                blnFoundString = False
                strName = row("strPanelName")
                Dim rowdata As DataRow
                ' The Select expression filters on tab only and has no user condition. Quotes in
                ' strTab are doubled to keep the expression valid.
                For Each rowdata In dtDashboardPanelUser.Select("strTabName <> '" & Replace(strTab, "'", "''") & "'")
                    If rowdata("strPanelName") = strName Then
                        blnFoundString = True
                        Exit For
                    End If
                Next
                If blnFoundString = False Then
                    'This section adds candidates to an array
                    arrStr2.Add(strName)
                End If
            Next
            'This section sets up an array list of existing items
            For i As Integer = 0 To gvwColumn1.RowCount - 1
                ' Each of the six loops walks visible rows through GetVisibleRowHandle.
                ' Convert.ToString turns DBNull into an empty string, and the comparison with
                ' Nothing treats empty as Nothing, so blank names are not collected.
                Dim RowHandle As Integer = gvwColumn1.GetVisibleRowHandle(i)
                strName = Convert.ToString(gvwColumn1.GetRowCellValue(RowHandle, "strPanelName"))
                If strName <> Nothing Then
                    arrStr.Add(strName)
                End If
            Next
            For i As Integer = 0 To Me.gvwColumn2.RowCount - 1
                Dim RowHandle As Integer = gvwColumn2.GetVisibleRowHandle(i)
                strName = Convert.ToString(gvwColumn2.GetRowCellValue(RowHandle, "strPanelName"))
                If strName <> Nothing Then
                    arrStr.Add(strName)
                End If
            Next
            For i As Integer = 0 To Me.gvwColumn3.RowCount - 1
                Dim RowHandle As Integer = gvwColumn3.GetVisibleRowHandle(i)
                strName = Convert.ToString(gvwColumn3.GetRowCellValue(RowHandle, "strPanelName"))
                If strName <> Nothing Then
                    arrStr.Add(strName)
                End If
            Next
            For i As Integer = 0 To Me.gvwColumn4.RowCount - 1
                Dim RowHandle As Integer = gvwColumn4.GetVisibleRowHandle(i)
                strName = Convert.ToString(gvwColumn4.GetRowCellValue(RowHandle, "strPanelName"))
                If strName <> Nothing Then
                    arrStr.Add(strName)
                End If
            Next
            For i As Integer = 0 To Me.gvwColumn5.RowCount - 1
                Dim RowHandle As Integer = gvwColumn5.GetVisibleRowHandle(i)
                strName = Convert.ToString(gvwColumn5.GetRowCellValue(RowHandle, "strPanelName"))
                If strName <> Nothing Then
                    arrStr.Add(strName)
                End If
            Next
            For i As Integer = 0 To Me.gvwColumn6.RowCount - 1
                Dim RowHandle As Integer = gvwColumn6.GetVisibleRowHandle(i)
                strName = Convert.ToString(gvwColumn6.GetRowCellValue(RowHandle, "strPanelName"))
                If strName <> Nothing Then
                    arrStr.Add(strName)
                End If
            Next
            'This section checks if a string is already in the combobox
            For Each obj In arrStr2
                ' Does a linear search of the placed names for each candidate. Names are compared
                ' with =, so matching follows VB's string comparison setting.
                blnFoundString = False
                strName = obj
                For Each objItems In arrStr
                    If objItems = strName Then
                        blnFoundString = True
                        Exit For
                    End If
                Next
                If blnFoundString = False Then
                    repCombo.Items.Add(strName)
                End If
            Next
        Catch ex As Exception
            iGuide.Log.UpdateLog(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Replaces this tab's stored layout for the current user. The matching rows in
    ''' tblSMDashboardPanelUser are first deleted through a direct Jet connection to Dashboard.ddb
    ''' in the application folder. Then the full dataset is reloaded, every row from the six grids
    ''' is imported, the tab's column settings are updated, and the whole dataset is saved. The open
    ''' and delete run before the Try, so a failure there propagates without being logged.
    ''' </summary>
    Public Sub SavePanels()
        Dim dsTempDataset As New DataSet
        Dim dtTempTable As New DataTable
        Dim conDB2 As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Application.Info.DirectoryPath & "\Dashboard.ddb")
        conDB2.Open()
        AccessData.DashboardDatabaseDeleteData(conDB2, "tblSMDashboardPanelUser", "strTabName = '" & strTab.Replace("'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
        conDB2.Close()
        dsTempDataset = DashboardDatabaseOpen("ALL", "")
        ' Each grid row is copied into this table with ImportRow, so the imported rows keep the
        ' grid's column values.
        dtTempTable = dsTempDataset.Tables("tblSMDashboardPanelUser")
        Try
            ' Each grid's DataSource must be a DataView. If it is not, the cast throws, the error
            ' is logged and passed on, and nothing is saved. ToTable takes the rows as the view
            ' presents them.
            For Each row2 As DataRow In DirectCast(GridControl1.DataSource, DataView).ToTable.Rows
                dtTempTable.ImportRow(row2)
            Next
            For Each row3 As DataRow In DirectCast(GridControl2.DataSource, DataView).ToTable.Rows
                dtTempTable.ImportRow(row3)
            Next
            For Each row4 As DataRow In DirectCast(GridControl3.DataSource, DataView).ToTable.Rows
                dtTempTable.ImportRow(row4)
            Next
            For Each row5 As DataRow In DirectCast(GridControl4.DataSource, DataView).ToTable.Rows
                dtTempTable.ImportRow(row5)
            Next
            For Each row6 As DataRow In DirectCast(GridControl5.DataSource, DataView).ToTable.Rows
                dtTempTable.ImportRow(row6)
            Next
            For Each row7 As DataRow In DirectCast(GridControl6.DataSource, DataView).ToTable.Rows
                dtTempTable.ImportRow(row7)
            Next
            ' Every tblSMDashboardPanelTab row for this tab and user takes the column count and
            ' the six widths from the combos' text. If no row matches, nothing is updated. Text
            ' that a column can't hold throws, and the exception is logged and rethrown so the
            ' caller learns the save failed.
            Dim dtbTable As DataTable = dsTempDataset.Tables("tblSMDashboardPanelTab")
            Dim dtrRow As DataRow
            For Each dtrRow In dtbTable.Select("strTabName = '" & strTab.Replace("'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                dtrRow("intColumnCount") = cboDisplayColumns1.Text
                dtrRow("intColumn1Width") = cboColumnWidth1.Text
                dtrRow("intColumn2Width") = cboColumnWidth2.Text
                dtrRow("intColumn3Width") = cboColumnWidth3.Text
                dtrRow("intColumn4Width") = cboColumnWidth4.Text
                dtrRow("intColumn5Width") = cboColumnWidth5.Text
                dtrRow("intColumn6Width") = cboColumnWidth6.Text
            Next
            ' The save runs only after all six grids and the tab settings have been applied. Any
            ' exception before it skips the save.
            DashboardDatabaseSave(dsTempDataset, "ALL")
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' The display-column combos mirror one value: changing one copies its text to the others and
    ''' calls ShowTabs with it as an integer. Setting another combo's text can raise that combo's
    ''' own handler, which copies the same value back, so the chain settles. Text that isn't an
    ''' integer makes CInt throw, and the error is logged.
    ''' </summary>
    Private Sub cboDisplayColumns1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboDisplayColumns1.SelectedIndexChanged
        'All DisplayColumns Need to change when
        Try
            Me.cboDisplayColumns2.Text = Me.cboDisplayColumns1.Text
            Me.cboDisplayColumns3.Text = Me.cboDisplayColumns1.Text
            Me.cboDisplayColumns4.Text = Me.cboDisplayColumns1.Text
            Me.cboDisplayColumns5.Text = Me.cboDisplayColumns1.Text
            Me.cboDisplayColumns6.Text = Me.cboDisplayColumns1.Text


            ShowTabs(CInt(Me.cboDisplayColumns1.Text))
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Same as the first display-column handler, with combo 2 as the source value.
    ''' </summary>
    Private Sub cboDisplayColumns2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboDisplayColumns2.SelectedIndexChanged
        'All DisplayColumns Need to change when
        Try
            Me.cboDisplayColumns1.Text = Me.cboDisplayColumns2.Text
            Me.cboDisplayColumns3.Text = Me.cboDisplayColumns2.Text
            Me.cboDisplayColumns4.Text = Me.cboDisplayColumns2.Text
            Me.cboDisplayColumns5.Text = Me.cboDisplayColumns2.Text
            Me.cboDisplayColumns6.Text = Me.cboDisplayColumns2.Text


            ShowTabs(CInt(Me.cboDisplayColumns2.Text))
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Same as the first display-column handler, with combo 3 as the source value.
    ''' </summary>
    Private Sub cboDisplayColumns3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboDisplayColumns3.SelectedIndexChanged
        'All DisplayColumns Need to change when
        Try
            Me.cboDisplayColumns1.Text = Me.cboDisplayColumns3.Text
            Me.cboDisplayColumns2.Text = Me.cboDisplayColumns3.Text
            Me.cboDisplayColumns4.Text = Me.cboDisplayColumns3.Text
            Me.cboDisplayColumns5.Text = Me.cboDisplayColumns3.Text
            Me.cboDisplayColumns6.Text = Me.cboDisplayColumns3.Text

            ShowTabs(CInt(Me.cboDisplayColumns3.Text))
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Same as the first display-column handler, with combo 4 as the source value.
    ''' </summary>
    Private Sub cboDisplayColumns4_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboDisplayColumns4.SelectedIndexChanged
        'All DisplayColumns Need to change when
        Try
            Me.cboDisplayColumns1.Text = Me.cboDisplayColumns4.Text
            Me.cboDisplayColumns2.Text = Me.cboDisplayColumns4.Text
            Me.cboDisplayColumns3.Text = Me.cboDisplayColumns4.Text
            Me.cboDisplayColumns5.Text = Me.cboDisplayColumns4.Text
            Me.cboDisplayColumns6.Text = Me.cboDisplayColumns4.Text


            ShowTabs(CInt(Me.cboDisplayColumns4.Text))
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

End Class
