' Loads one report's saved settings and its filter rows from the report dataset, shows them on the
' form, and keeps the filter grid's editors matched to the row being edited. Load opens the
' dataset, then GetReportSettingData fills the header fields and binds the filter grid, and only
' then are the grid and combo handlers attached. A change of data source sets blnQueryUpdate, and
' the next entry into the filter grid uses it to reload the column list from the query. Closing
' offers to save, then reloads and refreshes an open ReportManager window.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Views.Base
Imports System.ComponentModel
Partial Public Class ReportSetting
    Inherits _base

    ''' <summary>
    ''' The dataset has to be opened before GetReportSettingData, which reads dsReport.
    ''' SetDirtyEvent comes after the fields are filled, and IsDirty is then cleared, so the form
    ''' starts out as unmodified.
    ''' </summary>
    Public Sub ReportSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _gblnNewReport = False
        Try
            LookAndFeel.SkinName = _gstrSkin
            LookAndFeel.UseWindowsXPTheme = _gblnXPTheme
            dsReport = DashboardData.ReportDatabaseOpen("ALL")
            GetReportSettingData()
            AddHandler gvwFilter.InitNewRow, AddressOf repGridFilter_InitNewRow
            AddHandler gvwFilter.FocusedRowChanged, AddressOf repGridFilter_FocusedRowChanged
            AddHandler gvwFilter.CellValueChanged, AddressOf repGridFilter_CellValueChanged
            AddHandler repColumnComboBox.ButtonClick, AddressOf repColumnComboBox_ButtonClick
            AddHandler repColumnComboBox.SelectedIndexChanged, AddressOf repColumnComboBox_SelectedIndexChanged
            AddHandler repDataTypeComboBox.SelectedIndexChanged, AddressOf repDataTypeComboBox_SelectedIndexChanged
            ' The tab control is made 18 narrower and 100 shorter than the form, so an 800x600
            ' form gives 782x500. Anchoring it on all four sides keeps those margins when the form
            ' is resized.
            tabReportSetting.Size = New System.Drawing.Size((Me.Size.Width - 18), (Me.Size.Height - 100))
            tabReportSetting.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
            SetDirtyEvent(Me)
            IsDirty = False
            SetDataSaved(False)
            ' The flag is cleared before the new-report handler runs, so a later load does not
            ' start another new report.
            If _gblnAddNewReport = True Then
                _gblnAddNewReport = False
                btnNew_ItemClick(Nothing, Nothing)
            End If
        Catch ex As Exception
            ' On any failure the message is logged and the form stays open with whatever was
            ' loaded before the error.
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the header fields from the first tblSMReport row whose report name and user name
    ''' match. If no row matches, the fields keep their current values.
    ''' </summary>
    Public Sub GetReportSettingData()
        Dim m_rs As DataSet = New DataSet
        Dim strReport As String
        Dim row As DataRow
        Me.Text = "Report Settings - [" + _gstrReport + "]"
        Try
            ' Single quotes are doubled so that names such as O'Brien stay valid inside the
            ' DataTable filter expression, giving 'O''Brien'.
            For Each row In dsReport.Tables("tblSMReport").Select("strReportName = '" & Replace(_gstrReport, "'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                txtReportName.Text = row("strReportName").ToString
                cboGroup.Text = row("strGroup").ToString
                txtDescription.Text = row("strDescription").ToString
                cboDataSource.Text = row("strDatasource").ToString
                cboConnectionName.Text = row("strConnectionName").ToString
                txtDateModified.Text = row("dtmDateModified").ToString
                txtSize.Text = row("strSize").ToString
                strReport = txtReportName.Text
                Me.pstrConnection = row("strConnectionName")
                Me.pstrDataSource = row("strDataSource")
                Exit For
            Next
            ' Filter rows are selected by report name only, not by user, and are ordered by
            ' intSort.
            Me.grdFilter.DataSource = New DataView(dsReport.Tables("tblSMReportFilter"), "strReportName = '" & Replace(_gstrReport, "'", "''") & "'", "intSort Asc", DataViewRowState.CurrentRows)
            setGridFilterOptions()
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' The save prompt appears only when there are unsaved edits and a report name exists.
    ''' Answering Yes runs the same path as the Save button.
    ''' </summary>
    Private Sub ReportSetting_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If IsDirty = True AndAlso txtReportName.Text <> "" Then
                If MessageBox.Show("Do you want to save your changes to the Report Settings?", "Save Report Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    btnSave_ItemClick(Nothing, Nothing)
                End If
            End If
            Dim blnIsOpen As Boolean = False
            Dim fLoadOpen As ReportManager = Nothing
            ' The default ReportManager instance supplies the form name to look for among the open
            ' forms. A matching open form gets a freshly loaded dataset and refreshes its report
            ' list.
            fLoadOpen = ReportManager
            For Each f As Form In My.Application.OpenForms
                If f.Name = fLoadOpen.Name Then
                    fLoadOpen = f
                    fLoadOpen.ds = DashboardData.ReportDatabaseOpen("ALL")
                    fLoadOpen.RefreshReports()
                    blnIsOpen = True
                End If
            Next
            _gblnSystemReport = False
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub cboDataSource_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboDataSource.ButtonPressed
        ' The popup is opened on button press, focus entry and mouse down, and the IsPopupOpen
        ' check stops an already open popup from being shown again.
        If Not Me.cboDataSource.IsPopupOpen Then Me.cboDataSource.ShowPopup()
    End Sub
    Private Sub cboDataSource_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDataSource.Enter
        If Not Me.cboDataSource.IsPopupOpen Then Me.cboDataSource.ShowPopup()
    End Sub
    Private Sub cboDataSource_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboDataSource.MouseDown
        If Not Me.cboDataSource.IsPopupOpen Then Me.cboDataSource.ShowPopup()
    End Sub
    Private Sub cboDataSource_QueryPopUp(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cboDataSource.QueryPopUp
        ' The popup is 4 pixels narrower than the combo and 300 pixels shorter than the form.
        Me.cboDataSource.Properties.PopupFormSize = New Drawing.Size(Me.cboDataSource.Width - 4, Me.Height - 300)
    End Sub
    Private Sub cboDataSource_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDataSource.EditValueChanged
        Try
            ' Marks the column list as stale. grdFilter_Enter reads this flag and clears it when
            ' it reloads the columns.
            blnQueryUpdate = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets up the filter grid so that new rows are typed at the bottom, focus moves to a new row,
    ''' and Enter moves to the next column.
    ''' </summary>
    Public Sub setGridFilterOptions()
        With Me.gvwFilter
            Try
                .OptionsNavigation.EnterMoveNextColumn = True
                .OptionsNavigation.AutoFocusNewRow = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.ShowIndicator = False
                .OptionsView.NewItemRowPosition = NewItemRowPosition.Bottom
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
                .Appearance.EvenRow.BackColor = Color.FromArgb(240, 255, 255)
                .Appearance.OddRow.BackColor = Color.FromArgb(240, 255, 255)
                .Appearance.HorzLine.BackColor = Color.LightGray
                .Appearance.VertLine.BackColor = Color.LightGray
                .VertScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Auto
                .Appearance.Row.ForeColor = System.Drawing.Color.Black
                ' Sorting, filtering and column moving are turned off so the rows stay in the
                ' intSort order set by the DataView.
                .OptionsCustomization.AllowSort = False
                .OptionsCustomization.AllowColumnMoving = False
                .OptionsCustomization.AllowColumnResizing = True
                .OptionsCustomization.AllowFilter = False
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                UpdateLog(ex.Message, "")
            End Try
        End With
    End Sub

    ''' <summary>
    ''' The four required fields are checked in order. At the first empty one the user hears a beep,
    ''' gets a message and is sent to that field, and Exit Try skips the rebinding and the column
    ''' reload.
    ''' </summary>
    Private Sub grdFilter_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdFilter.Enter
        Dim objColumn As ColumnList
        Try
            If txtReportName.Text.Length = 0 Then
                Beep()
                MsgBox("You must enter a Report Name first.", MsgBoxStyle.OkOnly, "Report Name Required")
                txtReportName.Focus()
                Exit Try
            End If
            If cboConnectionName.Text.Length = 0 Then
                Beep()
                MsgBox("You must select a Connection first.", MsgBoxStyle.OkOnly, "Select Connection")
                cboConnectionName.Focus()
                Exit Try
            End If
            If cboGroup.Text.Length = 0 Then
                Beep()
                MsgBox("You must select a Report Group first.", MsgBoxStyle.OkOnly, "Select Group")
                cboGroup.Focus()
                Exit Try
            End If
            If cboDataSource.Text.Length = 0 Then
                Beep()
                MsgBox("You must enter a valid Query first.", MsgBoxStyle.OkOnly, "Enter Query")
                cboDataSource.Focus()
                Exit Try
            End If
            ' Assigning a new DataSource can mark the form dirty, so IsDirty is saved and restored
            ' around it. The view uses the current text box name, which may differ from the name
            ' the form was loaded with.
            blnDirty = IsDirty
            grdFilter.DataSource = New DataView(dsReport.Tables("tblSMReportFilter"), "strReportName = '" & Replace(txtReportName.Text, "'", "''") & "'", "intSort Asc", DataViewRowState.CurrentRows)
            IsDirty = blnDirty
            Me.Cursor = Cursors.WaitCursor
            ' The flag is cleared before GetColumnNameList runs. If that call throws, the columns
            ' are not fetched again until the data source changes.
            If blnQueryUpdate = True Then
                blnQueryUpdate = False
                Dim columnList As List(Of DashboardLoad.ColumnList) = DashboardLoad.GetColumnNameList(Me.cboDataSource.EditValue, Me.cboConnectionName.EditValue)
                With repColumnComboBox
                    .Items.Clear()
                    For Each objColumn In columnList
                        .Items.Add(objColumn.ColumnName)
                    Next
                End With
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Fills a new filter row with defaults (Text type, "=" condition, "And" join) and gives it an
    ''' intSort one above the highest existing value. A blank intSort counts as 1.
    ''' </summary>
    Private Sub repGridFilter_InitNewRow(ByVal sender As Object, ByVal e As InitNewRowEventArgs)
        Dim View As ColumnView = CType(sender, ColumnView)
        Dim obj As Object
        Dim arlSort As ArrayList
        Dim intRow As Integer
        Dim intTotalRow As Integer
        Dim m As Integer
        Try
            View.SetRowCellValue(View.FocusedRowHandle, "strReportName", txtReportName.Text)
            View.SetRowCellValue(View.FocusedRowHandle, "strDataType", "Text")
            View.SetRowCellValue(View.FocusedRowHandle, "strCondition", "=")
            View.SetRowCellValue(View.FocusedRowHandle, "strJoin", "And")
            arlSort = New ArrayList
            intTotalRow = Me.gvwFilter.DataRowCount
            For intRow = 0 To intTotalRow - 1
                obj = Me.gvwFilter.GetRowCellValue(intRow, Me.gvwFilter.Columns.ColumnByFieldName("intSort"))
                If Convert.ToString(obj).Length = 0 Then
                    arlSort.Add(Convert.ToInt16(1))
                Else
                    m = Convert.ToInt16(obj)
                    arlSort.Add(Convert.ToInt16(obj))
                End If
                obj = Me.gvwFilter.GetRowCellValue(intRow, Me.gvwFilter.Columns.ColumnByFieldName("strColumn"))
            Next
            ' Example: sorts 3, 1, 2 become 1, 2, 3, the last item is 3, so the new row gets 4.
            ' With no existing data rows, index -1 throws and the catch sets intSort to 1.
            arlSort.Sort()
            m = arlSort(intTotalRow - 1) + 1
            View.SetRowCellValue(View.FocusedRowHandle, "intSort", m)
        Catch ex As Exception
            UpdateLog(ex.Message, "")
            View.SetFocusedRowCellValue("intSort", 1)
        End Try
    End Sub
    ''' <summary>
    ''' Remembers the view in _View and reloads the condition dropdown for the focused row's data
    ''' type, using Text when the cell is Nothing.
    ''' </summary>
    Public Sub repGridFilter_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs)
        Try
            Me._View = CType(sender, DevExpress.XtraGrid.Views.Base.ColumnView)
            Dim strDataType As String
            strDataType = "Text"
            strDataType = Me._View.GetFocusedRowCellValue("strDataType")
            If strDataType Is Nothing Then strDataType = "Text"
            With Me.repConditionComboBox
                .Items.Clear()
                .Items.AddRange(FilterConditionList(strDataType))
            End With
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Acts only when the data type column changes. It rebuilds the condition list for the new type
    ''' and resets the row's condition so it is valid for that type.
    ''' </summary>
    Public Sub repGridFilter_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        Try
            If e.Column.FieldName <> "strDataType" Then Exit Sub
            Dim strDataType As String
            Me._View = CType(sender, DevExpress.XtraGrid.Views.Base.ColumnView)
            strDataType = "Text"
            strDataType = Me._View.GetFocusedRowCellValue("strDataType")
            If strDataType Is Nothing Then strDataType = "Text"
            With Me.repConditionComboBox
                .Items.Clear()
                .Items.AddRange(FilterConditionList(strDataType))
            End With
            ' Date rows default to "All Dates", and every other type defaults to "=", the same
            ' value InitNewRow gives to Text rows. LayoutChanged redraws the row so the new
            ' condition shows.
            If strDataType = "Date" Then
                Me._View.SetRowCellValue(Me._View.FocusedRowHandle, "strCondition", "All Dates")
                Me._View.LayoutChanged()
            Else
                Me._View.SetRowCellValue(Me._View.FocusedRowHandle, "strCondition", "=")
                Me._View.LayoutChanged()
            End If
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub
End Class
