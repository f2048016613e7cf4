' Lists the current user's report groups and, for the focused group, that user's reports, and
' drives printing, design, settings, import and export of the selected report. The form loads the
' whole report database into the shared DataSet ds. Both grids are bound to DataViews over ds,
' filtered by user name (and group) and sorted on intSort. Most toolbar actions first copy the
' focused report name into _gstrSelectedReport, and RefreshReports later uses that value to
' re-highlight the report after other forms change the data. Errors are caught per handler and
' sent to UpdateLog, so a failing action is logged rather than raised.
Imports DevExpress.XtraReports.UserDesigner
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Public Class ReportManager
    ''' <summary>
    ''' Shared by the load, refresh, group click and sort handlers. Both grid DataViews read from
    ''' its tables, and ReportSort saves its tblSMReport table back. Print and designer declare a
    ''' local ds, which hides this field and leaves it untouched.
    ''' </summary>
    Public ds As New DataSet

    Private Sub ReportManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LookAndFeel.SkinName = _gstrSkin
            LookAndFeel.UseWindowsXPTheme = _gblnXPTheme

            ' The "ALL" argument loads every report table into one DataSet, so the group and
            ' report grids share a single in-memory copy.
            ds = DashboardData.ReportDatabaseOpen("ALL")

            'Set Reports Groups Grid
            Me.grdGroup.DataSource = New DataView(ds.Tables("tblSMReportGroup"), _
                "strUserName = '" & Replace(_gstrUserName, "'", "''") & "'", _
                "intSort Asc", DataViewRowState.CurrentRows)

            ' Grid options are applied after binding, so the column layout the grid builds from
            ' the DataView already exists.
            setReportGroupGridOptions()

            Dim view As GridView = gvwGroup
            Dim iRow As Integer = view.FocusedRowHandle
            ' Column 0 of the focused group row supplies the strGroup filter value for the report
            ' grid. If no group row is focused, reading it throws, and the Catch logs the error
            ' and skips the rest of the setup below.
            Dim strGroup As String = view.GetDataRow(iRow)(0)

            'Set Report Grid
            grdReport.DataSource = New DataView(ds.Tables("tblSMReport"), _
                "strGroup = '" & strGroup.Replace("'", "''") & "' AND " & _
                "strUserName = '" & Replace(_gstrUserName, "'", "''") & "'", _
                "intSort Asc", DataViewRowState.CurrentRows)

            ' The report grid is bound before the description is filled in the next step, because
            ' that step reads the focused report row.
            setReportGridOptions()

            ' Calls the handler directly with Nothing arguments; the handler falls back to
            ' gvwReport when sender is not a GridView, so the description box shows the first
            ' report on open.
            gvwReport_FocusedRowChanged(Nothing, Nothing)

            'Add Dirty Events to Form
            Dirty.SetDirtyEvent(Me)
            ' The flag is cleared after the dirty events are attached, so the form starts in an
            ' unmodified state.
            Dirty.IsDirty = False
            Dirty.SetDataSaved(False)

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Called to reload the data after other forms change reports. It reloads ds and rebinds only
    ''' the report grid for the focused group. The group grid keeps its view over the tables loaded
    ''' earlier.
    ''' </summary>
    Public Sub RefreshReports()
        Try
            ds = DashboardData.ReportDatabaseOpen("ALL")

            'Set Report Grid
            Dim view As GridView = gvwGroup
            Dim iRow As Integer = view.FocusedRowHandle
            ' The group name comes from column 0 of the focused group row, as in the load handler,
            ' so the reloaded report list stays on the same group.
            Dim strGroup As String = view.GetDataRow(iRow)(0)
            grdReport.DataSource = New DataView(ds.Tables("tblSMReport"), _
                    "strGroup = '" & Replace(strGroup, "'", "''") & "' AND " & _
                    "strUserName = '" & Replace(_gstrUserName, "'", "''") & "'", _
                    "intSort Asc", DataViewRowState.CurrentRows)

            ' Focus moves to the report grid before the focused row is read, so that focus and
            ' highlight land in the report list.
            gvwReport.GridControl.Focus()
            Dim rowhandle As Integer = gvwReport.FocusedRowHandle
            Dim dataRow As DataRow = gvwReport.GetDataRow(rowhandle)
            ' An empty group has no focused data row, so the description is blanked instead of
            ' read.
            If dataRow Is Nothing Then
                txtDescription.Text = ""
            Else
                txtDescription.Text = dataRow("strDescription")
            End If

            'highlight the report if the variable had a value added before the refresh
            Dim intRow As Integer
            Dim roReportRowView As DataRowView
            Dim strReportName As String = ""
            ' Re-highlighting runs only when a report name was stored before the refresh. The
            ' toolbar handlers store it in _gstrSelectedReport.
            If Not (_gstrSelectedReport.Length = 0) Then

                ' Walks the rows in display order and compares column 0 with the stored name.
                ' Every match is focused and selected in turn, so if names repeat, the last match
                ' keeps the focus.
                For intRow = 0 To gvwReport.DataRowCount - 1
                    roReportRowView = gvwReport.GetRow(intRow)
                    strReportName = roReportRowView(0)
                    If strReportName = _gstrSelectedReport Then
                        gvwReport.FocusedRowHandle = intRow
                        gvwReport.MakeRowVisible(intRow, True)
                        gvwReport.SelectRow(intRow)

                    End If

                Next
            End If


        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the report grid's DataView for the clicked group, using the same user filter as the
    ''' load handler. Quotes are doubled, so a group named O'Neil becomes 'O''Neil' in the filter.
    ''' </summary>
    Private Sub gvwGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvwGroup.Click
        Try
            Dim view As GridView = TryCast(sender, GridView)
            ' Calls GetDataRow on sender through late binding, because sender is typed Object.
            ' Column 0 holds the group name, as in the load handler.
            Dim strGroup As String = sender.GetDataRow(view.FocusedRowHandle).Item(0)
            grdReport.DataSource = New DataView(ds.Tables("tblSMReport"), _
                   "strGroup = '" & Replace(strGroup, "'", "''") & "' AND " & _
                   "strUserName = '" & Replace(_gstrUserName, "'", "''") & "'", _
                   "intSort Asc", DataViewRowState.CurrentRows)
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps txtDescription in step with the focused report row. The load handler also calls it
    ''' with Nothing arguments to fill the box on open.
    ''' </summary>
    Private Sub gvwReport_FocusedRowChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvwReport.FocusedRowChanged
        Try
            Dim view As GridView = TryCast(sender, GridView)
            If view Is Nothing Then view = gvwReport
            ' Focuses the grid before the row is read, matching the same steps in RefreshReports.
            view.GridControl.Focus()
            Dim rowhandle As Integer = view.FocusedRowHandle
            Dim dataRow As DataRow = view.GetDataRow(rowhandle)
            ' A negative or empty row handle gives no DataRow, so the box is cleared rather than
            ' read.
            If dataRow Is Nothing Then
                txtDescription.Text = ""
            Else
                txtDescription.Text = dataRow("strDescription")
            End If
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Sets fixed view options for the group grid: no group panel, indicator or new-item row, white
    ''' rows, and skin-derived selection colours. Sorting and filtering are turned off, so the order
    ''' shown is always the DataView's intSort order.
    ''' </summary>
    Public Sub setReportGroupGridOptions()
        With gvwGroup
            Try
                .OptionsNavigation.EnterMoveNextColumn = True
                .OptionsNavigation.AutoFocusNewRow = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.ShowIndicator = False
                .OptionsView.NewItemRowPosition = NewItemRowPosition.None

                Dim _colorRowSelectBackColor As Color
                Dim _colorRowSelectForeColor As Color

                ' The selection colours come from the Skin helper for _gstrSkin, the same skin
                ' name the form applies to LookAndFeel on load.
                _colorRowSelectBackColor = Skin.SkinGridRowSelectBackColor(_gstrSkin)
                _colorRowSelectForeColor = Skin.SkinGridRowSelectForeColor(_gstrSkin)

                .Appearance.Empty.BackColor = Color.White
                .Appearance.Row.BackColor = Color.White
                .Appearance.Row.ForeColor = Color.Black

                .Appearance.FocusedCell.Options.UseBackColor = True
                .Appearance.FocusedCell.BackColor = _colorRowSelectBackColor
                .Appearance.FocusedCell.ForeColor = _colorRowSelectForeColor
                .Appearance.HideSelectionRow.Options.UseBackColor = True
                ' UseBackColor is switched on for the focused, selected and hide-selection
                ' appearances, so the colours set below take effect over the skin defaults.
                .Appearance.FocusedRow.Options.UseBackColor = True

                .Appearance.SelectedRow.Options.UseBackColor = True
                .Appearance.SelectedRow.BackColor = _colorRowSelectBackColor
                .Appearance.SelectedRow.ForeColor = _colorRowSelectForeColor
                .Appearance.HideSelectionRow.Options.UseBackColor = True
                .Appearance.FocusedRow.BackColor = _colorRowSelectBackColor
                .Appearance.FocusedRow.ForeColor = _colorRowSelectForeColor

                .OptionsView.EnableAppearanceEvenRow = False
                .OptionsView.EnableAppearanceOddRow = False

                .Appearance.HorzLine.BackColor = Color.LightGray
                .Appearance.VertLine.BackColor = Color.LightGray
                .VertScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Auto
                .Appearance.Row.ForeColor = Color.Black

                ' With header sorting disabled, the intSort order that ReportSort swaps is the
                ' order the user sees.
                .OptionsCustomization.AllowSort = False
                .OptionsCustomization.AllowColumnMoving = False
                .OptionsCustomization.AllowColumnResizing = True
                .OptionsCustomization.AllowFilter = False
            Catch ex As Exception
                UpdateLog(ex.Message, "")
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Applies the same settings as setReportGroupGridOptions to the report grid. A change to one
    ''' should usually be copied to the other, so both grids look and behave alike.
    ''' </summary>
    Public Sub setReportGridOptions()
        With gvwReport
            Try
                .OptionsNavigation.EnterMoveNextColumn = True
                .OptionsNavigation.AutoFocusNewRow = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.ShowIndicator = False
                .OptionsView.NewItemRowPosition = NewItemRowPosition.None

                Dim _colorRowSelectBackColor As Color
                Dim _ColorRowSelectForeColor As Color

                _colorRowSelectBackColor = Skin.SkinGridRowSelectBackColor(_gstrSkin)
                _ColorRowSelectForeColor = Skin.SkinGridRowSelectForeColor(_gstrSkin)

                .Appearance.Empty.BackColor = Color.White
                .Appearance.Row.BackColor = Color.White
                .Appearance.Row.ForeColor = Color.Black

                .Appearance.FocusedCell.Options.UseBackColor = True
                .Appearance.FocusedCell.BackColor = _colorRowSelectBackColor
                .Appearance.FocusedCell.ForeColor = _ColorRowSelectForeColor
                .Appearance.HideSelectionRow.Options.UseBackColor = True
                .Appearance.FocusedRow.Options.UseBackColor = True

                .Appearance.SelectedRow.Options.UseBackColor = True
                .Appearance.SelectedRow.BackColor = _colorRowSelectBackColor
                .Appearance.SelectedRow.ForeColor = _ColorRowSelectForeColor
                .Appearance.HideSelectionRow.Options.UseBackColor = True
                .Appearance.FocusedRow.BackColor = _colorRowSelectBackColor
                .Appearance.FocusedRow.ForeColor = _ColorRowSelectForeColor

                .OptionsView.EnableAppearanceEvenRow = False
                .OptionsView.EnableAppearanceOddRow = False

                .Appearance.HorzLine.BackColor = Color.LightGray
                .Appearance.VertLine.BackColor = Color.LightGray
                .VertScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Auto
                .Appearance.Row.ForeColor = Color.Black

                ' Turning off sorting and filtering is what keeps the Move Up/Down buttons
                ' meaningful, because those buttons swap intSort values and rely on the view
                ' showing rows in that order.
                .OptionsCustomization.AllowSort = False
                .OptionsCustomization.AllowColumnMoving = False
                .OptionsCustomization.AllowColumnResizing = True
                .OptionsCustomization.AllowFilter = False
            Catch ex As Exception
                UpdateLog(ex.Message, "")
            End Try
        End With
    End Sub

    Private Sub btnMoveUpColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUp.Click
        ' True means move up: ReportSort then swaps with the row above.
        ReportSort(Me.gvwReport, True)
    End Sub

    Private Sub btnMoveDownColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDown.Click
        ' False means move down: ReportSort keeps its default offset of +1 and swaps with the row
        ' below.
        ReportSort(Me.gvwReport, False)
    End Sub

    ''' <summary>
    ''' Reorders by swapping the intSort values of the focused row and its neighbour, not by moving
    ''' rows. The report grid's DataView sorts on "intSort Asc", so the swap changes the display
    ''' order. Example: the focused row has intSort 4 and the row above has 3; after Move Up they
    ''' hold 3 and 4. The new order is saved at once.
    ''' </summary>
    Public Sub ReportSort(ByVal view As GridView, ByVal blnUp As Boolean)
        ' +1 targets the row below. Move Up changes it to -1.
        Dim newRow As Integer = 1
        Try
            Dim selRow As Integer = view.FocusedRowHandle

            If blnUp Then
                newRow = -1
                ' Handle 0 has no row above. A negative handle, meaning nothing is focused, is
                ' also stopped here.
                If selRow <= 0 Then Exit Sub
            Else
                ' With 5 rows, handles run 0 to 4, so a focused handle of 4 cannot move down and
                ' the method exits.
                If selRow >= (view.DataRowCount - 1) Then Exit Sub
            End If

            Dim rowBase As DataRow = view.GetDataRow(selRow)
            Dim rowChange As DataRow = view.GetDataRow(selRow + newRow)

            ' The values are held as Object so they are swapped as stored, with no conversion.
            Dim intOrder1 As Object = rowBase("intSort")
            Dim intOrder2 As Object = rowChange("intSort")

            rowBase("intSort") = intOrder2
            rowChange("intSort") = intOrder1
            ' The rows belong to ds.Tables("tblSMReport") through the grid's DataView, so this
            ' save writes the swapped order straight away.
            DashboardData.ReportDatabaseSave(ds, "tblSMReport")

            'Move to the next/previous Row
            view.FocusedRowHandle = selRow + newRow

            view.RefreshData()
            view.RefreshRow(view.FocusedRowHandle)

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens a fresh ReportSetting instance set up for adding a report, with the date and size
    ''' fields hidden, and pre-selects the focused group in it.
    ''' </summary>
    Private Sub btnNew_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNew.ItemClick
        Dim RS As New ReportSetting
        Try
            'Ensure that there is at least 1 Group before a report can be created
            Dim intGroupCount As Integer = 0
            ' The count query reads tblSMReportGroup directly, not the user-filtered grid, and any
            ' count of 0 blocks the action.
            intGroupCount = GetDefaultValue("SELECT Count(strGroup) AS intCount FROM tblSMReportGroup")

            If intGroupCount = 0 Then
                Dim strMsg As String
                strMsg = "You must add at least 1 Report Group before you can add a new report." & vbNewLine & vbNewLine & _
                        "You can add a new Group by clicking the 'Report Group' button in the Toolbar."
                Beep()
                MsgBox(strMsg, MsgBoxStyle.OkOnly, "Group Required")
                Exit Sub
            End If

            ' Set before Show, so the flag is already set when ReportSetting's Load event runs.
            _gblnAddNewReport = True

            RS.barDashboardSettings.Visible = False
            RS.tabReportSetting.Top = 10
            RS.Text = "Add New Report"
            RS.btnCancel.Visible = True
            RS.btnOk.Visible = True
            RS.btnTest.Visible = True
            RS.lblDateModified.Visible = False
            RS.txtDateModified.Visible = False
            RS.lblSize.Visible = False
            RS.txtSize.Visible = False
            RS.Show()
            ' The tab height is set after Show, from the form's height minus 45, so it uses the
            ' size the form opens at.
            RS.tabReportSetting.Size = New Size(RS.tabReportSetting.Size.Width, RS.Height - 45)
            RS.txtReportName.Focus()

            Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(grdGroup.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
            Dim strGroupName As String = ""
            ' The inner Try ignores any error here, so with no focused group the combo stays empty
            ' and the form still opens.
            Try
                strGroupName = view.GetDataRow(view.FocusedRowHandle)("strGroup")
                RS.cboGroup.Text = strGroupName

            Catch ex As Exception

            End Try

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the focused report's stored layout and connection details and opens them in a new
    ''' ReportPreview window.
    ''' </summary>
    Private Sub btnPrint_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick
        Try
            Dim strReportName As String = ""
            Dim strDataSource As String = vbNullString
            Dim strConnectionName As String = vbNullString
            Dim byteArr() As Byte = Nothing
            Dim strDbType As String = ""

            Dim intCount As Integer = 0
            intCount = GetDefaultValue("SELECT Count(strGroup) AS intCount FROM tblSMReportGroup")

            If intCount = 0 Then
                Dim strMsg As String
                strMsg = "You must add at least 1 Report Group before you can add a new report." & vbNewLine & vbNewLine & _
                        "You can add a new Group by clicking the 'Report Group' button in the Toolbar."
                Beep()
                MsgBox(strMsg, MsgBoxStyle.OkOnly, "Group Required")
                Exit Sub
            End If
            Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(grdReport.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
            Try
                ' Reading the focused row throws when no report is focused, and that case is shown
                ' to the user as "select a report" instead of being logged.
                strReportName = view.GetDataRow(view.FocusedRowHandle)("strReportName")
                _gstrSelectedReport = strReportName
            Catch ex As Exception
                Beep()
                MsgBox("You must select a Report from the Report list first.", _
                    MsgBoxStyle.OkOnly, "Select Report")
                Exit Sub
            End Try

            Dim ds As DataSet
            ' Reloads only tblSMReport into a local DataSet, so the preview reads the saved report
            ' bytes rather than the grid's in-memory copy.
            ds = DashboardData.ReportDatabaseOpen("tblSMReport")

            Dim dtSMReport As DataTable = ds.Tables("tblSMReport")
            ' Report name and user name together pick the row. Quotes are doubled as in the grid
            ' filters.
            Dim roSMSelectedReports() As DataRow = dtSMReport.Select("strReportName = '" & Replace(strReportName, "'", "''") & "' AND " & _
                                                                     "strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
            Dim intX As Integer = 0
            Dim roSMSelectedReport As DataRow
            ' Only the first matching row is read, because the loop exits after one pass. Missing
            ' strDataSource or strConnectionName values fall back to "" through
            ' Misc.GetColumnValue.
            For intX = 0 To roSMSelectedReports.Length - 1
                roSMSelectedReport = roSMSelectedReports(intX)
                byteArr = roSMSelectedReport.Item("oleReport")
                strDataSource = Misc.GetColumnValue(roSMSelectedReport, "strDataSource", "")
                strConnectionName = Misc.GetColumnValue(roSMSelectedReport, "strConnectionName", "")
                strDbType = DashboardData.GetConnectionDataType(strConnectionName)
                Exit For
            Next

            Dim rptNew As XtraReport = New XtraReport_Standard
            ' The preview opens only when the stored array's upper bound is above 0. Otherwise the
            ' handler ends without showing anything.
            If byteArr.GetUpperBound(0) > 0 Then
                Dim ms As System.IO.MemoryStream = New System.IO.MemoryStream(byteArr)
                rptNew = XtraReport.FromStream(ms, True)
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                Dim prevNew As New ReportPreview()

                ' The preview's properties are assigned after Show but before RefreshReport, which
                ' is the call that builds the report from them.
                prevNew.Show()
                prevNew.Text = "Report Preview - [" & strReportName & "]"
                prevNew.pstrReportName = strReportName
                prevNew.pstrConnectionName = strConnectionName
                prevNew.pstrConnectionType = strDbType
                prevNew.pstrDataSource = strDataSource
                prevNew.prptByteArr = byteArr
                prevNew.prpt = rptNew
                prevNew.RefreshReport(False, Nothing)
                prevNew.ReportPreview_Resize(Nothing, Nothing)
                ' Records the previewed report name in _gstrReport, as btnSetting and the
                ' designer's existing-report branch also do.
                _gstrReport = strReportName

                Me.Cursor = System.Windows.Forms.Cursors.Default

            End If

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the focused report name so RefreshReports can re-highlight it later, then opens
    ''' ReportGroup. The form hands ReportGroup a reference to itself through frmManager, assigned
    ''' after Show.
    ''' </summary>
    Private Sub btnReportGroup_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReportGroup.ItemClick
        Try
            Dim frm As New ReportGroup
            Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(grdReport.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
            ' An empty report list is allowed here, so a failed read is ignored and the previous
            ' stored name is kept.
            Try
                _gstrSelectedReport = view.GetDataRow(view.FocusedRowHandle)("strReportName")
            Catch ex As Exception
            End Try
            frm.Show()
            frm.frmManager = Me
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Same selection capture as the group button, then opens ReportList. Any failure to read the
    ''' focused row is ignored.
    ''' </summary>
    Private Sub btnReportList_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReportList.ItemClick
        Try
            Dim frm As New ReportList
            Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(grdReport.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
            Try
                _gstrSelectedReport = view.GetDataRow(view.FocusedRowHandle)("strReportName")
            Catch ex As Exception
            End Try
            frm.Show()
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens ReportSetting for the focused report with its name locked. This uses the VB default
    ''' ReportSetting instance, not a new one as btnNew does.
    ''' </summary>
    Private Sub btnSetting_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSetting.ItemClick
        Try
            'First Ensure that there is at least 1 Group before a report can be created
            Dim intCount As Integer = 0
            intCount = GetDefaultValue("SELECT Count(strGroup) AS intCount FROM tblSMReportGroup")

            If intCount = 0 Then
                Dim strMsg As String
                strMsg = "You must add at least 1 Report Group before you can add a new report." & vbNewLine & vbNewLine & _
                        "You can add a new Group by clicking the 'Report Group' button in the Toolbar."
                Beep()
                MsgBox(strMsg, MsgBoxStyle.OkOnly, "Group Required")
                Exit Sub
            End If

            'Get the Report Name
            Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(grdReport.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
            Try
                _gstrSelectedReport = view.GetDataRow(view.FocusedRowHandle)("strReportName")
                ' Both globals receive the report name here, and both are set before the settings
                ' form opens.
                _gstrReport = _gstrSelectedReport
            Catch ex As Exception
                Beep()
                MsgBox("You must select a Report from the Report list first.", _
                    MsgBoxStyle.OkOnly, "Select Report")
                Exit Sub
            End Try

            'System Report
            _gblnSystemReport = True

            ' OpenForm is called a second time with False only when the first call returns True.
            If OpenForm(ReportSetting, True, True) Then
                OpenForm(ReportSetting, True, False)
            End If
            ' The name box is disabled after the form is opened, so the existing report's name
            ' cannot be edited from this path.
            ReportSetting.txtReportName.Enabled = False

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the focused report in a new ReportDesigner. Sample data from its connection is bound
    ''' so the field list has columns to show.
    ''' </summary>
    Private Sub btnReportDesigner_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReportDesigner.ItemClick
        Try
            'First Ensure that there is at least 1 Group before a report can be created
            Dim intGroupCount As Integer = 0
            intGroupCount = GetDefaultValue("SELECT Count(strGroup) AS intCount FROM tblSMReportGroup")

            If intGroupCount = 0 Then
                Dim strMsg As String
                strMsg = "You must add at least 1 Report Group before you can add a new report." & vbNewLine & vbNewLine & _
                        "You can add a new Group by clicking the 'Report Group' button in the Toolbar."
                Beep()
                MsgBox(strMsg, MsgBoxStyle.OkOnly, "Group Required")
                Exit Sub
            End If

            Dim strConnectionName As String = ""
            Dim strDataSource As String = ""
            Dim byteArr() As Byte = Nothing

            ' Starts as a blank standard report. Only FromStream below replaces it, so the Nothing
            ' branch further down runs only when FromStream returns Nothing.
            Dim xrtReport As XtraReport = New XtraReport_Standard

            Dim ds As DataSet
            ds = DashboardData.ReportDatabaseOpen("tblSMReport")
            Dim dtSMReport As DataTable = ds.Tables("tblSMReport")

            Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(grdReport.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
            Dim strReportName As String
            Try
                strReportName = view.GetDataRow(view.FocusedRowHandle)("strReportName")
                _gstrSelectedReport = strReportName
            Catch ex As Exception
                ' Resets the cursor before the message, although the wait cursor is first set only
                ' after this block.
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Beep()
                MsgBox("You must select a Report from the Report list first.", _
                    MsgBoxStyle.OkOnly, "Select Report")
                Exit Sub
            End Try

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Dim roSMSelectedReports() As DataRow = dtSMReport.Select("strReportName = '" & Replace(strReportName, "'", "''") & "' AND " & _
                                                                     "strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
            Dim roSMSelectedReport As DataRow
            ' Only the first matching row is used: both paths leave after one pass. When oleReport
            ' is DBNull, the blank standard report from above is kept and opened in design.
            For Each roSMSelectedReport In roSMSelectedReports
                strConnectionName = roSMSelectedReport.Item("strConnectionName")
                strDataSource = roSMSelectedReport.Item("strDataSource")
                If IsDBNull(roSMSelectedReport.Item("oleReport")) Then
                    Exit For
                Else
                    byteArr = roSMSelectedReport.Item("oleReport")
                    Dim ms As System.IO.MemoryStream = New System.IO.MemoryStream(byteArr)
                    xrtReport = XtraReport.FromStream(ms, True)
                End If
                Exit For
            Next

            ' Rebuilds a blank report, binds sample data, closes this manager and opens the
            ' designer with the FieldList panel shown. _gblnNewReport is True only while the
            ' designer is created and shown.
            If xrtReport Is Nothing Then
                xrtReport = New XtraReport_Standard
                Dim xrtDesignTool As DevExpress.XtraReports.UI.ReportDesignTool
                xrtDesignTool = New ReportDesignTool(xrtReport)

                xrtDesignTool.Report.DrawGrid = True
                xrtDesignTool.Report.SnapToGrid = True
                xrtDesignTool.Report.DesignerOptions.ShowDesignerHints = True
                xrtDesignTool.Report.Landscape = False
                xrtDesignTool.Report.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
                xrtDesignTool.Report.Name = strReportName
                xrtDesignTool.Report.DisplayName = strReportName

                Dim DSReportQuery As DataSet = DashboardData.DashboardDatabaseOpen("tblSMDashboardConnection", "")
                Dim dtDashboardData As DataTable
                ' The data comes from GetDashboardData for the report's own data source and
                ' connection, passed 10 and "Setting". The call is not wrapped here, so a failure
                ' goes to the outer Catch and the designer does not open.
                dtDashboardData = GetDashboardData(DSReportQuery, strDataSource, strConnectionName, 10, "Setting", True)
                'Temporary to remove the application warning when the report designer closes
                dtDashboardData.TableName = "Query"
                xrtReport.DataSource = dtDashboardData
                xrtReport.DataAdapter = Nothing
                xrtReport.DataMember = "Table"

                ' This manager closes before the designer is built, in this branch only.
                Me.Close()

                _gblnNewReport = True

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

                Dim frmRD As New ReportDesigner
                frmRD.XrDesignMdiController.OpenReport(xrtReport)
                frmRD.XrDesignDockManager(DesignDockPanelType.FieldList).Show()
                frmRD.Show()
                frmRD._strReportName = strReportName
                frmRD._strDataSource = strDataSource
                frmRD._strConnection = strConnectionName
                Me.Cursor = System.Windows.Forms.Cursors.Default
                _gblnNewReport = False

                frmRD.BringToFront()

            Else
                ' Applies the same design options to the loaded report and records it in
                ' _gstrReport. The data binding below sits in its own Try, so a data error is
                ' logged and the designer still opens.
                Dim xrtDesignTool As DevExpress.XtraReports.UI.ReportDesignTool
                xrtDesignTool = New ReportDesignTool(xrtReport)

                xrtDesignTool.Report.DrawGrid = True
                xrtDesignTool.Report.SnapToGrid = True
                xrtDesignTool.Report.DesignerOptions.ShowDesignerHints = True
                xrtDesignTool.Report.Landscape = False
                xrtDesignTool.Report.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
                xrtDesignTool.Report.Name = strReportName
                xrtDesignTool.Report.DisplayName = strReportName
                _gstrReport = strReportName

                Try
                    Dim DSReportQuery As DataSet = DashboardData.DashboardDatabaseOpen("tblSMDashboardConnection", "")
                    Dim dtDashboardData As DataTable
                    ' Same data call as the new-report branch, but passed "Design" instead of
                    ' "Setting".
                    dtDashboardData = GetDashboardData(DSReportQuery, strDataSource, strConnectionName, 10, "Design", True)
                    'Temporary to remove the application warning when the report designer closes
                    dtDashboardData.TableName = "Query"
                    xrtReport.DataSource = dtDashboardData
                    xrtReport.DataAdapter = Nothing
                    xrtReport.DataMember = "Table"
                Catch ex As Exception
                    UpdateLog(ex.Message, "")
                End Try

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

                Dim frmRD As New ReportDesigner
                frmRD.XrDesignMdiController.OpenReport(xrtReport)
                frmRD.Show()

                ' The report name, data source and connection are passed to the designer after
                ' Show, in the same order as in the new-report branch.
                frmRD._strReportName = strReportName
                frmRD._strDataSource = strDataSource
                frmRD._strConnection = strConnectionName
                Me.Cursor = System.Windows.Forms.Cursors.Default
            End If


        Catch ex As Exception
            UpdateLog(ex.Message, "")
            ' Clears the wait cursor that may have been set before the failure.
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a report file and hands its path and a suggested name to the default ReportImport
    ''' form.
    ''' </summary>
    Private Sub btnImport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnImport.ItemClick
        Try
            Dim fdn As New OpenFileDialog
            fdn.Title = "Import Dashboard Report"
            fdn.Filter = "iGuide Report (*.drp)|*.drp|All files (*.*)|*.*"
            fdn.FilterIndex = 1
            fdn.RestoreDirectory = True
            ' The dialog opens in the application's own folder, and RestoreDirectory puts the
            ' working directory back after it closes.
            fdn.InitialDirectory = My.Application.Info.DirectoryPath

            If fdn.ShowDialog() = DialogResult.OK Then

                'Get the Report Name
                Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(grdReport.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
                Try
                    ' The current selection is stored for later re-highlighting. A failed read is
                    ' ignored, because importing does not need a selected report.
                    _gstrSelectedReport = view.GetDataRow(view.FocusedRowHandle)("strReportName")
                Catch ex As Exception
                End Try

                If OpenForm(ReportImport, True, True) Then
                    OpenForm(ReportImport, True, False)
                End If
                ReportImport.strReportFile = fdn.FileName
                ' Strips the last four characters, which is the ".drp" extension for the default
                ' filter. For example, "Sales.drp" gives "Sales".
                ReportImport.txtReportName.Text = fdn.SafeFileName.Remove(fdn.SafeFileName.Length - 4)
            End If

        Catch ex As Exception
            UpdateLog(ex.Message, "")
            ' Unlike the other handlers, an import error is shown to the user as well as logged.
            MsgBox("There was an error importing the selected report." & vbNewLine & vbNewLine & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Requires a focused report, then passes its name to ExportReport with True.
    ''' </summary>
    Private Sub btnExport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExport.ItemClick
        Try
            'Get the Report Name
            Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(grdReport.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
            Try
                ' The name is stored globally before the export, so RefreshReports can find the
                ' same report later.
                _gstrSelectedReport = view.GetDataRow(view.FocusedRowHandle)("strReportName")
            Catch ex As Exception
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Beep()
                MsgBox("You must select a Report from the Report list first.", _
                    MsgBoxStyle.OkOnly, "Select Report")
                Exit Sub
            End Try

            ExportReport(_gstrSelectedReport, True)

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub btnClose_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClose.ItemClick
        ' Only closes the form. Nothing is saved here, because ReportSort already saves each
        ' reorder as it happens.
        Me.Close()
    End Sub

End Class
