' Drives two editable grids on the panel settings form: one for a panel's data columns and one for
' its format conditions. Entering either grid binds it to a DataView over a shared dataset table,
' filtered by the current panel name and style. That rebind keeps the form's dirty flag as it was,
' then applies the view options and reloads the column-name dropdown from the selected data
' source. New rows get default values and an intSort one past the highest existing value, and the
' up/down buttons swap intSort between neighbouring rows. A delete button in each dropdown editor
' removes the focused row from the grid, and also from its database table when the row already has
' an intID.
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.Utils
Imports System.Data.OleDb

Partial Public Class PanelSetting
     Inherits _base

    ''' <summary>
    ''' Button index 1 of the column editor acts as the delete button; any other button falls
    ''' through untouched. sender is late-bound, and its Parent is cast to the GridControl hosting
    ''' the in-place editor, so the focused row of that grid's focused view is the one removed.
    ''' </summary>
    Private Sub repColumnComboBox_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        Try
            If e.Button.Index = 1 Then
                Beep()
                If MessageBox.Show("Warning! You are about to Permanently Delete the '" & sender.editvalue & "' column.  All your settings for this column will be lost if you delete it." & vbNewLine & vbNewLine & "Are you sure you want to delete this column?", "Delete Column", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    Dim grid As GridControl = CType(sender.Parent, GridControl)
                    Dim intID As Integer
                    Dim gvw As GridView
                    gvw = TryCast(grid.FocusedView, GridView)
                    intID = gvw.FocusedRowHandle
                    Try
                        Dim cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\Dashboard.ddb")
                        Dim dr As System.Data.DataRow
                        dr = gvw.GetDataRow(gvw.FocusedRowHandle)
                        ' An empty intID means the row has no database record yet, so only the
                        ' grid and dataset row is dropped, and Exit Try skips the DELETE command
                        ' entirely.
                        If String.IsNullOrEmpty(dr("intID").ToString) Then
                            'Remove from grid & dataset table
                            gvw.DeleteRow(gvw.FocusedRowHandle)
                            gvw.RefreshData()
                            Exit Try
                        End If
                        Dim cmd As OleDbCommand
                        cmd = cn.CreateCommand
                        Dim intRowID As Integer
                        ' The integer ID is concatenated straight into the DELETE text below, so
                        ' the command targets exactly one record of tblSMDashboardPanelColumn.
                        intRowID = dr("intID")
                        'Remove the row from the underlying table
                        cn.Open()
                        ' The Finally closes the connection even when ExecuteNonQuery throws. That
                        ' exception then goes to the Catch below and is logged, and the grid row
                        ' is left in place, because the grid delete runs only after the database
                        ' delete succeeds.
                        Try
                            cmd.CommandText = "DELETE * FROM tblSMDashboardPanelColumn WHERE intID = " & intRowID
                            cmd.ExecuteNonQuery()
                        Finally
                            cn.Close()
                        End Try
                        'Remove from the grid
                        gvw.DeleteRow(gvw.FocusedRowHandle)
                        ' RefreshData re-reads the filtered DataView so the deleted row no longer
                        ' shows.
                        gvw.RefreshData()

                    Catch ex As Exception
                        UpdateLog(ex.Message, "")
                    End Try
                End If
            End If
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    Public Sub repColumnComboBox_LostFocus(ByVal sender As Object, ByVal e As EventArgs)
        Try

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Applies navigation, appearance and customization settings to gvwColumn and refills
    ''' repColumnComboBox from GetColumnNamesWithAliases for the current cboDataSource text.
    ''' grdColumn_Enter calls this every time the grid gains focus, so the dropdown always reflects
    ''' whichever data source is selected at that moment.
    ''' </summary>
    Public Sub setColumnGridOptions()
        Dim View As GridView = gvwColumn
        Try
            With View
                .OptionsNavigation.EnterMoveNextColumn = True
                .OptionsNavigation.AutoFocusNewRow = True
                .OptionsView.ShowGroupPanel = False
                .OptionsView.ShowIndicator = False
                ' With a new-item row at the bottom and AutoFocusNewRow on, typing into that row
                ' creates a record, which raises InitNewRow and its default values.
                .OptionsView.NewItemRowPosition = NewItemRowPosition.Bottom

                .Appearance.Empty.BackColor = Color.White
                .Appearance.Row.BackColor = Color.White
                .Appearance.Row.ForeColor = Color.Black

                .Appearance.FocusedCell.Options.UseBackColor = True
                ' Transparent focused-cell and focused-row colours keep the current row looking
                ' like every other row instead of highlighted.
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

                .VertScrollVisibility = ScrollVisibility.Auto
                .Appearance.Row.ForeColor = Color.Black

                Dim arReturnedValue As ArrayList


                ' Sorting and column moving are turned off because row order comes from intSort,
                ' the DataView's sort key, and is changed only through PanelSort.
                .OptionsCustomization.AllowSort = False
                .OptionsCustomization.AllowColumnMoving = False
                .OptionsCustomization.AllowColumnResizing = True
                .OptionsCustomization.AllowFilter = False


                arReturnedValue = New ArrayList
                ' The list is cleared before AddRange so that entering the grid repeatedly does
                ' not pile up duplicate column names.
                arReturnedValue = GetColumnNamesWithAliases(Me.cboDataSource.Text)

                With Me.repColumnComboBox
                    .Items.Clear()
                    .Items.AddRange(arReturnedValue)
                End With


            End With
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try

        View = Nothing

    End Sub

    Private Sub grdColumn_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdColumn.Enter
        Try

            ' A panel name is required because it is part of the row filter and is stamped onto
            ' new rows; focus is sent back to the textbox and the grid is left unbound.
            If Me.txtPanelName.Text.Length = 0 Then
                Beep()
                MsgBox("You must enter a Panel Name first.", MsgBoxStyle.OkOnly, "Panel Name Required")
                Me.txtPanelName.Focus()
                Exit Sub
            End If

            ' The dirty state is captured before assigning the DataSource and restored afterwards,
            ' so whatever the rebinding does to Dirty.IsDirty is undone and merely entering the
            ' grid doesn't mark the form as changed.
            _pblnDirty = Dirty.IsDirty

            ' Single quotes are doubled in both filter values, so a panel named Q1's becomes
            ' strPanelName = 'Q1''s'. Rows are ordered by intSort ascending, and CurrentRows hides
            ' rows already deleted from the table.
            Me.grdColumn.DataSource = New DataView(Me.ds.Tables("tblSMDashboardPanelColumn"), "strPanelName = '" & Me.txtPanelName.Text.Replace("'", "''") & "' AND strType = '" & Me.cboStyle.Text.Replace("'", "''") & "'", "intSort Asc", DataViewRowState.CurrentRows)

            Dirty.IsDirty = _pblnDirty
            setColumnGridOptions()
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Fills a freshly added column row with defaults, tying it to the current panel name and style
    ''' so it matches the grid's row filter.
    ''' </summary>
    Private Sub repGridColumn_InitNewRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs)
        Dim view As ColumnView = CType(sender, ColumnView)
        Try
            view.SetFocusedRowCellValue("strPanelName", Me.txtPanelName.Text)
            view.SetFocusedRowCellValue("strAlignment", "Left")
            view.SetFocusedRowCellValue("strFormat", "")
            view.SetFocusedRowCellValue("strFooter", "")
            view.SetFocusedRowCellValue("ysnVisible", True)

            ' Width and type depend on the style. Grid rows start at width 25, while Pivot Grid
            ' rows start at width 100 in the Data area. For any other style text, intWidth and
            ' strType are left unset.
            If Me.cboStyle.Text = "Grid" Then
                view.SetFocusedRowCellValue("intWidth", "25")
                view.SetFocusedRowCellValue("strType", "Grid")
            ElseIf Me.cboStyle.Text = "Pivot Grid" Then
                view.SetFocusedRowCellValue("intWidth", "100")
                view.SetFocusedRowCellValue("strArea", "Data")
                view.SetFocusedRowCellValue("strType", "Pivot Grid")
            End If


            ' Next intSort is one past the largest existing value, with a blank intSort counted as
            ' 1. For rows holding 3, 1 and blank, the list becomes 3, 1, 1, sorts to 1, 1, 3, and
            ' the new row gets 4.
            Dim Sort As ArrayList = New ArrayList()
            Dim intNextSort As Integer
            Dim intRowCount As Integer = gvwColumn.DataRowCount
            Dim i As Integer

            For i = 0 To intRowCount - 1
                Dim v As Object = gvwColumn.GetRowCellValue(i, gvwColumn.Columns.ColumnByFieldName("intSort"))

                If Convert.ToString(v).Length = 0 Then
                    Sort.Add(Convert.ToInt16(1))
                Else
                    intNextSort = Convert.ToInt16(v)
                    Sort.Add(Convert.ToInt16(v))
                End If
            Next i

            ' Sorting the Int16 values ascending puts the maximum at the last index, intRowCount -
            ' 1, since one value was added per row.
            Sort.Sort()

            If Sort.Count > 0 Then
                intNextSort = Sort(intRowCount - 1) + 1
            Else
                ' An empty grid starts numbering at 1.
                intNextSort = 1
            End If

            view.SetFocusedRowCellValue("intSort", intNextSort)

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Choosing Boolean in the format dropdown opens a BooleanFormat window prefilled with the
    ''' focused row's strFormatTrue and strFormatFalse texts. The window is non-modal, so this
    ''' handler returns at once. The row handle and view are passed to that form so it can address
    ''' the same row later.
    ''' </summary>
    Private Sub repFormatComboBox_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        'take info from click on grid, copy to appropriate area in form
        Try
            Dim editvalue As String = sender.Text
            Dim oldEditValue As String = sender.oldEditValue
            Dim blnTrue As String = sender.EditValue

            If editvalue = "Boolean" Then
                Dim grid As GridControl = CType(sender.Parent, GridControl)

                Dim gvw As GridView
                gvw = TryCast(grid.FocusedView, GridView)
                Dim intID As Integer
                intID = gvw.FocusedRowHandle

                Dim f As New BooleanFormat
                ' TopMost is set after Show so the non-modal window stays above the settings form
                ' while the user edits.
                f.Show()
                f.TopMost = True
                Dim strTrue As String
                Dim strFalse As String
                strTrue = gvw.GetFocusedRowCellValue("strFormatTrue").ToString
                strFalse = gvw.GetFocusedRowCellValue("strFormatFalse").ToString
                f.txtTrue.Text = strTrue
                f.txtFalse.Text = strFalse
                f.txtRowHandle.Text = intID
                f._GridColumnView = gvw
            End If

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub btnMoveUpColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUpColumn.Click
        PanelSort(gvwColumn, True)
    End Sub

    Private Sub btnMoveDownColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDownColumn.Click
        PanelSort(gvwColumn, False)
    End Sub

    ''' <summary>
    ''' Moves the focused row one place by swapping its intSort with its neighbour's; because the
    ''' DataView sorts on intSort, the swap reorders the rows. Moving up from handle 0 or down from
    ''' the last data row does nothing.
    ''' </summary>
    Public Sub PanelSort(ByVal view As GridView, ByVal blnUp As Boolean)
        Dim direction As Integer = 1
        Try
            Dim index As Integer = view.FocusedRowHandle
            If blnUp = True Then
                direction = -1
                If index <= 0 Then
                    Exit Sub
                End If
            Else
                If index >= view.DataRowCount - 1 Then
                    Exit Sub
                End If
            End If

            Dim row1 As System.Data.DataRow = view.GetDataRow(index)
            Dim row2 As System.Data.DataRow = view.GetDataRow(index + direction)

            ' Example: focused handle 2 holds intSort 3 and handle 1 holds 2. Moving up swaps them
            ' to 2 and 3, then focus goes to handle 1, where the moved row appears once the view
            ' re-sorts.
            Dim temp As Object = row1("intSort")
            Dim temp2 As Object = row2("intSort")

            row1("intSort") = temp2
            row2("intSort") = temp

            ' Focus moves to the neighbour's handle so it follows the moved row after RefreshData
            ' re-sorts the view.
            view.FocusedRowHandle = index + direction

            view.RefreshData()
            view.RefreshRow(view.FocusedRowHandle)

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Answering Yes sets _pblnClearLayout and then runs btnRefresh_ItemClick with Nothing
    ''' arguments, so the refresh happens with the flag raised. Answering No resets the flag to
    ''' False.
    ''' </summary>
    Private Sub btnClearLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearLayout.Click
        Try
            Beep()
            If MessageBox.Show("Warning! You are about to clear the grids layout.  All your grid layout settings such as column width, sort order, grouping, etc will be reset to the defaults." & vbNewLine & vbNewLine & "Are you sure you want to clear this grids layout?", "Clear Layout", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                _pblnClearLayout = True
                btnRefresh_ItemClick(Nothing, Nothing)
            Else
                _pblnClearLayout = False
            End If
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Same delete flow as the column editor, but against tblSMDashboardPanelFormat. Only button
    ''' index 1 deletes, unsaved rows are dropped from the grid alone, and the grid row goes only
    ''' after the database delete succeeds.
    ''' </summary>
    Private Sub repFormatColumnComboBox_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        Try
            If e.Button.Index = 1 Then
                Beep()
                If MessageBox.Show("Warning! You are about to Permanently Delete the '" & sender.editvalue & "' format condition.  All your settings for this condition will be lost if you delete it." & vbNewLine & vbNewLine & "Are you sure you want to delete this condition?", "Delete Condition", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    Dim grid As GridControl = CType(sender.Parent, GridControl)
                    Dim gvw As GridView
                    gvw = TryCast(grid.FocusedView, GridView)
                    Try
                        Dim cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\Dashboard.ddb")
                        Dim dr As System.Data.DataRow
                        dr = gvw.GetDataRow(gvw.FocusedRowHandle)
                        If String.IsNullOrEmpty(dr("intID").ToString) Then
                            'Remove from grid & dataset table
                            gvw.DeleteRow(gvw.FocusedRowHandle)
                            gvw.RefreshData()
                            Exit Try
                        End If
                        Dim cmd As OleDbCommand
                        cmd = cn.CreateCommand
                        Dim intRowID As Integer
                        ' The ID text is converted implicitly to Integer on assignment; an empty
                        ' ID never reaches here because of the check above.
                        intRowID = dr("intID").ToString

                        cn.Open()
                        Try
                            cmd.CommandText = "DELETE * FROM tblSMDashboardPanelFormat WHERE intID = " & intRowID
                            cmd.ExecuteNonQuery()
                        Finally
                            cn.Close()
                        End Try
                        'Remove from the grid
                        gvw.DeleteRow(gvw.FocusedRowHandle)
                        gvw.RefreshData()

                    Catch ex As Exception
                        UpdateLog(ex.Message, "")
                    End Try
                End If
            End If
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    Public Sub repFormatColumnComboBox_LostFocus(ByVal sender As Object, ByVal e As EventArgs)
        Try

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors setColumnGridOptions for gvwFormatCondition, refilling repFormatColumnComboBox with
    ''' the same column-name list from the selected data source.
    ''' </summary>
    Public Sub setGridFormatOptions()
        Dim View As GridView = gvwFormatCondition
        Try
            With View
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

                .Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(240, 255, 255)
                .Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(240, 255, 255)

                .Appearance.HorzLine.BackColor = Color.LightGray
                .Appearance.VertLine.BackColor = Color.LightGray

                .VertScrollVisibility = ScrollVisibility.Auto
                .Appearance.Row.ForeColor = Color.Black

                Dim arReturnedValue As ArrayList


                .OptionsCustomization.AllowSort = False
                .OptionsCustomization.AllowColumnMoving = False
                .OptionsCustomization.AllowColumnResizing = True
                .OptionsCustomization.AllowFilter = False

                arReturnedValue = New ArrayList
                arReturnedValue = GetColumnNamesWithAliases(Me.cboDataSource.Text)

                With Me.repFormatColumnComboBox
                    .Items.Clear()
                    .Items.AddRange(arReturnedValue)
                End With

            End With
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try


        View = Nothing
    End Sub

    Private Sub grdFormatCondition_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdFormatCondition.Enter
        Try
            ' As with the column grid, a panel name must exist before the format grid can be
            ' bound, since it drives both the filter and new-row defaults.
            If Me.txtPanelName.Text.Length = 0 Then
                Beep()
                MsgBox("You must enter a Panel Name first.")
                Me.txtPanelName.Focus()
                Exit Sub
            End If

            ' The dirty flag is saved and restored around the rebind so that entering the grid
            ' alone doesn't flag unsaved changes.
            _pblnDirty = Dirty.IsDirty

            ' Format conditions are filtered by panel name and style with quotes doubled, and
            ' ordered by intSort ascending.
            Me.grdFormatCondition.DataSource = New DataView(Me.ds.Tables("tblSMDashboardPanelFormat"), "strPanelName = '" & Me.txtPanelName.Text.Replace("'", "''") & "' AND strType = '" & Me.cboStyle.Text.Replace("'", "''") & "'", "intSort Asc", DataViewRowState.CurrentRows)

            Dirty.IsDirty = _pblnDirty
            setGridFormatOptions()
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Seeds a new format-condition row with defaults, the current panel name and the style text.
    ''' Unlike the column grid, strType is copied from cboStyle for any style, so the new row always
    ''' matches the grid's filter.
    ''' </summary>
    Private Sub repGridFormat_InitNewRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs)
        Dim view As ColumnView = CType(sender, ColumnView)
        Try
            view.SetFocusedRowCellValue("strPanelName", Me.txtPanelName.Text)
            view.SetFocusedRowCellValue("strCondition", "=")
            view.SetFocusedRowCellValue("intBackColor", "-1")
            view.SetFocusedRowCellValue("strFontStyle", "Regular")
            view.SetFocusedRowCellValue("intFontColor", "-16777216")
            view.SetFocusedRowCellValue("strApplyTo", "Cell")
            view.SetFocusedRowCellValue("ysnVisible", True)
            view.SetFocusedRowCellValue("strType", Me.cboStyle.Text)

            ' Same next-sort rule as the column grid: blanks count as 1, values are sorted, and
            ' the new row gets the largest value plus 1.
            Dim Sort As ArrayList = New ArrayList()
            Dim intNextSort As Integer
            Dim intRowCount As Integer = gvwFormatCondition.DataRowCount
            Dim i As Integer

            For i = 0 To intRowCount - 1
                Dim v As Object = gvwFormatCondition.GetRowCellValue(i, gvwFormatCondition.Columns.ColumnByFieldName("intSort"))

                If Convert.ToString(v).Length = 0 Then
                    Sort.Add(Convert.ToInt16(1))
                Else
                    intNextSort = Convert.ToInt16(v)
                    Sort.Add(Convert.ToInt16(v))
                End If
            Next i

            Sort.Sort()

            If Sort.Count > 0 Then
                intNextSort = Sort(intRowCount - 1) + 1
            Else
                intNextSort = 1
            End If

            view.SetFocusedRowCellValue("intSort", intNextSort)

        Catch ex As Exception
            UpdateLog(ex.Message, "")
            ' If computing the next sort number fails, the row still gets intSort 1 after the
            ' error is logged.
            view.SetFocusedRowCellValue("intSort", 1)
        End Try
    End Sub

End Class
