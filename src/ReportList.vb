' Shows the saved reports in a grid and lets the user edit or delete one through two buttons in a
' fixed left column. On load the form applies the skin, fills dsReportList through
' ReportDatabaseOpen, binds a name-sorted DataView to the grid, builds its columns with
' setGridViewOptions and then attaches the button click handler. Deleting changes only the
' in-memory DataSet, and those changes reach the database only when OK calls ReportDatabaseSave.
' Editing passes the chosen report name through the shared _gstrReport variable to a new
' ReportSetting form.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns

Public Class ReportList
    ''' <summary>
    ''' Holds the tables tblSMReport and tblSMReportFilter; LoadData fills it, the delete button
    ''' changes it in memory, and btnOk_Click writes it back.
    ''' </summary>
    Private dsReportList As DataSet
    ''' <summary>
    ''' In-place editor for the first grid column; setGridViewOptions gives it two buttons, and
    ''' repButton_ButtonClick tells them apart by index.
    ''' </summary>
    Private repReportButton As New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Private Sub Manage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            LookAndFeel.SkinName = _gstrSkin
            LookAndFeel.UseWindowsXPTheme = _gblnXPTheme
            LoadData(True)
            ' The handler is attached once per load and is never removed, so clearing and
            ' re-adding the buttons in setGridViewOptions does not detach it.
            AddHandler repReportButton.ButtonClick, AddressOf repButton_ButtonClick
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub
    Private Sub LoadData(ByVal blnUpdateGridView As Boolean)
        Try
            dsReportList = ReportDatabaseOpen("ALL") 'Fill report table from the database
            ' The empty filter keeps every row, and CurrentRows drops rows marked Deleted, so a
            ' deleted report disappears from the grid once the view refreshes.
            grdReportList.DataSource = New DataView(dsReportList.Tables("tblSMReport"), "", "strReportName Asc", DataViewRowState.CurrentRows)
            ' Columns and editor buttons are rebuilt only when the caller asks for it; otherwise
            ' only the data source is replaced.
            If blnUpdateGridView Then setGridViewOptions(gvwReportList, repReportButton, repReportButton, "Reports")
            SetDataSaved(False)
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the grid layout: it populates the auto columns from the data source, hides them, and
    ''' then adds one button column and three read-only text columns.
    ''' </summary>
    Sub setGridViewOptions(ByVal gv As DevExpress.XtraGrid.Views.Grid.GridView, _
                           ByVal repButton As DevExpress.XtraEditors.Repository.RepositoryItemComboBox, _
                           ByVal repButton2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox, _
                           ByVal strCaption As String)
        Dim gc0 As New DevExpress.XtraGrid.Columns.GridColumn  'New columns
        Dim gc As New DevExpress.XtraGrid.Columns.GridColumn
        Dim gc2 As New DevExpress.XtraGrid.Columns.GridColumn
        Dim gc3 As New DevExpress.XtraGrid.Columns.GridColumn


        Try
            With (gv)
                'Populate all the grid columns
                .PopulateColumns()
                .OptionsCustomization.AllowSort = True
                .OptionsNavigation.EnterMoveNextColumn = True
                .OptionsNavigation.AutoFocusNewRow = True
                'Set grid options
                .OptionsView.ShowGroupPanel = False 'No group panel present
                .OptionsView.ShowIndicator = False  'No left-most blank column
                'Default row appearances
                .Appearance.Empty.BackColor = Color.White 'This does space below the last row and to the right of non-default-width rows 
                .Appearance.Row.BackColor = Color.White  'Setting this to back color so Fixed columns do not inherit white back color
                .Appearance.Row.ForeColor = Color.Black  'Setting this to fore color so that it does not inherit the highlight color from the mouse passing over the grid
                .Appearance.HideSelectionRow.BackColor = Color.White  'Defaults to ORange when tabbing through the row on the last column
                .Appearance.HideSelectionRow.ForeColor = Color.Black
                .Appearance.FocusedRow.Options.UseBackColor = True
                .Appearance.FocusedRow.BackColor = Color.Transparent 'Change focused row color to transparent (so no highlight)
                .Appearance.FocusedRow.ForeColor = Color.Black 'Change focused text color to black (to override the white selected text)
                .Appearance.FocusedCell.Options.UseBackColor = True
                .Appearance.FocusedCell.BackColor = Color.Transparent
                .Appearance.FocusedCell.ForeColor = Color.Black
                .Appearance.HideSelectionRow.Options.UseBackColor = True  'This allows the HideSelectionRow Appearance to take effect
                Dim c As Object
                For Each c In .Columns : c.visible = False : Next

                ' A new combo editor starts with its own dropdown button, and clearing it here
                ' means the Glyph button gets index 0 (edit) and Delete gets index 1.
                If repButton.Buttons.VisibleCount > 0 Then repButton.Buttons.Clear()
                With repButton
                    .Buttons.Add(New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph) With { _
                        .Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, _
                        .IsLeft = True, _
                        .ToolTip = "Edit Report"})
                    .BestFitWidth = -1
                    .Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
                    .Buttons.Add(New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete) With { _
                        .IsLeft = True, _
                        .ToolTip = "Delete Report"})
                End With

                'Add columns
                .Columns.Add(gc0)
                .Columns.Add(gc)
                .Columns.Add(gc2)
                .Columns.Add(gc3)

                With gc0
                    .Caption = " Edit"
                    .Name = "Column0"
                    .Visible = True
                    ' Binding the button column to the report name makes the editor's value that
                    ' name, which the click handler reads back.
                    .FieldName = "strReportName"
                    .ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                    .ColumnEdit = repButton
                    .OptionsColumn.AllowEdit = True
                    .OptionsColumn.ReadOnly = False
                    .OptionsColumn.AllowFocus = True
                    .OptionsColumn.AllowSort = False ' when sort is enable, the height will be expanded
                    .OptionsColumn.AllowMove = False
                    .OptionsFilter.AllowFilter = False
                    ' White text on the white row background hides the name, so only the buttons
                    ' are visible in this column.
                    .AppearanceCell.ForeColor = Color.White
                    .AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
                    .Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
                    ' The width is fixed per skin (34, 37 or 40 pixels) so the two buttons fit,
                    ' and min and max are equal so the user cannot resize the column.
                    If _gstrSkin = "braneTra Blue" Then
                        .MinWidth = 34 : .MaxWidth = 34 : .Width = 34
                    ElseIf _gstrSkin = "Blend" Or _gstrSkin = "Office Silver" Then
                        .MinWidth = 37 : .MaxWidth = 37 : .Width = 37
                    Else
                        .MinWidth = 40 : .MaxWidth = 40 : .Width = 40
                    End If
                End With

                With gc
                    .Caption = "Report Name"
                    .Name = "strReportName"
                    .Visible = True
                    .FieldName = "strReportName"
                    ' Matches the DataView's own ascending sort on strReportName.
                    .SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
                    .OptionsColumn.AllowEdit = False
                    .OptionsColumn.ReadOnly = True
                    ' Only the button column can take focus, so keyboard navigation stays on the
                    ' buttons.
                    .OptionsColumn.AllowFocus = False
                    .OptionsFilter.AllowFilter = False
                    .Width = 150
                End With

                With gc2
                    .Caption = "Report Description"
                    .Name = "strDescription"
                    .Visible = True
                    .FieldName = "strDescription"
                    .OptionsColumn.AllowEdit = False
                    .OptionsColumn.ReadOnly = True
                    .OptionsColumn.AllowFocus = False
                    .OptionsFilter.AllowFilter = False
                    .Width = 350
                End With
                With gc3
                    .Caption = "Group"
                    .Name = "strGroup"
                    .Visible = True
                    .FieldName = "strGroup"
                    .OptionsColumn.AllowEdit = False
                    .OptionsColumn.ReadOnly = True
                    .OptionsColumn.AllowFocus = False
                    .OptionsFilter.AllowFilter = False
                    .Width = 100
                End With
            End With
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try

    End Sub
    ''' <summary>
    ''' The sender is the grid's in-place combo editor, whose Parent is the GridControl that hosts
    ''' it.
    ''' </summary>
    Private Sub repButton_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        Dim frmRS As ReportSetting
        Dim gcReportList As DevExpress.XtraGrid.GridControl
        Dim gvReportList As DevExpress.XtraGrid.Views.Grid.GridView
        Try
            If e.Button.Index = 0 Then
                If e.Button.Index = 0 Then
                    gcReportList = sender.Parent
                    gvReportList = TryCast(gcReportList.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
                    ' The name is stored in the shared variable before the form closes, so the
                    ' ReportSetting form created next can read it.
                    _gstrReport = gvReportList.EditingValue
                    _gblnSystemReport = True
                    Me.Close()
                    frmRS = New ReportSetting
                    frmRS.Show()
                End If
            ElseIf e.Button.Index = 1 Then
                Beep()
                'Ask if deletion is valid
                If MessageBox.Show("Warning! You are about to Permanently Delete the '" & sender.editvalue & "' report.  All your settings for this report will be lost if you delete it." & _
                                vbCrLf & vbCrLf & "Are you sure you want to delete this Report?", "Delete Report", _
                                 MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    gcReportList = sender.Parent
                    gvReportList = TryCast(gcReportList.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
                    Try
                        ' The name comes from the focused row's data rather than from the editor
                        ' text.
                        _gstrReport = gvReportList.GetDataRow(gvReportList.FocusedRowHandle)("strReportName")
                        'delete the report just selected - note, modifies dsReports without saving to the database yet...
                        Dim dr As DataRow
                        ' Single quotes are doubled for the DataTable.Select expression, so a name
                        ' like Bob's becomes 'Bob''s'; matching the current user as well leaves
                        ' other users' reports with the same name untouched.
                        For Each dr In dsReportList.Tables("tblSMReport").Select("strReportName = '" & Replace(_gstrReport, "'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                            ' Delete only marks the row; it is removed from the database when
                            ' btnOk_Click saves the DataSet.
                            dr.Delete()
                            Exit For   'Probably redundant
                        Next
                        'Filters too
                        For Each dr In dsReportList.Tables("tblSMReportFilter").Select("strReportName = '" & Replace(_gstrReport, "'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                            dr.Delete()
                        Next
                        ' Re-reads the DataView so the row that is now marked Deleted drops out of
                        ' the grid.
                        gvReportList.RefreshData()
                    Catch ex As Exception
                        UpdateLog(ex.Message, "")
                    End Try

                End If
            End If
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Closes without saving, so deletions made in dsReportList are never written to the database.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves every pending change, then reloads and refreshes each open form whose Name matches
    ''' ReportManager so it shows the saved state.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ReportDatabaseSave(dsReportList, "ALL")
            Dim blnFound As Boolean = False
            Dim frmRM As Form = Nothing
            ' The ReportManager instance is used only for its Name, which is compared against the
            ' open forms.
            frmRM = ReportManager
            Dim frmS As Form
            'Find if Reports is already open
            For Each frmS In My.Application.OpenForms
                If frmS.Name = frmRM.Name Then
                    Dim fm As ReportManager = frmS
                    ' Reloads from the database after the save, so the manager sees deletions that
                    ' have already been applied rather than a copy of this form's data.
                    fm.ds = ReportDatabaseOpen("ALL")
                    fm.RefreshReports()
                    blnFound = True
                End If
            Next

            Me.Close()
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try


    End Sub

    Private Sub btnAddNewReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewReport.Click
        Try
            grdReportList.Focus()
            Me.Close()

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

End Class
