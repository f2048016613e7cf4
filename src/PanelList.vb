' Shows a dialog that lists dashboard panels in a grid and lets the user open a panel's settings,
' delete a panel with its related rows, start a new panel, or import downloaded panels. On load
' the form applies the shared skin, fills a DataSet from DashboardData, binds a sorted view of the
' panel table to the grid and builds the columns. A combo-box repository item supplies Edit and
' Delete buttons in the first column. Deletions only mark rows in the in-memory DataSet, and
' nothing reaches the database until OK passes that same DataSet to DashboardDatabaseSave.
' Editing, double-clicking and adding close this form and hand off to another form through shared
' DashboardData fields.
Imports DevExpress
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports System.Data.OleDb

Public Class PanelList
    Inherits _base

    ''' <summary>
    ''' Holds every table loaded by LoadData. The grid view, the delete handler and the OK save all
    ''' work on this one instance, so replacing it discards deletions that have not been saved.
    ''' </summary>
    Dim dsPanelList As DataSet
    ''' <summary>
    ''' Editor placed in the first grid column. setGridViewOptions rebuilds its button list, and
    ''' Manage_Load routes its ButtonClick to repButton_ButtonClick.
    ''' </summary>
    Private repPanelButton As New RepositoryItemComboBox

    ''' <summary>
    ''' Runs when the form loads. The skin is applied before the grid is built because
    ''' setGridViewOptions picks the edit column width from the same skin name.
    ''' </summary>
    Private Sub Manage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            LookAndFeel.SkinName = DashboardLoad._gstrSkin
            LookAndFeel.UseWindowsXPTheme = DashboardLoad._gblnXPTheme

            LoadData(True)
            ' The handler is attached after LoadData has built the buttons. Attaching it a second
            ' time would run the edit or delete path twice per click.
            AddHandler repPanelButton.ButtonClick, New DevExpress.XtraEditors.Controls.ButtonPressedEventHandler(AddressOf repButton_ButtonClick)
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Reloads all panel data and rebinds the grid. Pass True only when the columns also need
    ''' building, as on load; the download path passes False to keep the existing columns.
    ''' </summary>
    Private Sub LoadData(ByVal blnUpdateGridView As Boolean)
        Try
            dsPanelList = DashboardData.DashboardDatabaseOpen("ALL", "")
            ' The view shows current rows only, so rows marked deleted drop out of the grid at
            ' once. It sorts by panel name ascending and applies no row filter.
            grdPanelList.DataSource = New System.Data.DataView(dsPanelList.Tables("tblSMDashboardPanel"), "", "strPanelName Asc", DataViewRowState.CurrentRows)
            If blnUpdateGridView Then
                setGridViewOptions(gvwPanelList, repPanelButton, repPanelButton, "Dashboard Panels")
            End If
            ' Marks freshly loaded data as not needing a dashboard reload; only the delete handler
            ' sets the flag back to True.
            Dirty.SetDataSaved(False)
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub
    Public Sub setGridViewOptions(ByVal gv As GridView, ByVal repButton As DevExpress.XtraEditors.Repository.RepositoryItemComboBox, ByVal repButton2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox, ByVal strCaption As String)
        Dim SearchColumn As New GridColumn
        Dim gcPanelName As New GridColumn
        Dim gcPanelCaption As New GridColumn
        Dim gcPanelType As New GridColumn
        Dim gcPanelClass As New GridColumn
        Dim gcPanelStyle As New GridColumn
        Dim gcPanelConnection As New GridColumn
        Try
            With gv
                'Build base GridView formatting
                .PopulateColumns()
                .OptionsCustomization.AllowSort = True
                .OptionsNavigation.EnterMoveNextColumn = True
                .OptionsNavigation.AutoFocusNewRow = True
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

                ' PopulateColumns creates a column per data field. Hiding them all, rather than
                ' removing them, keeps the fields bound while only the hand-built columns below
                ' are displayed.
                For Each column In .Columns
                    column.visible = False
                Next

                ' Clearing first keeps the button indexes at 0 for Edit and 1 for Delete, which
                ' repButton_ButtonClick relies on. Without it, a second call would append more
                ' buttons after the old ones.
                If repButton.Buttons.VisibleCount > 0 Then
                    repButton.Buttons.Clear()
                End If

                With repButton
                    ' Added first, this glyph button gets index 0, which the click handler treats
                    ' as Edit.
                    Dim RepEditButtonEdit As New DevExpress.XtraEditors.Controls.EditorButton(ButtonPredefines.Glyph)
                    RepEditButtonEdit.Kind = ButtonPredefines.Glyph
                    RepEditButtonEdit.IsLeft = True
                    RepEditButtonEdit.ToolTip = "Edit Panel"
                    repButton.Buttons.Add(RepEditButtonEdit)

                    'We need to set this to -1, otherwise the width will be fixed
                    'This has to do with the button and the value editor together in the one column
                    'This feature is the same as a datetime column that has a button and a calendar showing in the column
                    repButton.BestFitWidth = -1
                    'Set the vertical alignment of the button text
                    repButton.Appearance.TextOptions.VAlignment = VertAlignment.Center
                    ' Added second, this button gets index 1, which the click handler treats as
                    ' Delete.
                    Dim RepDeleteButtonEdit As New DevExpress.XtraEditors.Controls.EditorButton(ButtonPredefines.Combo)
                    RepDeleteButtonEdit.IsLeft = True
                    RepDeleteButtonEdit.ToolTip = "Delete Panel"
                    repButton.Buttons.Add(RepDeleteButtonEdit)
                End With

                ' Columns are shown in this order, and the first one is also pinned to the left
                ' below.
                .Columns.Add(SearchColumn)
                .Columns.Add(gcPanelName)
                .Columns.Add(gcPanelCaption)
                .Columns.Add(gcPanelType)
                .Columns.Add(gcPanelClass)
                .Columns.Add(gcPanelStyle)
                .Columns.Add(gcPanelConnection)

                'Add Panel Edit Button
                With SearchColumn
                    .Caption = " Edit"
                    .Name = "Column0"
                    .Visible = True
                    ' Binding the button column to the panel name makes the editor's value the
                    ' panel name that the edit and delete handlers read.
                    .FieldName = "strPanelName"
                    .ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
                    .ColumnEdit = repButton
                    .OptionsColumn.AllowEdit = True
                    .OptionsColumn.ReadOnly = False
                    .OptionsColumn.AllowFocus = True
                    .OptionsColumn.AllowSort = DefaultBoolean.True
                    .OptionsColumn.AllowMove = False
                    .OptionsFilter.AllowFilter = False
                    ' White text on the white row background set above keeps the panel name in
                    ' this column from showing, so only the buttons are visible.
                    .AppearanceCell.ForeColor = Color.White
                    .AppearanceHeader.TextOptions.VAlignment = VertAlignment.Center
                    .Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
                    ' Width is fixed per skin so the two buttons fit: 34 for the first named skin,
                    ' 37 for Blend or Office Silver, and 40 for any other skin. Setting Min, Max
                    ' and Width equal stops the user from resizing the column.
                    If DashboardLoad._gstrSkin = "braneTra Blue" Then
                        .MinWidth = 34
                        .MaxWidth = 34
                        .Width = 34
                    ElseIf DashboardLoad._gstrSkin = "Blend" Or DashboardLoad._gstrSkin = "Office Silver" Then
                        .MinWidth = 37
                        .MaxWidth = 37
                        .Width = 37
                    Else
                        .MinWidth = 40
                        .MaxWidth = 40
                        .Width = 40
                    End If
                End With
                'Add Panel Name
                With gcPanelName
                    .Caption = "Panel Name"
                    .Name = "strPanelName"
                    .Visible = True
                    .FieldName = "strPanelName"
                    ' This ascending sort matches the DataView sort set in LoadData.
                    .SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
                    ' Data columns are read-only and cannot take focus, so keyboard focus and
                    ' editing stay on the button column.
                    .OptionsColumn.AllowEdit = False
                    .OptionsColumn.ReadOnly = True
                    .OptionsColumn.AllowFocus = False
                    .OptionsFilter.AllowFilter = False
                    .Width = 250
                End With
                'Add Panel Caption
                With gcPanelCaption
                    .Caption = "Panel Caption"
                    .Name = "strCaption"
                    .Visible = True
                    .FieldName = "strCaption"
                    .OptionsColumn.AllowEdit = False
                    .OptionsColumn.ReadOnly = True
                    .OptionsColumn.AllowFocus = False
                    .OptionsFilter.AllowFilter = False
                    .Width = 250
                End With
                'Add Panel Type
                With gcPanelType
                    .Caption = "Owner"
                    .Name = "strPanelType"
                    .Visible = True
                    .FieldName = "strPanelType"
                    .OptionsColumn.AllowEdit = False
                    .OptionsColumn.ReadOnly = True
                    .OptionsColumn.AllowFocus = False
                    .OptionsFilter.AllowFilter = False
                    .Width = 80
                End With
                'Add Panel Class
                With gcPanelClass
                    .Caption = "Class"
                    .Name = "strClass"
                    .Visible = True
                    .FieldName = "strClass"
                    .OptionsColumn.AllowEdit = False
                    .OptionsColumn.ReadOnly = True
                    .OptionsColumn.AllowFocus = False
                    .OptionsFilter.AllowFilter = False
                    .Width = 60
                End With
                'Add Panel Style
                With gcPanelStyle
                    .Caption = "Style"
                    .Name = "strStyle"
                    .Visible = True
                    .FieldName = "strStyle"
                    .OptionsColumn.AllowEdit = False
                    .OptionsColumn.ReadOnly = True
                    .OptionsColumn.AllowFocus = False
                    .OptionsFilter.AllowFilter = False
                    .Width = 40
                End With
                'Add Panel Connection
                With gcPanelConnection
                    .Caption = "Connection"
                    .Name = "strConnectionName"
                    .Visible = True
                    .FieldName = "strConnectionName"
                    .OptionsColumn.AllowEdit = False
                    .OptionsColumn.ReadOnly = True
                    .OptionsColumn.AllowFocus = False
                    .OptionsFilter.AllowFilter = False
                    .Width = 80
                End With
            End With
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Handles both editor buttons by index: 0 stores the panel name and opens PanelSetting, and 1
    ''' deletes the panel after confirmation. The sender is the in-place editor, whose Parent is the
    ''' hosting GridControl; that is how the focused view and row are found.
    ''' </summary>
    Private Sub repButton_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)

        Try
            'edit selected item
            If e.Button.Index = 0 Then
                If e.Button.Index = 0 Then
                    Dim g As DevExpress.XtraGrid.GridControl = CType(sender.Parent, GridControl)
                    Dim v As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(g.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
                    ' EditingValue is the panel name bound to the button column. It reaches
                    ' PanelSetting through the shared field, together with the system-panel flag.
                    DashboardData._gstrPanel = v.EditingValue
                    DashboardData._gblnSystemPanel = True
                    ' This form closes before PanelSetting is shown, so any deletions not yet
                    ' saved in dsPanelList are dropped.
                    Me.Close()
                    Dim newPanel As New PanelSetting
                    newPanel.Show()
                End If
            ElseIf e.Button.Index = 1 Then
                Beep()
                ' Button2 as the default makes No the preselected answer, so pressing Enter does
                ' not delete.
                If MessageBox.Show(("Warning! You are about to Permanently Delete the '" & sender.editvalue & "' panel.  All your settings for this panel will be lost if you delete it." & ControlChars.CrLf _
                & ControlChars.CrLf _
                & "Are you sure you want to delete this panel?"), "Delete Panel", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
                    Dim g As GridControl = CType(sender.Parent, GridControl)
                    Dim v As GridView = TryCast(g.FocusedView, GridView)

                    Try
                        ' The name is read from the focused data row rather than from the editor
                        ' value.
                        DashboardData._gstrPanel = v.GetDataRow(v.FocusedRowHandle).Item("strPanelName")
                        ' Doubling single quotes escapes them in DataTable.Select syntax, so a
                        ' name such as Q1's Sales becomes 'Q1''s Sales'. The user-name condition
                        ' limits matches to the current user's rows.
                        Dim strFilter As String = "strPanelName = '" & Replace(DashboardData._gstrPanel, "'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'"

                        ' Only the first matching panel row is deleted. Delete marks it for
                        ' removal on save, and the current-rows view hides it.
                        For Each row As DataRow In dsPanelList.Tables("tblSMDashboardPanel").Select(strFilter)
                            row.Delete()
                            Exit For
                        Next
                        'UserPanel
                        For Each row As DataRow In dsPanelList.Tables("tblSMDashboardPanelUser").Select(strFilter)
                            row.Delete()
                            Dirty.SetDataSaved(True)
                            Exit For
                        Next

                        'PanelColumn
                        For Each row As DataRow In dsPanelList.Tables("tblSMDashboardPanelColumn").Select(strFilter)
                            row.Delete()
                        Next

                        'Panel Layout
                        For Each row As DataRow In dsPanelList.Tables("tblSMDashboardPanelFormat").Select(strFilter)
                            row.Delete()
                        Next
                        ' Refreshing lets the view drop the rows just marked deleted.
                        v.RefreshData()
                    Catch ex As Exception
                        Log.UpdateLog(ex.Message, "")
                    End Try

                End If
            End If
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Closing without saving discards any deletions made in this dialog.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Saves the whole DataSet, including rows marked deleted. The dashboard is cleared and
    ''' reloaded only when a deletion has set the flag. On error the message is logged and shown,
    ''' and the form stays open.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            DashboardData.DashboardDatabaseSave(dsPanelList, "ALL")
            If Dirty.IsDataSaved = True Then
                DashboardLoad.DashboardClear()
                DashboardLoad.LoadDashboard("Dashboard_Load_All", "")
            End If
            Me.Close()
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Works like the Edit button: the value in the focused row's first data column is passed on as
    ''' the panel name. TopMost keeps the settings form above other windows.
    ''' </summary>
    Private Sub gvwColumn1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gvwPanelList.DoubleClick
        Try
            Dim pnlviewname As String
            Dim view As DevExpress.XtraGrid.Views.Grid.GridView
            view = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
            ' The sender is late-bound here; a sender that is not a GridView leaves view as
            ' Nothing, and reading FocusedRowHandle then throws into the Catch.
            pnlviewname = sender.GetDataRow(view.FocusedRowHandle).Item(0)
            DashboardData._gstrPanel = pnlviewname
            DashboardData._gblnSystemPanel = True
            Me.Close()
            Dim newPanel As New PanelSetting
            newPanel.Show()
            newPanel.TopMost = True
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Looks through the open forms for one named Dashboard and calls its new-item handler
    ''' late-bound, with no sender or event arguments. It stops at the first match and closes this
    ''' form whether or not one was found.
    ''' </summary>
    Private Sub btnAddNewPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewPanel.Click
        Try
            Me.grdPanelList.Focus()
            For Each frm In My.Application.OpenForms
                If frm.Name Is "Dashboard" Then
                    frm.btnNew_ItemClick(Nothing, Nothing)
                    Exit For
                End If
            Next
            Me.Close()
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Asks first, then gets the machine's MAC address and builds the download web-service client
    ''' with the configured credentials, showing a wait dialog meanwhile. A service-reported
    ''' exception or an inactive account ends the method with a message. Otherwise, any returned
    ''' panel rows are imported.
    ''' </summary>
    Private Sub btnDownloadPanels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownloadPanels.Click
        Try
            Me.grdPanelList.Focus()
            If MessageBox.Show("Would you like to download the latest panels from iGuide?", "Download Panels", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
                Dim wait As DevExpress.Utils.WaitDialogForm = Nothing
                Try
                    Dim strmacAddress As String
                    strmacAddress = DashboardLoad.GetMacAddress()

                    wait = New DevExpress.Utils.WaitDialogForm("Please wait...", "Connecting to iGuide", New Size(200, 60))
                    Dim dbservice As New iGuide.WebService.DashBoardWS(Configuration.User, Configuration.Password, strmacAddress, True)
                    wait.Close()
                    If dbservice.DashboardEntities.HasException Then
                        MessageBox.Show(dbservice.DashboardEntities.GetException, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    If dbservice.DashboardEntities.UserInactive Then
                        MessageBox.Show("Your user account had been deactivated." & vbNewLine & vbNewLine & _
                                        "Please contact braneTra at 555.010.0199", "Account Deactivated", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    Else
                        If dbservice.DashboardEntities.Panels.Rows.Count > 0 Then

                            Dim panel As DashboardPanel = New DashboardPanel
                            panel.ImportDownloadedPanel(dbservice.DashboardEntities.Panels)
                            ' Reloading replaces dsPanelList, so deletions made before the
                            ' download and not yet saved are dropped. Passing False keeps the
                            ' existing grid columns.
                            LoadData(False)
                        Else
                            MessageBox.Show("There are no new panels to download.", "No Panels Found", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If

                Catch ex As Exception
                    Log.UpdateLog(ex.Message, "")
                Finally
                    ' Runs on every exit, so the wait dialog also closes when the service
                    ' constructor throws before the earlier Close.
                    If wait IsNot Nothing Then wait.Close()
                End Try
            End If
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

End Class
