' Lets the user choose which panels appear in the four columns of the Dashboard tab that is
' selected, and in what order. The Load handler opens every table, binds four grids to filtered
' views of the one tab layout table, and fills the fields strTab, dtDashboardPanel and
' dtDashboardPanelUser that every later handler reads, so nothing else works before Load has run.
' Each grid's combo box offers panels that are on no other tab and not yet placed on this one. The
' up and down buttons reorder rows by swapping intSort values. OK saves through SavePanels, which
' deletes the stored rows for this tab and then reimports the grid rows, and then rebuilds the
' Dashboard.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports System.Windows.Forms

Public Class PanelLayoutAdvanced
    ''' <summary>
    ''' Every panel definition from tblSMDashboardPanel. The grid and combo handlers filter its
    ''' DefaultView and leave that filter set, but repUpdateComboBoxItems walks its Rows collection,
    ''' so the filter never changes the combo lists.
    ''' </summary>
    Dim dtDashboardPanel As DataTable
    ''' <summary>
    ''' Layout rows for all tabs, taken from the same DataSet the grids are bound to, so the combo
    ''' lists see edits made on this form at once.
    ''' </summary>
    Dim dtDashboardPanelUser As DataTable
    ''' <summary>
    ''' One combo editor per column grid, set up by setGridViewOptions and wired to
    ''' repCombo_ButtonClick.
    ''' </summary>
    Dim repCombo1 As New RepositoryItemComboBox
    Dim repCombo2 As New RepositoryItemComboBox
    Dim repCombo3 As New RepositoryItemComboBox
    Dim repCombo4 As New RepositoryItemComboBox
    ''' <summary>
    ''' Set only by Cancel, so FormClosing skips the save prompt and the in-memory edits are thrown
    ''' away.
    ''' </summary>
    Dim blnCancel As Boolean = False
    Dim tabCtl As DevExpress.XtraTab.XtraTabControl
    ''' <summary>
    ''' Tab name without its three-character prefix. It is used in every row filter and written into
    ''' new layout rows.
    ''' </summary>
    Dim strTab As String

    Private Sub DashboardSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            'Need to open all the tables for this because we are basically joining SMDashboardPanel and SMDashboardPanelTabLayout
            Dim ds As New DataSet
            ' Takes the skin and theme from the values DashboardLoad holds, so this form looks
            ' like the Dashboard.
            LookAndFeel.SkinName = DashboardLoad._gstrSkin
            LookAndFeel.UseWindowsXPTheme = DashboardLoad._gblnXPTheme
            ' One load supplies both the panel list and the layout rows, so the four grid views
            ' and dtDashboardPanelUser share one table and its edits.
            ds = DashboardData.DashboardDatabaseOpen("ALL", "")

            'Need to get a list of users panels
            dtDashboardPanelUser = ds.Tables("tblSMDashboardPanelTabLayout")

            'Set Current Tab
            tabCtl = CType(My.Forms.Dashboard.Controls.Item("tabDashboard"), DevExpress.XtraTab.XtraTabControl)
            ' Drops the first three characters of the selected tab page's name, so a page named
            ' "tabSales" gives "Sales".
            strTab = tabCtl.SelectedTabPage.Name.Remove(0, 3)
            txtTabName.Text = strTab
            Me.Text = "Tab Panel Setup - " & strTab

            'Calculate Fiscal Year Dates
            Dim FiscalYearStartDate As Date
            ' Fiscal year shown for information, worked out from the configured start month and
            ' day.
            Dim FiscalYearEndDate As Date
            Dim intFYStartMonth As Integer
            Dim intFYStartDay As Integer
            Dim intCurrentYear As Integer

            intFYStartMonth = Configuration.FiscalYearMonth
            intFYStartDay = Configuration.FiscalYearDay

            ' Example: start month 7, day 1, and today in March of year Y. March is before July,
            ' so the year becomes Y-1, the start is 1 July Y-1 and the end is 30 June Y.
            intCurrentYear = Today.Year

            ' The fiscal year started in the previous calendar year when today falls earlier in the
            ' year than the start month and day.
            If Today.Month < intFYStartMonth OrElse (Today.Month = intFYStartMonth AndAlso Today.Day < intFYStartDay) Then
                intCurrentYear = Today.Year - 1
            End If

            ' New Date throws for a month and day that do not exist in that year, and the Catch
            ' below then ends the load.
            FiscalYearStartDate = New Date(intCurrentYear, intFYStartMonth, intFYStartDay)

            ' The end is the day before the next start, so the span is always exactly one fiscal
            ' year.
            FiscalYearEndDate = New Date(intCurrentYear + 1, intFYStartMonth, intFYStartDay).AddDays(-1)

            ' String concatenation formats both dates with the current culture's short date
            ' format.
            txtFiscalYear.Text = FiscalYearStartDate & " to " & FiscalYearEndDate

            'Save Month and Day as strings with leading zeros
            Dim intMonth As String = intFYStartMonth
            Dim intDay As String = intFYStartDay

            If intFYStartMonth < 10 Then
                intMonth = "0" & intFYStartMonth
            End If

            If intFYStartDay < 10 Then
                intDay = "0" & intFYStartDay
            End If

            'Get list of all panels.
            dtDashboardPanel = ds.Tables("tblSMDashboardPanel")

            ' Each grid shows the layout rows for one column of this tab, ordered by intSort.
            ' Because the sort is on intSort, changing that value reorders the grid, which
            ' PanelSort relies on. Doubling the quote keeps a tab name such as "It's" from
            ' breaking the filter expression.
            GridControl1.DataSource = New DataView(ds.Tables("tblSMDashboardPanelTabLayout"), "intColumn = 1 AND strTabName = '" & strTab.Replace("'", "''") & "'", "intSort Asc", DataViewRowState.CurrentRows)
            GridControl2.DataSource = New DataView(ds.Tables("tblSMDashboardPanelTabLayout"), "intColumn = 2 AND strTabName = '" & strTab.Replace("'", "''") & "'", "intSort Asc", DataViewRowState.CurrentRows)
            GridControl3.DataSource = New DataView(ds.Tables("tblSMDashboardPanelTabLayout"), "intColumn = 3 AND strTabName = '" & strTab.Replace("'", "''") & "'", "intSort Asc", DataViewRowState.CurrentRows)
            GridControl4.DataSource = New DataView(ds.Tables("tblSMDashboardPanelTabLayout"), "intColumn = 4 AND strTabName = '" & strTab.Replace("'", "''") & "'", "intSort Asc", DataViewRowState.CurrentRows)

            ' Each view is paired with its own combo editor, so the combo items can be rebuilt
            ' separately for each grid.
            setGridViewOptions(gvwColumn1, repCombo1, "Column 1")
            setGridViewOptions(gvwColumn2, repCombo2, "Column 2")
            setGridViewOptions(gvwColumn3, repCombo3, "Column 3")
            setGridViewOptions(gvwColumn4, repCombo4, "Column 4")

            Dirty.SetDirtyEvent(Me)
            ' Cleared after setup so the form opens clean and closing it without edits does not
            ' prompt.
            Dirty.IsDirty = False

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Styles one column grid, adds the Edit and Remove buttons to its combo editor, and attaches
    ''' the row handlers. It is called once per view from Load, and a second call would attach every
    ''' handler again.
    ''' </summary>
    Public Sub setGridViewOptions(ByVal gv As GridView, ByVal repCombo As RepositoryItemComboBox, ByVal strCaption As String)
        With gv
            Try
                .OptionsCustomization.AllowSort = False
                .OptionsNavigation.EnterMoveNextColumn = True
                ' With the new-item row at the bottom and focus moved onto it, a panel is added by
                ' picking it in the last row.
                .OptionsNavigation.AutoFocusNewRow = True
                .OptionsView.NewItemRowPosition = NewItemRowPosition.Bottom
                .OptionsView.ShowGroupPanel = False
                .OptionsView.ShowIndicator = False
                .OptionsCustomization.AllowFilter = False
                .Appearance.Empty.BackColor = Color.White
                .Appearance.Row.BackColor = Color.White
                .Appearance.Row.ForeColor = Color.Black
                .Appearance.FocusedCell.Options.UseBackColor = True
                .Appearance.FocusedCell.BackColor = Color.Transparent
                .Appearance.FocusedCell.ForeColor = Color.Black
                .Appearance.HideSelectionRow.Options.UseBackColor = True
                .Appearance.FocusedRow.Options.UseBackColor = True
                .Appearance.SelectedRow.Options.UseBackColor = True
                .Appearance.HideSelectionRow.Options.UseBackColor = True
                .Appearance.FocusedRow.BackColor = Color.Transparent
                .Appearance.FocusedRow.ForeColor = Color.Black
                .OptionsView.EnableAppearanceEvenRow = False
                .OptionsView.EnableAppearanceOddRow = False
                .Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(240, 255, 255)
                .Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(240, 255, 255)
                .Appearance.HorzLine.BackColor = Color.LightGray
                .Appearance.VertLine.BackColor = Color.LightGray
                .VertScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Auto

                .Appearance.Row.ForeColor = Color.Black

                With repCombo
                    .Buttons(0).Kind = CType(1, ButtonPredefines)
                    .Buttons(0).IsLeft = False
                    .BestFitWidth = -1
                    .DropDownRows = 35
                    ' With the text editor disabled, a panel name can only be picked from the
                    ' list, which repUpdateComboBoxItems fills.
                    .TextEditStyle = TextEditStyles.DisableTextEditor
                    .ImmediatePopup = False
                    .ShowDropDown = ShowDropDown.SingleClick


                    .Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

                    .Sorted = True

                    '------- Popup Edit Button -------
                    Dim buttonPopup As New EditorButton(ButtonPredefines.Combo)
                    buttonPopup.IsLeft = False
                    buttonPopup.ToolTip = "Edit Panel"
                    .Buttons.Add(buttonPopup)

                    '------- Delete Button --------
                    Dim buttonDelete As New EditorButton(ButtonPredefines.Delete)
                    buttonDelete.IsLeft = True
                    buttonDelete.ToolTip = "Remove Panel"
                    .Buttons.Add(buttonDelete)

                    ' Makes the button at index 1 the action button, so it raises ButtonClick with
                    ' index 1 when the editor's action runs.
                    .ActionButtonIndex = 1

                End With


                AddHandler repCombo.ButtonClick, AddressOf repCombo_ButtonClick
                ' The combo list is rebuilt whenever a row takes focus, so it always leaves out
                ' panels placed since the last rebuild.
                AddHandler .FocusedRowChanged, AddressOf repGridColumn_FocusedRowChanged
                AddHandler .InitNewRow, AddressOf repGridColumn_InitNewRow
            Catch ex As Exception
                Log.UpdateLog(ex.Message, "")
            End Try
        End With
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' SavePanels logs and rethrows on failure, so the Catch here skips the reload and the
            ' close and the form stays open with its edits.
            SavePanels()

            'Clear the current Dashboard for ALL users. 
            DashboardLoad.DashboardClear()

            'Now Reload the panels that ALL users can see.
            DashboardLoad.LoadDashboard("Dashboard_Load_All", "")

            ' Cleared before Me.Close so that FormClosing, which runs inside Close, does not ask
            ' to save again.
            Dirty.IsDirty = False

            Me.Close()
            ' Shows the Dashboard again after the layout has been rebuilt.
            My.Forms.Dashboard.Visible = True

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        blnCancel = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Moves the focused row one place up (blnUp True) or down by swapping its intSort with the
    ''' neighbouring row and refreshing the view. Example: three rows with sorts 1, 2, 3 and focus
    ''' on handle 1 moving up. The rows swap to 2 and 1, the refresh puts the moved row first, and
    ''' focus goes to handle 0, which is now that row.
    ''' </summary>
    Public Sub PanelSort(ByVal gv As GridView, ByVal blnUp As Boolean)
        Dim intDirection As Integer = 1

        Try
            With gv
                ' Focus goes back to the grid, since clicking the button took it away.
                .GridControl.Focus()
                Dim GridRow As Integer
                GridRow = .FocusedRowHandle


                If blnUp = True Then
                    intDirection = -1
                    ' The first row cannot move up and the last cannot move down, so both cases
                    ' return without a change.
                    If GridRow <= 0 Then Exit Sub
                Else
                    If GridRow >= .DataRowCount - 1 Then Exit Sub
                End If

                Dim dr1 As DataRow
                Dim dr2 As DataRow
                dr1 = .GetDataRow(GridRow)
                dr2 = .GetDataRow(GridRow + intDirection)

                ' The values are swapped as Objects, so a DBNull sort value is moved as it is,
                ' with no conversion.
                Dim obj1 As Object = dr1("intSort")
                Dim obj2 As Object = dr2("intSort")

                dr1("intSort") = obj2
                dr2("intSort") = obj1

                ' Focus follows the moved row, so pressing the button again keeps moving the same
                ' panel.
                .FocusedRowHandle = GridRow + intDirection

                .RefreshData()
                .RefreshRow(.FocusedRowHandle)

            End With
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub btnUp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp1.Click
        PanelSort(gvwColumn1, True)
    End Sub

    Private Sub btnDown1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown1.Click
        PanelSort(gvwColumn1, False)
    End Sub

    Private Sub btnUp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp2.Click
        PanelSort(gvwColumn2, True)
    End Sub

    Private Sub btnDown2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown2.Click
        PanelSort(gvwColumn2, False)
    End Sub

    Private Sub btnUp3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp3.Click
        PanelSort(gvwColumn3, True)
    End Sub

    Private Sub btnDown3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown3.Click
        PanelSort(gvwColumn3, False)
    End Sub

    Private Sub btnUp4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp4.Click
        PanelSort(gvwColumn4, True)
    End Sub

    Private Sub btnDown4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown4.Click
        PanelSort(gvwColumn4, False)
    End Sub

    ''' <summary>
    ''' Closes this form and starts the Dashboard's own new-panel command, so no layout edits are
    ''' saved.
    ''' </summary>
    Private Sub btnAddNewPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewPanel.Click
        Try

            For Each f In My.Application.OpenForms
                If f.Name Is "Dashboard" Then
                    Me.Close()
                    ' Late-bound call on the Dashboard form, with no sender and no event
                    ' arguments.
                    f.btnNew_ItemClick(Nothing, Nothing)
                    Exit For
                End If
            Next

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the item list of the combo editor attached to the strPanelName column of the view
    ''' that raised the event.
    ''' </summary>
    Sub repGridColumn_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs)
        Dim combo As RepositoryItemComboBox = sender.Columns("strPanelName").ColumnEdit
        Try
            repUpdateComboBoxItems(combo)
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Fills a new layout row from the panel just picked. It copies every column of the matching
    ''' panel definition, then sets the grid's column number, the next sort value, the user and the
    ''' tab.
    ''' </summary>
    Private Sub repGridColumn_InitNewRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs)
        Dim strPanel As String = ""
        Try
            strPanel = sender.EditingValue
            ' Filters the panel definitions to the picked name. ToTable then gives a separate
            ' table to copy from, and if no definition matches nothing is copied.
            dtDashboardPanel.DefaultView.RowFilter = "strPanelName = '" & Replace(strPanel, "'", "''") & "'"
            Dim dt As DataTable = dtDashboardPanel.DefaultView.ToTable
            Dim dr As DataRow
            Dim dc As DataColumn

            'Set all the other values.
            For Each dr In dt.Rows
                For Each dc In dt.Columns
                    sender.SetRowCellValue(e.RowHandle, dc.ColumnName, dr.Item(dc))
                Next
            Next

            ' The column number comes from the view's name, so renaming a view breaks this
            ' mapping.
            If sender.Name = "gvwColumn1" Then
                sender.SetFocusedRowCellValue("intColumn", 1)
            ElseIf sender.Name = "gvwColumn2" Then
                sender.SetFocusedRowCellValue("intColumn", 2)
            ElseIf sender.Name = "gvwColumn3" Then
                sender.SetFocusedRowCellValue("intColumn", 3)
            ElseIf sender.Name = "gvwColumn4" Then
                sender.SetFocusedRowCellValue("intColumn", 4)
            End If

            Dim gc As GridControl
            gc = sender.GridControl
            ' The view with focus is taken from the grid control rather than from sender.
            Dim gv As GridView = TryCast(gc.FocusedView, GridView)

            Dim intSort As Integer = 0
            Dim strPanelName As String

            ' Finds the highest intSort in the view, and the new row gets one more. Example: sorts
            ' 1, 2 and 4 give 5. A value that cannot be converted is logged and skipped.
            For intCount As Integer = 0 To gv.DataRowCount - 1
                strPanelName = gv.GetDataRow(intCount)("strPanelName")
                Try
                    If intSort < CInt(gv.GetDataRow(intCount)("intSort")) Then
                        intSort = gv.GetDataRow(intCount)("intSort")
                    End If
                Catch ex As Exception
                    Log.UpdateLog(ex.Message, "")
                End Try
            Next
            sender.SetFocusedRowCellValue("intSort", intSort + 1)
            sender.SetFocusedRowCellValue("strUserID", DashboardData._gstrUserName)
            sender.SetFocusedRowCellValue("strTabName", strTab)

            ' Simulates Enter so the grid commits the new row and moves on.
            SendKeys.Send("{ENTER}")
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Handles all three combo buttons. Index 0 opens PanelSetting, index 1 numbers the focused row
    ''' if needed, and index 2 removes the row after the user confirms.
    ''' </summary>
    Private Sub repCombo_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        Try
            If e.Button.Index = 0 Then

                Dim gc As GridControl
                ' The editor's parent is taken to be the GridControl that hosts the in-place combo
                ' box.
                gc = sender.Parent
                Dim gv As GridView = TryCast(gc.FocusedView, GridView)

                ' The panel name is stored in shared DashboardData fields before PanelSetting is
                ' created and shown.
                DashboardData._gstrPanel = gv.EditingValue
                DashboardData._gblnSystemPanel = False
                Dim popPanel As New PanelSetting
                popPanel.Show()
                popPanel.TopMost = True

                ' In Visual Basic a string equals Nothing when it is Nothing or empty, so a blank
                ' cell opens the form for a new panel.
                If DashboardData._gstrPanel = Nothing Then
                    'Need to add a New Panel
                    DashboardData._gblnNewPanel = True
                    Try
                        ' Fills every field with its default for a new panel. The fields are set
                        ' after Show, so the form is already visible when they change.
                        With popPanel
                            .txtPanelName.Enabled = True
                            .txtPanelName.Text = ""
                            .cboClass.Text = "Master"
                            .txtCaption.Text = ""
                            .cboDataSource.Text = ""
                            .cboDataSource2.Text = ""
                            .cboDateCondition.Text = "None"
                            .cboDateFieldName.Text = ""
                            .cboDateVariable.Text = "@DATE@"
                            .txtDescription.Text = ""
                            ' Passes an empty name to get a connection name to show as the
                            ' default.
                            Dim strConnectionName As String = DashboardData.GetConnectionDataType("")
                            .cboConnectionName.Text = strConnectionName
                            .txtPanelType.Text = "User"
                            .cboStyle.Text = "Grid"
                            .cboRowsReturned.Text = "5"
                            .cboRowsVisible.Text = "5"
                            .cboChart.Text = "Bar"
                            .cboChartPosition.Text = "Inside"
                            .cboChartColor.Text = "Chameleon"
                            .cboChartZoom.Text = "100"
                            .cboChartHeight.Text = "250"
                            .chkChartLegend.Checked = False
                            .cboFieldNameSeries1AxisY.Text = ""
                            .txtCaptionSeries1AxisY.Text = ""
                            .chkDisplayTitleSeries1AxisY.Checked = False
                            .cboFormatSeries1AxisY.Text = ""
                            .cboFieldNameSeries1AxisX.Text = ""
                            .txtCaptionSeries1AxisX.Text = ""
                            .chkDisplayTitleSeries1AxisX.Checked = False
                            .cboFormatSeries1AxisX.Text = ""
                            .cboFieldNameSeries2AxisY.Text = ""
                            .txtCaptionSeries2AxisY.Text = ""
                            .chkDisplayTitleSeries2AxisY.Checked = False
                            .cboFormatSeries2AxisY.Text = ""
                            .cboFieldNameSeries2AxisX.Text = ""
                            .txtCaptionSeries2AxisX.Text = ""
                            .chkDisplayTitleSeries2AxisX.Checked = False
                            .cboFormatSeries2AxisX.Text = ""

                        End With
                    Catch ex As Exception
                        Log.UpdateLog(ex.Message, "")
                    End Try
                Else
                    'Need to Edit the panel
                    DashboardData._gblnNewPanel = False
                    ' Reads the grid's AccessibleDescription as a number and divides it by 1000,
                    ' so 2500 shows as "2.5 Seconds". Text that is not a number throws and is
                    ' logged by the outer Catch.
                    Dim intLoadTime As Double = CType(gc.AccessibleDescription, Double) / 1000
                    popPanel.lblLoadTime.Text = "Load Time: " & intLoadTime & " Seconds"
                End If
            ElseIf e.Button.Index = 1 Then
                Dim gc As GridControl
                gc = sender.Parent
                Dim gv As GridView = TryCast(gc.FocusedView, GridView)

                Dim strPanel As String = ""
                strPanel = gv.EditingValue

                'Filter and find row
                dtDashboardPanel.DefaultView.RowFilter = "strPanelName = '" & Replace(strPanel, "'", "''") & "'"
                Dim dt As DataTable = dtDashboardPanel.DefaultView.ToTable
                Dim dr As DataRow
                Dim dc As DataColumn

                For Each dr In dt.Rows
                    For Each dc In dt.Columns
                    Next
                Next

                'Set all the other values.
                If gv.Name = "gvwColumn1" Then
                    gv.SetFocusedRowCellValue("intColumn", 1)
                ElseIf gv.Name = "gvwColumn2" Then
                    gv.SetFocusedRowCellValue("intColumn", 2)
                ElseIf gv.Name = "gvwColumn3" Then
                    gv.SetFocusedRowCellValue("intColumn", 3)
                ElseIf gv.Name = "gvwColumn4" Then
                    gv.SetFocusedRowCellValue("intColumn", 4)
                End If

                ' Only a row that has no sort value yet is given the next sort number, user and
                ' tab, so rows that already have a place keep it.
                If IsDBNull(gv.GetFocusedRowCellValue("intSort")) Then
                    Dim intSort As Integer = 0
                    Dim strPanelName As String

                    For intCount As Integer = 0 To gv.DataRowCount - 1
                        strPanelName = gv.GetDataRow(intCount)("strPanelName")
                        Try
                            If intSort < CInt(gv.GetDataRow(intCount)("intSort")) Then
                                intSort = gv.GetDataRow(intCount)("intSort")
                            End If
                        Catch ex As Exception
                            Log.UpdateLog(ex.Message, "")
                        End Try
                    Next

                    gv.SetFocusedRowCellValue("intSort", intSort + 1)
                    gv.SetFocusedRowCellValue("strUserID", DashboardData._gstrUserName)
                    gv.SetFocusedRowCellValue("strTabName", strTab)
                End If

            ElseIf e.Button.Index = 2 Then
                'Remove Button Pressed
                If MessageBox.Show("You are about to remove the '" & sender.editvalue & "' panel from iGuide.  All your settings for this panel will be saved but it will no longer appear in iGuide." & vbCrLf & vbCrLf _
                                        & "Are you sure you want to remove this panel?", _
                                          "Remove Panel", _
                                          MessageBoxButtons.OKCancel, _
                                          MessageBoxIcon.Question, _
                                          MessageBoxDefaultButton.Button2) = DialogResult.OK Then
                    Dim gc As GridControl
                    gc = sender.Parent
                    Dim gv As GridView = TryCast(gc.FocusedView, GridView)
                    ' Only the in-memory row is deleted. The stored layout changes when SavePanels
                    ' runs.
                    gv.DeleteRow(gv.FocusedRowHandle)
                    gv.RefreshData()
                End If

            End If

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds a combo's items: every defined panel that is on no other tab and not already in any
    ''' of the four grids. Example: panels A, B and C, with B on another tab and A in column 2,
    ''' leave only C.
    ''' </summary>
    Sub repUpdateComboBoxItems(ByVal repCombo As RepositoryItemComboBox)
        Dim blnFound As Boolean
        Dim strPanelCheck As String = ""
        blnFound = False
        Dim arrPanels As New ArrayList
        Dim arrPanelsRemove As New ArrayList

        Try
            'Check if Panel in ComboBox exists in prior definition and remove for addition to arrPanelsRemove
            repCombo.Items.Clear()

            'Get list of panels for all users or team for user, to be removed as choices for combo boxes.
            For Each dr As DataRow In dtDashboardPanel.Rows
                blnFound = False
                strPanelCheck = dr.Item("strPanelName")
                For Each drPanelUser As DataRow In dtDashboardPanelUser.Select("strTabName <> '" & Replace(strTab, "'", "''") & "'")
                    If drPanelUser.Item("strPanelName") = strPanelCheck Then
                        blnFound = True
                        Exit For
                    End If
                Next
                If blnFound = False Then
                    'Add Record the arraylist arrPanelRemove 
                    arrPanelsRemove.Add(strPanelCheck)
                End If
            Next

            'Check if Panel Textbox is added by User in current form; dont include in combobox
            For intRow As Integer = 0 To gvwColumn1.RowCount - 1
                Dim RowHandle As Integer
                RowHandle = gvwColumn1.GetVisibleRowHandle(intRow)
                strPanelCheck = Convert.ToString(gvwColumn1.GetRowCellValue(RowHandle, "strPanelName"))
                If strPanelCheck <> Nothing Then
                    arrPanels.Add(strPanelCheck)
                End If
            Next

            For intRow As Integer = 0 To gvwColumn2.RowCount - 1
                Dim RowHandle As Integer
                RowHandle = gvwColumn2.GetVisibleRowHandle(intRow)
                strPanelCheck = Convert.ToString(gvwColumn2.GetRowCellValue(RowHandle, "strPanelName"))
                If strPanelCheck <> Nothing Then
                    arrPanels.Add(strPanelCheck)
                End If
            Next

            For intRow As Integer = 0 To gvwColumn3.RowCount - 1
                Dim RowHandle As Integer
                RowHandle = gvwColumn3.GetVisibleRowHandle(intRow)
                strPanelCheck = Convert.ToString(gvwColumn3.GetRowCellValue(RowHandle, "strPanelName"))
                If strPanelCheck <> Nothing Then
                    arrPanels.Add(strPanelCheck)
                End If
            Next

            For intRow As Integer = 0 To gvwColumn4.RowCount - 1
                Dim RowHandle As Integer
                RowHandle = gvwColumn4.GetVisibleRowHandle(intRow)
                strPanelCheck = Convert.ToString(gvwColumn4.GetRowCellValue(RowHandle, "strPanelName"))
                If strPanelCheck <> Nothing Then
                    arrPanels.Add(strPanelCheck)
                End If
            Next

            ' The items are added in the order of the panel definitions, and the editor shows them
            ' sorted because Sorted is True.
            For Each strPanel In arrPanelsRemove
                blnFound = False
                strPanelCheck = strPanel
                For Each drPanelCurrent In arrPanels
                    If drPanelCurrent = strPanelCheck Then
                        blnFound = True
                        Exit For
                    End If
                Next
                If blnFound = False Then
                    repCombo.Items.Add(strPanelCheck)
                End If
            Next
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Replaces this tab's stored layout. It deletes the stored rows for this tab and user, reloads
    ''' the tables, imports every row from the four grid views and saves the whole DataSet.
    ''' </summary>
    Sub SavePanels()
        Dim rowData1 As Object
        Dim rowData2 As Object
        Dim rowData3 As Object
        Dim rowData4 As Object

        Dim dsValue As New DataSet
        Dim dtValue As New DataTable

        ' Jet OLE DB connection to Dashboard.ddb in the application folder. It is used only for
        ' the delete, while the save goes through DashboardData.
        Dim strConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Application.Info.DirectoryPath & "\Dashboard.ddb"
        Dim con As New OleDbConnection(strConn)

        con.Open()

        'Before saving must delete all prior records for this tab.
        AccessData.DashboardDatabaseDeleteData(con, "tblSMDashboardPanelTabLayout", "strTabName = '" & strTab.Replace("'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'")
        con.Close()

        'Now open record list again and Add to see the deleted records.
        dsValue = DashboardData.DashboardDatabaseOpen("ALL", "")
        dtValue = dsValue.Tables("tblSMDashboardPanelTabLayout")

        Try
            ' ToTable copies each view's filtered rows, and ImportRow adds them to the freshly
            ' loaded table.
            For Each rowData1 In CType(GridControl1.DataSource, DataView).ToTable.Rows
                dtValue.ImportRow(rowData1)
            Next
            For Each rowData2 In CType(GridControl2.DataSource, DataView).ToTable.Rows
                dtValue.ImportRow(rowData2)
            Next
            For Each rowData3 In CType(GridControl3.DataSource, DataView).ToTable.Rows
                dtValue.ImportRow(rowData3)
            Next
            For Each rowData4 In CType(GridControl4.DataSource, DataView).ToTable.Rows
                dtValue.ImportRow(rowData4)
            Next

            DashboardData.DashboardDatabaseSave(dsValue, "ALL")
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
            ' Rethrows so btnOk_Click does not rebuild the Dashboard or close the form after a
            ' failed save.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Closing by any way other than Cancel offers to save unsaved edits. Choosing Yes runs the
    ''' whole OK path, and a failed save is logged by btnOk_Click, after which the close still goes
    ''' ahead.
    ''' </summary>
    Private Sub DashboardSetup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blnCancel = False Then
            If Dirty.IsDirty Then
                If MessageBox.Show("Do you want to save your changes to the Panel Layout.", _
                                               "Save Panel Layout", _
                                               MessageBoxButtons.YesNo, _
                                               MessageBoxIcon.Question, _
                                               MessageBoxDefaultButton.Button1) = DialogResult.Yes Then

                    ' btnOk_Click calls Me.Close again, but IsDirty is already cleared by then, so
                    ' this handler does not prompt a second time.
                    btnOk_Click(Nothing, Nothing)
                End If
            End If
        End If
    End Sub

End Class
