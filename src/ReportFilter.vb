' Lets the user edit the filter rows of one named report in a grid and hands the edited table to a
' preview form. Callers set pstrReportName, optionally pstrCondition and dtFilter, then call
' GetReportFilterData, which binds the grid and reads the report's connection and data source.
' Entering the grid loads the column names for that source into the column combo box. The focus
' and cell-change handlers store the active view in _View, and the combo box handlers write
' through it. The Filter button commits pending edits, passes the table to
' frmPreview.RefreshReport and closes the form.
Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Imports iGuide.DashboardData
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Grid

Public Class ReportFilter
    Inherits _base

    ''' <summary>
    ''' Holds every report table returned by ReportDatabaseOpen("ALL"); GetReportFilterData replaces
    ''' it on each call.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Must be assigned before the Filter button is clicked, because btnFilter_ItemClick calls
    ''' RefreshReport on it directly.
    ''' </summary>
    Public frmPreview As ReportPreview = Nothing
    ''' <summary>
    ''' Set only by the focus-change and cell-change handlers; the combo box handlers read it, so
    ''' they fail into the log if neither handler has run yet.
    ''' </summary>
    Dim _View As ColumnView
    ''' <summary>
    ''' When set before GetReportFilterData, the grid binds to this table instead of the stored
    ''' filter rows; after Filter it holds the edited table.
    ''' </summary>
    Public dtFilter As DataTable = Nothing

    ''' <summary>
    ''' Used in the window title, in every row filter, and stamped onto each new grid row.
    ''' </summary>
    Public pstrReportName As String = ""
    ''' <summary>
    ''' Copied into the first Date-typed stored filter row for this report and user.
    ''' </summary>
    Public pstrCondition As String = ""
    Dim strDateColumn As String = ""

    ''' <summary>
    ''' Both values come from the first matching tblSMReport row and stay empty if none matches;
    ''' grdFilter_Enter uses them to fetch column names.
    ''' </summary>
    Dim pstrConnection As String = ""
    Dim pstrDataSource As String = ""

    ''' <summary>
    ''' Handlers are attached here with AddHandler rather than Handles, so they are active only once
    ''' the form has loaded. The tab control is sized a margin inside the form and anchored on all
    ''' four sides so it resizes with the form.
    ''' </summary>
    Private Sub ReportFilter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            LookAndFeel.SkinName = DashboardLoad._gstrSkin
            LookAndFeel.UseWindowsXPTheme = DashboardLoad._gblnXPTheme

            AddHandler gvwFilter.InitNewRow, AddressOf repGridFilter_InitNewRow
            AddHandler gvwFilter.FocusedRowChanged, AddressOf repGridFilter_FocusedRowChanged
            AddHandler gvwFilter.CellValueChanged, AddressOf repGridFilter_CellValueChanged
            AddHandler repColumnComboBox.ButtonClick, AddressOf repColumnComboBox_ButtonClick
            AddHandler repColumnComboBox.SelectedIndexChanged, AddressOf repColumnComboBox_SelectedIndexChanged

            AddHandler repDataTypeComboBox.SelectedIndexChanged, AddressOf repDataTypeComboBox_SelectedIndexChanged

            tabReportFilter.Size = New Size(Me.Size.Width - 18, Me.Size.Height - 100)
            tabReportFilter.Anchor = (AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Bottom Or AnchorStyles.Right)
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub
    Public Sub GetReportFilterData()
        Try
            Me.Text = "Report Filter - [" & pstrReportName & "]"

            ds = ReportDatabaseOpen("ALL")

            If dtFilter Is Nothing Then
                Dim dtParameters As DataTable = ds.Tables("tblSMReportFilter")
                ' Rows are taken in intSort order, and Exit For means only the first Date row
                ' receives pstrCondition; later Date rows keep their stored condition.
                For Each rowFilter As DataRow In dtParameters.Select("strReportName = '" & pstrReportName & "' AND strUserName = '" & _gstrUserName & "'", "intSort")
                    If rowFilter("strDataType") = "Date" Then
                        rowFilter("strCondition") = pstrCondition
                        Exit For
                    End If
                Next
                ' This view filters on report name alone and sorts by intSort, so grid edits
                ' change dtParameters inside ds directly.
                grdFilter.DataSource = New DataView(dtParameters, "strReportName = '" & pstrReportName & "'", "intSort Asc", DataViewRowState.CurrentRows)
            Else
                ' Rebinding to a table from an earlier Filter click keeps the edits made then,
                ' instead of rereading stored rows.
                grdFilter.DataSource = New DataView(dtFilter, "strReportName = '" & pstrReportName & "'", "intSort Asc", DataViewRowState.CurrentRows)
            End If

            ' Only the first matching report row is used; if none matches, the connection and data
            ' source keep their previous values.
            For Each rowReport As DataRow In ds.Tables("tblSMReport").Select("strReportName = '" & pstrReportName & "' AND strUserName = '" & _gstrUserName & "'")
                pstrConnection = rowReport("strConnectionName")
                pstrDataSource = rowReport("strDataSource")
                Exit For
            Next

            setCriteriaGridOptions()

            ' Dirty tracking is attached after binding and then reset, so loading the grid is not
            ' counted as an unsaved change.
            Call Dirty.SetDirtyEvent(Me)
            Dirty.IsDirty = False
            Dirty.SetDataSaved(False)

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Sorting, column moving and filtering are turned off so rows stay in the intSort order set by
    ''' the bound view. A new-item row sits at the bottom, and Enter moves to the next column. Even
    ''' and odd row colours are assigned but their use is disabled.
    ''' </summary>
    Public Sub setCriteriaGridOptions()
        Dim DetailView As GridView = gvwFilter
        Try
            With DetailView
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

                .Appearance.Row.ForeColor = Color.Black

                .OptionsCustomization.AllowSort = False
                .OptionsCustomization.AllowColumnMoving = False
                .OptionsCustomization.AllowColumnResizing = True
                .OptionsCustomization.AllowFilter = False
            End With
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            UpdateLog(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Runs each time the grid gains focus, so the column list is refetched every time; clearing
    ''' first avoids duplicate entries.
    ''' </summary>
    Private Sub grdFilter_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdFilter.Enter
        Try
            Me.Cursor = Cursors.WaitCursor 'Show hour glass
            Dim List As List(Of DashboardLoad.ColumnList)
            List = DashboardLoad.GetColumnNameList(pstrDataSource, pstrConnection)
            With repColumnComboBox
                .Items.Clear()
                For Each item As DashboardLoad.ColumnList In List
                    .Items.Add(item.ColumnName)
                Next
            End With
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Gives a new row the defaults Text, "=" and And, and an intSort one above the highest
    ''' existing value. For example, existing sorts 3, 1, 2 sort to 1, 2, 3, so the new row gets 4.
    ''' </summary>
    Private Sub repGridFilter_InitNewRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs)
        Dim view As ColumnView = CType(sender, ColumnView)

        Try
            view.SetRowCellValue(view.FocusedRowHandle, "strReportName", pstrReportName)
            view.SetRowCellValue(view.FocusedRowHandle, "strDataType", "Text")
            view.SetRowCellValue(view.FocusedRowHandle, "strCondition", "=")
            view.SetRowCellValue(view.FocusedRowHandle, "strJoin", "And")

            Dim intRow As Integer
            Dim listSort As New ArrayList
            Dim intHighSort As Integer
            Dim objTemp As Object
            Dim intCount As Integer = gvwFilter.DataRowCount
            For intRow = 0 To intCount - 1
                objTemp = gvwFilter.GetRowCellValue(intRow, gvwFilter.Columns.ColumnByFieldName("intSort"))
                ' A blank intSort counts as 1 when finding the highest value; values go through
                ' Convert.ToInt16, so anything above 32767 throws and lands in the Catch.
                If Convert.ToString(objTemp).Length = 0 Then
                    listSort.Add(Convert.ToInt16(1))
                Else
                    intHighSort = Convert.ToInt16(objTemp)
                    listSort.Add(Convert.ToInt16(objTemp))
                End If
                objTemp = gvwFilter.GetRowCellValue(intRow, gvwFilter.Columns.ColumnByFieldName("strColumn"))
            Next
            listSort.Sort()
            ' With no existing rows, intCount is 0 and Item(-1) throws, so the Catch below is the
            ' path that gives the first row an intSort of 1.
            intHighSort = listSort.Item(intCount - 1) + 1
            view.SetRowCellValue(view.FocusedRowHandle, "intSort", intHighSort)
        Catch ex As Exception
            UpdateLog(ex.Message, "")
            view.SetFocusedRowCellValue("intSort", 1)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the condition choices for the newly focused row's data type. After a deletion the
    ''' focused value can be Nothing, which falls back to Text.
    ''' </summary>
    Public Sub repGridFilter_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs)
        Try
            _View = CType(sender, ColumnView)
            Dim strDataType As String = "Text"
            strDataType = _View.GetFocusedRowCellValue("strDataType")
            If strDataType Is Nothing Then strDataType = "Text" 'This code is necessary as rows can be deleted resulting in strDataType Is Nothing
            With repConditionComboBox
                .Items.Clear()
                .Items.AddRange(Reports.FilterConditionList(strDataType))
            End With
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Only a change to strDataType matters here. The condition list is rebuilt, and the condition
    ''' is reset to "All Dates" for Date or "=" otherwise, so a condition from the old type does not
    ''' remain. LayoutChanged repaints the row.
    ''' </summary>
    Public Sub repGridFilter_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        Try
            If e.Column.FieldName = "strDataType" Then
                _View = CType(sender, ColumnView)
                Dim strDataType As String = "Text"
                strDataType = _View.GetFocusedRowCellValue("strDataType")
                If strDataType Is Nothing Then strDataType = "Text" 'This code is necessary as rows can be deleted resulting in strDataType Is Nothing
                With repConditionComboBox
                    .Items.Clear()
                    .Items.AddRange(Reports.FilterConditionList(strDataType))
                End With

                If strDataType = "Date" Then
                    _View.SetRowCellValue(_View.FocusedRowHandle, "strCondition", "All Dates")
                    _View.LayoutChanged()
                Else
                    _View.SetRowCellValue(_View.FocusedRowHandle, "strCondition", "=")
                    _View.LayoutChanged()
                End If
            End If
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Button index 1 on the column editor deletes the focused filter, with No as the default
    ''' answer.
    ''' </summary>
    Private Sub repColumnComboBox_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        Try
            If e.Button.Index = 1 Then
                Beep()

                If MessageBox.Show("Warning! You are about to Permanently Delete the '" & sender.editvalue & "' filter." & "  All your settings for this filter will be lost if you delete it." & vbNewLine & vbNewLine & "Are you sure you want to delete this filter?", "Delete Filter", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

                    Dim grid As DevExpress.XtraGrid.GridControl
                    Dim grdParameter As DevExpress.XtraGrid.Views.Grid.GridView

                    grid = CType(sender.Parent, DevExpress.XtraGrid.GridControl)
                    grdParameter = TryCast(grid.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)

                    Try
                        ' This Jet connection is separate from ds; the database row is deleted
                        ' here, and the bound row is removed afterwards through DeleteRow.
                        Dim Connection As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\Dashboard.ddb")
                        Dim command As OleDbCommand
                        Dim row As DataRow

                        row = grdParameter.GetDataRow(grdParameter.FocusedRowHandle)

                        ' A row with no intID has never been stored, so it is removed from the
                        ' grid only, without touching the database.
                        If String.IsNullOrEmpty(row("intID").ToString) Then
                            grdParameter.DeleteRow(grdParameter.FocusedRowHandle)
                            grdParameter.RefreshData()
                            Exit Try
                        End If

                        command = Connection.CreateCommand
                        Dim intID As Integer = CInt(row("intID").ToString)
                        Connection.Open()
                        ' Finally closes the connection even when the DELETE fails. The exception
                        ' then skips the grid removal below, so the row stays visible.
                        Try
                            command.CommandText = "DELETE * FROM tblSMReportFilter WHERE intID = " & intID
                            command.ExecuteNonQuery()
                        Finally
                            Connection.Close()
                        End Try

                        grdParameter.DeleteRow(grdParameter.FocusedRowHandle)
                        grdParameter.RefreshData()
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
    ''' The data type comes from the matching entry in DashboardLoad._ColumnList and stays Text when
    ''' the name is not found. Column, type and default condition are then written to the focused
    ''' row.
    ''' </summary>
    Private Sub repColumnComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim strValue As String = ""
            Dim strType As String = "Text"

            strValue = sender.EditValue

            'Only use the type that is in the Setup to determine the data type to use
            For Each col As DashboardLoad.ColumnList In DashboardLoad._ColumnList
                If col.ColumnName = strValue Then
                    strType = col.ColumnType
                    Exit For
                End If
            Next

            _View.SetRowCellValue(_View.FocusedRowHandle, "strColumn", strValue)
            If strType = "Date" Then
                _View.SetRowCellValue(_View.FocusedRowHandle, "strDataType", strType)
                _View.SetRowCellValue(_View.FocusedRowHandle, "strCondition", "All Dates")
            Else
                _View.SetRowCellValue(_View.FocusedRowHandle, "strDataType", strType)
                _View.SetRowCellValue(_View.FocusedRowHandle, "strCondition", "=")
            End If

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Resets the condition as soon as a type is picked in the editor, using the same rule as the
    ''' cell-change handler: "All Dates" for Date, otherwise "=".
    ''' </summary>
    Private Sub repDataTypeComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim strType As String = sender.EditValue
            If strType = "Date" Then
                _View.SetRowCellValue(_View.FocusedRowHandle, "strCondition", "All Dates")
            Else
                _View.SetRowCellValue(_View.FocusedRowHandle, "strCondition", "=")
            End If
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub
    Public Sub btnFilter_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFilter.ItemClick
        Try
            ' PostEditor saves the value still in the open editor and CloseEditor ends editing, so
            ' an unfinished cell edit is included in the table passed on.
            gvwFilter.PostEditor()
            gvwFilter.CloseEditor()
            grdFilter.RefreshDataSource()
            ' The grid source is a DataView, so .Table is the whole underlying table, including
            ' rows of other reports that the view hides.
            dtFilter = gvwFilter.DataSource.Table
            frmPreview.RefreshReport(True, dtFilter)
            Me.Close()
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Closes without calling the preview, so the report is not refreshed with any edits.
    ''' </summary>
    Private Sub btnClose_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClose.ItemClick
        Me.Close()
    End Sub
End Class
