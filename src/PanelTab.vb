' Lets the current user edit their dashboard tabs in a grid: tab names, order (held in intSort),
' deletion and the default tab. On load, LoadData fills dsTabs from the dashboard database, binds
' the tab table to the grid through an intSort-sorted view, and copies each row's name into the
' hidden strRenameTabName column so renames can be detected later. OK calls SaveTabs, which
' rebuilds this user's tab rows in the database from the grid, carries renames into
' tblSMDashboardPanelUser and the default tab, and writes the dataset back. UpdateTabs then
' reloads the names into list and adds, removes and reorders pages on the main dashboard's tab
' control. SortTabs and TabSorter read that list, so UpdateTabs has to fill it first.
Imports System.Data.OleDb

Public Class PanelTab
    Inherits _base
    ''' <summary>
    ''' Tab table inside dsTabs. The grid's DataView wraps this same table, so rows deleted here
    ''' vanish from the grid.
    ''' </summary>
    Private dtDashboardTab As DataTable
    ''' <summary>
    ''' The whole dashboard dataset loaded by LoadData, shared by the delete handler and the
    ''' default-tab combo.
    ''' </summary>
    Private dsTabs As DataSet
    ''' <summary>
    ''' The one combo editor for the Tab Name cells; setGridViewOptions leaves it with a single
    ''' button, the delete button.
    ''' </summary>
    Private repPanelButton As New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    ''' <summary>
    ''' The user's tab names in the order UpdateTabs read them; a page's position in this list
    ''' decides where SortTabs places it.
    ''' </summary>
    Private list As List(Of String)

    Private Sub PanelTab_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LookAndFeel.SkinName = DashboardLoad._gstrSkin
            LookAndFeel.UseWindowsXPTheme = DashboardLoad._gblnXPTheme
            Dim cnnDash As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + (My.Application.Info.DirectoryPath + "\Dashboard.ddb"))
            cnnDash.Open()
            DashboardDatabaseUpdateData(cnnDash, "tblSMDashboardPanelTab", "tblSMDashboardPanelTab.strRenameTabName", "tblSMDashboardPanelTab.strTabName", True, "", "")
            cnnDash.Close()

            LoadData(True)
            ' The handler is hooked here, once per form, rather than inside setGridViewOptions.
            AddHandler repPanelButton.ButtonClick, AddressOf repButton_ButtonClick
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub LoadData(ByVal blnUpdateGridView As Boolean)
        Dim dtSetting As New DataTable
        Dim gc As DevExpress.XtraGrid.Columns.GridColumn
        Dim strName, StrColumnName As String
        Dim intRow As Integer

        dsTabs = DashboardDatabaseOpen("ALL", "")
        dtDashboardTab = dsTabs.Tables("tblSMDashboardPanelTab")
        ' Because the view sorts on intSort, row handles 0..n-1 follow intSort order, which
        ' PanelSort relies on when it swaps neighbouring rows.
        Me.grdPanelTab.DataSource = New DataView(dsTabs.Tables("tblSMDashboardPanelTab"), "", "intSort Asc", DataViewRowState.CurrentRows)

        If blnUpdateGridView = True Then
            ' Only done when asked, because setGridViewOptions repopulates the columns and adds
            ' its own columns again.
            Call setGridViewOptions(Me.gvwColumn1, repPanelButton, repPanelButton, "Dashboard Tabs")
        End If

        ' Each row's RenameName cell gets the first column's display text, so a row starts with
        ' matching values and SaveTabs can treat any later difference as a rename. The inner loop
        ' acts only on the column named RenameName.
        For intRow = 0 To Me.gvwColumn1.DataRowCount - 1
            For Each gc In Me.gvwColumn1.Columns
                StrColumnName = Me.gvwColumn1.GetRowCellDisplayText(intRow, Me.gvwColumn1.Columns(0))
                If gc.Name = "RenameName" Then
                    Me.gvwColumn1.SetRowCellValue(intRow, gc, StrColumnName)
                End If
            Next
        Next

        'Default Tab
        dtSetting = dsTabs.Tables("tblSMDashboardSetting")
        ' Takes the first settings row whatever its user; an empty table throws here, and the Load
        ' handler's Catch logs it.
        Me.cboDefaultTab.Text = dtSetting.Rows(0)("strDefaultTabName")

        Dirty.SetDataSaved(False)
    End Sub
    ''' <summary>
    ''' Rebuilds gv's columns from its data source and hides every one of them. It then adds a
    ''' visible, editable Tab Name column on strTabName that uses repButton, plus a hidden
    ''' RenameName column on strRenameTabName. New rows appear at the bottom, and
    ''' repGridColumn_InitNewRow gives them a sort number.
    ''' </summary>
    Sub setGridViewOptions(ByVal gv As DevExpress.XtraGrid.Views.Grid.GridView, ByVal repButton As DevExpress.XtraEditors.Repository.RepositoryItemComboBox, ByVal repButton2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox, ByVal strCaption As String)
        Dim col As New DevExpress.XtraGrid.Columns.GridColumn
        Dim col2 As New DevExpress.XtraGrid.Columns.GridColumn
        Dim btnDelete As DevExpress.XtraEditors.Controls.EditorButton
        With gv
            Try
                .PopulateColumns()
                .OptionsCustomization.AllowSort = False
                .OptionsNavigation.EnterMoveNextColumn = True
                .OptionsNavigation.AutoFocusNewRow = True
                .OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
                .OptionsView.ShowGroupPanel = False
                .OptionsView.ShowIndicator = False
                .Appearance.Empty.BackColor = Color.White
                .Appearance.Row.BackColor = Color.White
                .Appearance.Row.ForeColor = Color.Black
                .Appearance.HideSelectionRow.BackColor = Color.White
                .Appearance.HideSelectionRow.ForeColor = Color.Black
                .Appearance.FocusedRow.Options.UseBackColor = True
                .Appearance.FocusedRow.BackColor = Color.Transparent
                .Appearance.FocusedRow.ForeColor = Color.Black
                .Appearance.FocusedCell.Options.UseBackColor = True
                .Appearance.FocusedCell.BackColor = Color.Transparent
                .Appearance.FocusedCell.ForeColor = Color.Black
                .Appearance.HideSelectionRow.Options.UseBackColor = True

                Dim c As Object
                For Each c In .Columns
                    ' The loop variable is Object, so Visible is set through late binding; only
                    ' the columns added below stay visible.
                    c.visible = False
                Next


                ' Clearing the existing buttons makes the delete button index 0, which
                ' repButton_ButtonClick tests, and keeps repeated calls from piling up buttons.
                If repButton.Buttons.VisibleCount > 0 Then
                    repButton.Buttons.Clear()
                End If

                With repButton
                    ' Uses the predefined right-arrow glyph but places the button on the left of
                    ' the editor.
                    btnDelete = New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Right)
                    btnDelete.IsLeft = True
                    btnDelete.ToolTip = "Delete Tab"
                    .Buttons.Add(btnDelete)
                End With

                .Columns.Add(col)
                .Columns.Add(col2)

                With col
                    .Caption = "Tab Name"
                    .Name = "Column1"
                    .Visible = True
                    .FieldName = "strTabName"
                    .ColumnEdit = repButton
                    .OptionsColumn.AllowEdit = True
                    .OptionsColumn.ReadOnly = False
                    .OptionsColumn.AllowFocus = True
                    .OptionsFilter.AllowFilter = False
                    .OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.True
                    .Width = 250
                End With

                With col2
                    .Caption = "Rename Name"
                    .Name = "RenameName"
                    .FieldName = "strRenameTabName"
                    .Visible = False
                    .Width = 100
                End With
                AddHandler gv.InitNewRow, AddressOf repGridColumn_InitNewRow
            Catch ex As Exception
                Log.UpdateLog(ex.Message, "")
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Index 0 is the delete button. After the user confirms, every dtDashboardTab row with the
    ''' focused row's strTabName is marked deleted. Nothing reaches the database here: SaveTabs
    ''' imports only the grid view's current rows, so a deleted tab is simply not written back.
    ''' </summary>
    Private Sub repButton_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        Try
            If e.Button.Index = 0 Then
                Beep()
                Dim Delete As DialogResult
                Dim strDeleteTabName As String
                Dim row As DataRow
                Dim row2 As DataRow

                ' sender is the in-place combo editor, and its late-bound editvalue is the tab
                ' name shown in the warning.
                Delete = System.Windows.Forms.MessageBox.Show("Warning! You are about to Permanently Delete the '" & sender.editvalue & "' tab.  All your panels inside this tab will be removed but not deleted." & vbCrLf & vbCrLf & "Are you sure you want to delete this tab?", "Delete Tab", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)

                If Delete = Windows.Forms.DialogResult.Yes Then
                    ' While a cell is being edited, the editor's Parent is the grid control, which
                    ' gives access to the focused view.
                    Dim grid As DevExpress.XtraGrid.GridControl = CType(sender.Parent, DevExpress.XtraGrid.GridControl)
                    Dim gv As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(grid.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
                    Try
                        '=== tblSMDashboardPanelTab
                        strDeleteTabName = CStr(gv.GetDataRow(gv.FocusedRowHandle)("strTabName"))
                        ' Doubling apostrophes keeps a tab name that contains one a valid literal
                        ' in the Select filter.
                        For Each row In dtDashboardTab.Select("strTabName = '" & strDeleteTabName.Replace("'", "''") & "'")
                            row.Delete()
                        Next
                        '===tblSMDashboardPanelUser
                        With dsTabs.Tables("tblSMDashboardPanelUser")
                            For Each row2 In .Select("strTabName = '" & strDeleteTabName.Replace("'", "''") & "' AND strUserName = '" & _gstrUserName.Replace("'", "''") & "'")
                            Next
                        End With
                        gv.RefreshData()
                        cboDefaultTab.Focus()
                    Catch ex As Exception
                        Log.UpdateLog(ex.Message, "")
                    End Try
                End If
            ElseIf e.Button.Index = 1 Then

            End If
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Gives a new row this user's name and a sort number one above the largest intSort in the
    ''' grid, so it sorts last; for example, existing sorts 1, 2 and 5 give 6. The value 1 set first
    ''' stays if the outer Try fails before the final assignment. A row whose intSort fails CInt,
    ''' such as a null, is logged and skipped in the maximum.
    ''' </summary>
    Private Sub repGridColumn_InitNewRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs)
        Try
            Dim strTabName As String
            Dim intRow As Integer

            sender.SetFocusedRowCellValue("intSort", 1)
            sender.SetFocusedRowCellValue("strUserName", _gstrUserName)

            Dim grid As DevExpress.XtraGrid.GridControl = CType(sender.GridControl, DevExpress.XtraGrid.GridControl)
            Dim gv As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(grid.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
            Dim Sort As Integer = 0

            For intRow = 0 To gv.DataRowCount - 1
                strTabName = gv.GetDataRow(intRow)("strTabName")
                Try
                    If Sort < CInt(gv.GetDataRow(intRow)("intSort")) Then
                        Sort = gv.GetDataRow(intRow)("intSort")
                    End If
                Catch ex As Exception
                    Log.UpdateLog(ex.Message, "")
                End Try
            Next
            sender.SetFocusedRowCellValue("intSort", Sort + 1)
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Refills the list on every entry from the in-memory table in intSort order, so unsaved
    ''' additions, renames and deletions show up. DataTable.Select leaves out rows marked deleted.
    ''' </summary>
    Private Sub cboDefaultTab_Enter(sender As System.Object, e As System.EventArgs) Handles cboDefaultTab.Enter
        Try
            Me.cboDefaultTab.Properties.Items.Clear()
            dsTabs.Tables("tblSMDashboardPanelTab").DefaultView.Sort = "intSort"
            Dim row As DataRow
            For Each row In dsTabs.Tables("tblSMDashboardPanelTab").Select("", "intSort")
                Me.cboDefaultTab.Properties.Items.Add(row("strTabName"))
            Next
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOk_Click(sender As System.Object, e As System.EventArgs) Handles btnOk.Click
        Try
            ' UpdateTabs reads the tabs back from the database, so it has to run after SaveTabs.
            ' SaveTabs logs and shows its own errors, so UpdateTabs runs even when the save failed.
            SaveTabs()
            UpdateTabs()

            Me.Close()
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reads the user's tab names from the database into list, in the order Select returns them.
    ''' Pages whose Text is not in list are removed, a DashboardTab is displayed for each name with
    ''' no page, and SortTabs then orders the strip by list.
    ''' </summary>
    Sub UpdateTabs()
        Dim _ds As New DataSet
        Dim _dtTab As New DataTable
        Dim tabIndex As Integer
        'Store list of tabnames in the infopanel tab control
        Dim maintainedTabs As New List(Of String)
        Dim frmDash As DevExpress.XtraTab.XtraTabControl
        Dim NewTab As New DashboardTab
        Try
            ' Controls.Item returns Nothing if no control has this name; the next line then
            ' throws, and the Catch logs it and closes the form.
            frmDash = Dashboard.Controls.Item("tabDashboard")
            tabIndex = frmDash.SelectedTabPageIndex
            list = New List(Of String)
            _ds = DashboardDatabaseOpen("tblSMDashboardPanelTab", "")
            For Each row As DataRow In _ds.Tables("tblSMDashboardPanelTab").Select("strUserName = '" + _gstrUserName.Replace("'", "''") + "'")
                list.Add(row("strTabName"))
            Next
            'store current tabs in maintainedabs
            For i As Integer = 0 To frmDash.TabPages.Count - 1
                maintainedTabs.Add(frmDash.TabPages(i).Text)
            Next

            'remove any not in the list
            For Each tabName As String In maintainedTabs
                If Not list.Contains(tabName) Then
                    'remove this tab

                    For Each Tab As DevExpress.XtraTab.XtraTabPage In frmDash.TabPages

                        ' Pages are matched by Name minus its first three characters, while
                        ' maintainedTabs was built from Text. For example, Name "tabSales" matches
                        ' "Sales". Exit For is needed because the collection being enumerated was
                        ' just changed.
                        If Tab.Name.Remove(0, 3) = tabName Then
                            frmDash.TabPages.Remove(Tab)
                            Exit For
                        End If

                    Next
                End If
            Next

            'add any in the list that are not maintained
            For Each tabName As String In list
                If Not maintainedTabs.Contains(tabName) Then
                    'add this tab
                    With NewTab
                        .TabName = tabName
                        .Sort = 0
                        .DisplayTab(frmDash)
                    End With
                End If
            Next
            'Sort the tab strip 
            SortTabs(frmDash.TabPages)
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
            Me.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Copies the pages into a separate list so sorting does not touch the live collection, then
    ''' moves each page to its sorted position. For example, with list {A,B,C} and pages C,A,B, the
    ''' indexes 2,0,1 sort to A,B,C, and the moves apply that order.
    ''' </summary>
    Public Sub SortTabs(ByVal sourceTabs As DevExpress.XtraTab.XtraTabPageCollection)
        Dim listOfTabs As New List(Of DevExpress.XtraTab.XtraTabPage)
        For Each Tab As DevExpress.XtraTab.XtraTabPage In sourceTabs
            listOfTabs.Add(Tab)
        Next

        ' List.Sort is not stable, so pages with equal ranks, such as two missing from list, may
        ' come out in either order.
        listOfTabs.Sort(New TabSorter(list))

        For i As Integer = 0 To listOfTabs.Count - 1
            sourceTabs.Move(i, listOfTabs(i))
        Next
    End Sub

    Private Sub btnUp_Click(sender As System.Object, e As System.EventArgs) Handles btnUp.Click
        PanelSort(Me.gvwColumn1, True)
    End Sub

    Private Sub btnDown_Click(sender As System.Object, e As System.EventArgs) Handles btnDown.Click
        PanelSort(Me.gvwColumn1, False)
    End Sub
    ''' <summary>
    ''' Swaps intSort between the focused row and its neighbour above or below; the view's sort then
    ''' swaps them on screen. For example, with A(1) and B(2) and B focused, moving up gives B 1 and
    ''' A 2, and focus moves to handle 0, where B now sits. Moving up stops at handle 0, and moving
    ''' down stops at the last data row.
    ''' </summary>
    Sub PanelSort(ByVal gv As DevExpress.XtraGrid.Views.Grid.GridView, ByVal blnUp As Boolean)
        Dim direction As Integer = 1
        Try
            With gv
                .GridControl.Focus()
                Dim intFocusedRowHandle As Integer = .FocusedRowHandle

                If blnUp = True Then
                    direction = -1
                    If intFocusedRowHandle <= 0 Then Return ' can't move up
                Else
                    If intFocusedRowHandle >= .DataRowCount - 1 Then Return ' can't move down
                End If

                Dim dr1 As DataRow = .GetDataRow(intFocusedRowHandle)
                Dim dr2 As DataRow = .GetDataRow(intFocusedRowHandle + direction)

                Dim temp As Object = dr1("intSort")
                Dim val2 As Object = dr2("intSort")
                'Sort direction
                dr1("intSort") = val2
                dr2("intSort") = temp

                'Keep the row focused
                .FocusedRowHandle = intFocusedRowHandle + direction

                .RefreshData()
                .RefreshRow(.FocusedRowHandle)
            End With
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Ranks pages by the position of their Text in the list passed to New; a name not in the list
    ''' gets IndexOf -1 and sorts before all listed names.
    ''' </summary>
    Public Class TabSorter
        Implements IComparer(Of DevExpress.XtraTab.XtraTabPage)

        Private list As List(Of String)

        Public Sub New(ByVal sortList As List(Of String))
            ' Keeps a reference rather than a copy, so the ranking follows the list as it stands
            ' when Sort runs.
            list = sortList
        End Sub

        Public Function Compare(ByVal tab1 As DevExpress.XtraTab.XtraTabPage, ByVal tab2 As DevExpress.XtraTab.XtraTabPage) As Integer Implements IComparer(Of DevExpress.XtraTab.XtraTabPage).Compare
            Return list.IndexOf(tab1.Text).CompareTo(list.IndexOf(tab2.Text))
        End Function
    End Class

    ''' <summary>
    ''' Deletes this user's tab rows in the database, loads a fresh dataset, and imports the grid
    ''' view's rows into its tab table. Everything up to DashboardDatabaseOpen runs outside the Try,
    ''' so failures there reach btnOk_Click's Catch instead. Renames, cleanup of panel rows and the
    ''' default tab are all applied to _ds, and DashboardDatabaseSave then writes it.
    ''' </summary>
    Public Sub SaveTabs()

        Dim _ds As New DataSet
        Dim _dtTab As New DataTable
        Dim _list As New List(Of String)
        Dim row As DataRow
        Dim cnnDash As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + (My.Application.Info.DirectoryPath + "\Dashboard.ddb"))
        cnnDash.Open()
        ' Runs before DashboardDatabaseOpen, so the dataset loaded next reflects the delete.
        DashboardDatabaseDeleteData(cnnDash, "tblSMDashboardPanelTab", "strUserName = '" + _gstrUserName.Replace("'", "''") + "'")
        cnnDash.Close()


        _ds = DashboardDatabaseOpen("ALL", "")

        _dtTab = _ds.Tables("tblSMDashboardPanelTab")
        Try

            ' ToTable copies the view's current rows only, so rows deleted in the grid are left
            ' out.
            For Each newRow As Object In CType(Me.grdPanelTab.DataSource, DataView).ToTable.Rows
                _dtTab.ImportRow(newRow)
            Next

            Dim NameChange As String
            Dim NewName As String
            ' A row renamed from "Sales" to "Revenue" reads NewName "Revenue" and NameChange
            ' "Sales", so this user's panel rows under "Sales" move to "Revenue". An unrenamed row
            ' has equal values and is skipped.
            For intRow As Integer = 0 To Me.gvwColumn1.DataRowCount - 1
                NewName = Me.gvwColumn1.GetRowCellDisplayText(intRow, Me.gvwColumn1.Columns("strTabName"))
                NameChange = Me.gvwColumn1.GetRowCellDisplayText(intRow, Me.gvwColumn1.Columns("strRenameTabName"))
                If NewName <> NameChange Then
                    For Each row In _ds.Tables("tblSMDashboardPanelUser").Select("strTabName = '" & NameChange.Replace("'", "''") & "' AND strUserName = '" & _gstrUserName.Replace("'", "''") & "'")
                        row("strTabName") = NewName
                    Next
                End If
                'Update default tab here
                If NameChange = cboDefaultTab.Text Then
                    cboDefaultTab.Text = NewName
                End If
            Next

            ' _list holds every tab name left in _dtTab, including other users' rows still in the
            ' table.
            For Each row In _dtTab.Rows
                _list.Add(row("strTabName"))
            Next

            'Remove tab setting from tblSMDashboardPanelUser
            For Each row In _ds.Tables("tblSMDashboardPanelUser").Rows
                ' Panel rows of any user whose tab name matches no tab row are deleted.
                If Not _list.Contains(row("strTabName")) Then
                    row.Delete()
                End If
            Next

            'Save default tab
            Dim dtSetting As DataTable = _ds.Tables("tblSMDashboardSetting")

            ' Only existing settings rows for this user are updated; if there are none, the
            ' default tab is not stored.
            For Each row In dtSetting.Select("strUserName = '" & _gstrUserName.Replace("'", "''") & "'")
                row("strDefaultTabName") = Me.cboDefaultTab.Text
                row("strUserName") = _gstrUserName
            Next

            'save data set to access database
            DashboardDatabaseSave(_ds, "ALL")
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
            ' The error is shown and the method returns normally, so the caller carries on.
            MsgBox("There was an error saving the Tabs." & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.OkOnly, "Error Saving Tabs")
        End Try
    End Sub
End Class
