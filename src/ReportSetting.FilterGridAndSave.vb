' Handles the report-settings form's filter grid and its New and Save actions. Filter rows sit in
' a DataView over dsReport's tblSMReportFilter table, sorted on intSort. The combo editor events
' fill in the focused row's column, data type and starting condition, and the move buttons reorder
' rows by swapping intSort values. Save checks four required fields, then writes the report row
' and every grid filter row into a freshly opened dataset in one ReportDatabaseSave call. After
' that it reloads dsReport and rebinds the grid. The shared flag DashboardData._gblnNewReport
' decides whether Save updates the user's existing report or adds a new one.
#Region "Imports"

Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Imports System.Data.OleDb

#End Region

Partial Public Class ReportSetting
    Inherits iGuide._base

#Region "Declarations"

#End Region

#Region "Filter Grid Layout"

    ''' <summary>
    ''' Button index 1 of the column combo editor acts as delete, and the confirmation defaults to
    ''' No (Button2). Once the user confirms, the focused row always leaves the grid. It is deleted
    ''' from tblSMReportFilter first only when it carries an intID.
    ''' </summary>
    Private Sub repColumnComboBox_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        Try

            If e.Button.Index = 1 Then
                Beep()

                If MessageBox.Show("Warning! You are about to Permanently Delete the '" & sender.editvalue & "' filter.  All your settings for this filter will be lost if you delete it." & vbNewLine & vbNewLine & "Are you sure you want to delete this filter?", _
                        "Delete Filter", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                    Dim objGrid As DevExpress.XtraGrid.GridControl
                    Dim objView As DevExpress.XtraGrid.Views.Grid.GridView
                    ' sender is late-bound; this relies on the in-place editor's Parent being the
                    ' hosting GridControl, whose FocusedView supplies the row to delete.
                    objGrid = sender.Parent
                    objView = TryCast(objGrid.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)

                    Dim oconn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\Dashboard.ddb")
                    Try
                        Dim intID As Integer

                        Dim data As DataRow = objView.GetDataRow(objView.FocusedRowHandle)
                        ' An empty intID marks a row added in the grid and never saved, so
                        ' removing it from the view is enough. Exit Sub still runs the Finally
                        ' block below.
                        If String.IsNullOrEmpty(data.Item("intID").ToString) Then
                            objView.DeleteRow(objView.FocusedRowHandle)

                            objView.RefreshData()

                            Exit Sub
                        End If
                        Dim command As OleDbCommand = oconn.CreateCommand
                        intID = CType((data.Item("intID").ToString), Integer)

                        oconn.Open()
                        command.CommandText = "DELETE * FROM tblSMReportFilter WHERE intID = " & intID
                        command.ExecuteNonQuery()
                        oconn.Close()

                        ' The grid row is removed only after ExecuteNonQuery succeeds; if the
                        ' database delete throws, the Catch logs it and the row stays visible.
                        objView.DeleteRow(objView.FocusedRowHandle)
                        objView.RefreshData()

                    Catch ex As Exception
                        Log.UpdateLog(ex.Message, "")
                    Finally
                        ' Runs on every exit path, including the early Exit Sub; closing an
                        ' already closed OleDbConnection does nothing.
                        oconn.Close()
                    End Try

                End If
            End If


        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")

        End Try
    End Sub

    ''' <summary>
    ''' Looks up the chosen column's type in DashboardLoad._ColumnList and falls back to "Text" when
    ''' no entry matches. It then writes column, type and a starting condition into _View's focused
    ''' row. For example, a column listed with type "Date" gets strCondition "All Dates", while any
    ''' other type gets "=".
    ''' </summary>
    Private Sub repColumnComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim strColumn As String = ""
            Dim strDataType As String = "Text"
            strColumn = sender.EditValue

            For Each list As DashboardLoad.ColumnList In DashboardLoad._ColumnList
                If list.ColumnName = strColumn Then
                    strDataType = list.ColumnType
                    Exit For
                End If
            Next

            _View.SetRowCellValue(_View.FocusedRowHandle, "strColumn", strColumn)

            If strDataType = "Date" Then
                _View.SetRowCellValue(_View.FocusedRowHandle, "strDataType", strDataType)
                _View.SetRowCellValue(_View.FocusedRowHandle, "strCondition", "All Dates")
            Else
                _View.SetRowCellValue(_View.FocusedRowHandle, "strDataType", strDataType)
                _View.SetRowCellValue(_View.FocusedRowHandle, "strCondition", "=")
            End If

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Changing the data type alone resets the condition the same way, with "All Dates" for Date
    ''' and "=" for the rest.
    ''' </summary>
    Private Sub repDataTypeComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim strDataType As String
            strDataType = sender.EditValue

            If strDataType = "Date" Then
                _View.SetRowCellValue(_View.FocusedRowHandle, "strCondition", "All Dates")
            Else
                _View.SetRowCellValue(_View.FocusedRowHandle, "strCondition", "=")
            End If

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")

        End Try
    End Sub
    Private Sub btnMoveUpColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUpColumn.Click
        FilterGridSort(gvwFilter, True)
    End Sub
    Private Sub btnMoveDownColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDownColumn.Click
        FilterGridSort(gvwFilter, False)
    End Sub
    ''' <summary>
    ''' Moves the focused row by swapping its intSort with its neighbour's rather than moving
    ''' DataRows. Because the grid's DataView sorts on intSort, RefreshData then shows the row one
    ''' place up or down. Up stops at handle 0 and down at DataRowCount - 1. For example, handle 2
    ''' moving up gives intAdj 1, and intSort values 3 and 2 become 2 and 3.
    ''' </summary>
    Sub FilterGridSort(ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal blnUp As Boolean)
        Dim intDirection As Integer = 1

        Try
            Dim intTarget As Integer
            Dim intAdj As Integer

            intTarget = view.FocusedRowHandle
            If blnUp Then
                intDirection = -1
                If intTarget <= 0 Then Exit Sub
            Else
                If intTarget >= view.DataRowCount - 1 Then Exit Sub
            End If
            intAdj = intTarget + intDirection

            Dim objRow As System.Data.DataRow = view.GetDataRow(intTarget)
            Dim objAdj As System.Data.DataRow = view.GetDataRow(intAdj)

            ' Held as Object so the values, DBNull included, are swapped as they are without
            ' conversion.
            Dim intTEMP As Object = objRow("intSort")
            Dim intADJTEMP As Object = objAdj("intSort")

            'Swap sort values
            objRow("intSort") = intADJTEMP
            objAdj("intSort") = intTEMP

            ' Focus follows the moved row to its new handle, so repeated clicks keep moving the
            ' same row.
            view.FocusedRowHandle = intTarget + intDirection
            view.RefreshData()
            view.RefreshRow(view.FocusedRowHandle)

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try

    End Sub


#End Region

#Region "Report Settings"

    ''' <summary>
    ''' Button 0 stores the selected connection name in DashboardLoad._gstrConnection before opening
    ''' the Connection form modeless and on top; button 1 does nothing.
    ''' </summary>
    Private Sub cboConnectionName_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboConnectionName.ButtonClick
        Try

            If e.Button.Index = 0 Then
                DashboardLoad._gstrConnection = cboConnectionName.EditValue

                Dim Connection As New Connection
                Connection.Show()
                Connection.TopMost = True
            ElseIf e.Button.Index = 1 Then
            End If

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")

        End Try
    End Sub

    ''' <summary>
    ''' The list is rebuilt from tblSMDashboardConnection each time the dropdown opens, so it
    ''' reflects the table's current contents.
    ''' </summary>
    Private Sub cboConnectionName_QueryPopUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboConnectionName.QueryPopUp
        Try

            Dim ds As New DataSet  'Create dataset variable
            ds = DashboardData.DashboardDatabaseOpen("tblSMDashboardConnection", "") 'Fill the dataset

            cboConnectionName.Properties.Items.Clear()

            For Each row As Object In ds.Tables("tblSMDashboardConnection").Rows
                cboConnectionName.Properties.Items.Add(row("strConnectionName"))
            Next

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")

        End Try
    End Sub

    ''' <summary>
    ''' Groups are re-listed on every Enter in intSort order through Select's sort argument. The
    ''' DefaultView.Sort assignment affects only the table's default view, not the rows Select
    ''' returns.
    ''' </summary>
    Private Sub cboGroup_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGroup.Enter
        Try

            cboGroup.Properties.Items.Clear()

            Dim drNew As DataRow

            dsReport.Tables("tblSMReportGroup").DefaultView.Sort = "intSort"

            For Each drNew In dsReport.Tables("tblSMReportGroup").Select("", "intSort")
                cboGroup.Properties.Items.Add(drNew("strGroup"))
            Next

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")

        End Try
    End Sub

    ''' <summary>
    ''' Keeps the window caption in step with the report name; any error is ignored.
    ''' </summary>
    Private Sub txtReportName_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReportName.EditValueChanged
        Try
            Text = "Report Settings - [" & txtReportName.EditValue & "]"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A blank description defaults to the report name when the name box loses focus.
    ''' </summary>
    Private Sub txtReportName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReportName.Leave
        Try
            If txtDescription.Text = "" Then txtDescription.Text = txtReportName.Text
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Validation stops at the first empty field and focuses it. The whole
    ''' ReportDatabaseOpen("ALL") dataset is loaded, edited and written back in a single
    ''' ReportDatabaseSave call. Any exception before that call is logged and nothing is saved.
    ''' </summary>
    Public Sub btnSave_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSave.ItemClick
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim drNewReport As DataRow = Nothing
        Dim dsNewFilter As DataRow = Nothing
        Dim blnNew As Boolean = False
        Dim intID As Integer = 0
        Dim intCount As Integer = 0

        Try

            If txtReportName.Text = "" Then
                Beep()
                MsgBox("You must enter a Report Name before you can save the Report.", MsgBoxStyle.OkOnly, "Report Name Required")
                txtReportName.Focus()
                Exit Sub
            End If

            If cboConnectionName.Text = "" Then
                Beep()
                MsgBox("You must select a Connection before you can save the Report.", MsgBoxStyle.OkOnly, "Select Connection")
                cboConnectionName.Focus()
                Exit Sub
            End If

            If cboGroup.Text = "" Then
                Beep()
                MsgBox("You must select a Report Group before you can save the Report.", MsgBoxStyle.OkOnly, "Select Group")
                cboGroup.Focus()
                Exit Sub
            End If

            If cboDataSource.Text = "" Then
                Beep()
                MsgBox("You must enter a valid Query before you can save the Report.", MsgBoxStyle.OkOnly, "Enter Query")
                cboDataSource.Focus()
                Exit Sub
            End If

            ds = DashboardData.ReportDatabaseOpen("ALL")  'Create dataset variable

            If Not DashboardData._gblnNewReport Then
                'Update old report
                drNewReport = ds.Tables("tblSMReport").Select("strReportName = '" & Replace(Reports._gstrReport, "'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'")(0)
                blnNew = False
            Else
                'Be sure the new report name isn't the same as an existing report name
                Dim ReportDataName As String = ""
                ' The duplicate check compares names case-insensitively across every row of
                ' tblSMReport, whatever its user, so "Sales" clashes with an existing "SALES".
                For Each drNewReport In ds.Tables("tblSMReport").Rows
                    ReportDataName = drNewReport("strReportName")
                    If ReportDataName.ToLower = txtReportName.Text.ToLower Then
                        Beep()
                        Dim message As String = "A Report already exists with this name." & vbNewLine & vbNewLine & "Please enter a unique Report Name and try to save it again."
                        Dim title As String = "Duplicate Report Name"
                        MsgBox(message, MsgBoxStyle.OkOnly, title)
                        Exit Sub
                    End If
                Next

                drNewReport = ds.Tables("tblSMReport").NewRow()
                blnNew = True
            End If

            Dim lpstrReport = CType(txtReportName.EditValue, String)

            drNewReport("strReportName") = txtReportName.EditValue
            drNewReport("strDescription") = txtDescription.EditValue
            drNewReport("strReportType") = "User"
            drNewReport("strGroup") = cboGroup.EditValue
            drNewReport("strDatasource") = cboDataSource.EditValue
            drNewReport("strConnectionName") = cboConnectionName.EditValue

            ' The same moment is stored in the row and shown in the date box.
            drNewReport("dtmDateModified") = Now

            txtDateModified.Text = CStr(Now)
            drNewReport("strSize") = txtSize.EditValue


            ' oleReport is written only when rptImport holds a report; otherwise the row keeps its
            ' current value.
            If rptImport IsNot Nothing Then
                drNewReport("oleReport") = rptImport
            End If

            drNewReport("strUserName") = DashboardData._gstrUserName


            If blnNew Then 'Means data connection to the table is remained; adding sort
                ' A new report goes to the end of its group, at one more than the group's highest
                ' intSort, so a maximum of 4 gives 5. Double quotes in the group name are doubled
                ' inside the quoted literal.
                Dim intValue As Integer = AccessData.GetDefaultValue("SELECT Max(intSort) AS intMax FROM tblSMReport WHERE strGroup = """ & Replace(CStr(cboGroup.EditValue), """", """""") & """")
                drNewReport("intSort") = intValue + 1
            End If

            If DashboardData._gblnNewReport Then
                ' Only a new row needs adding; an existing row was edited in place and is already
                ' in the table.
                ds.Tables("tblSMReport").Rows.Add(drNewReport)
            End If
            Try

                ' Commits a value still open in a cell editor, so the grid's DataView holds it
                ' before rows are copied.
                gvwFilter.PostEditor()

                dt = ds.Tables("tblSMReportFilter")

                ' The primary key on intID is what lets Rows.Find locate saved filter rows in the
                ' freshly loaded table.
                dt.PrimaryKey = New DataColumn() {dt.Columns("intID")}

                ' ToTable takes a snapshot of the rows the view currently shows, in its intSort
                ' order.
                For Each dsNewFilter In CType(grdFilter.DataSource, DataView).ToTable.Rows
                    If dsNewFilter("intID").ToString.Length > 0 Then
                        intID = dsNewFilter("intID")
                        drNewReport = dt.Rows.Find(intID)
                    Else
                        ' New filter rows get the next intID after the highest one held, in grid
                        ' order, so they collide neither with each other nor with earlier saves.
                        intCount = Val(dt.Compute("Max(intID)", "").ToString) + 1
                        drNewReport = Nothing
                    End If

                    ' Saved filter rows are updated field by field. strReportName is rewritten as
                    ' well, so the filters follow the report's current name.
                    If drNewReport IsNot Nothing Then
                        drNewReport("strReportName") = txtReportName.EditValue
                        drNewReport("strColumn") = dsNewFilter("strColumn")
                        drNewReport("strDataType") = dsNewFilter("strDataType")
                        drNewReport("strCondition") = dsNewFilter("strCondition")
                        drNewReport("strCriteria") = dsNewFilter("strCriteria")
                        drNewReport("strCriteria2") = dsNewFilter("strCriteria2")
                        drNewReport("strJoin") = dsNewFilter("strJoin")
                        drNewReport("intSort") = dsNewFilter("intSort")
                        drNewReport("strUserName") = DashboardData._gstrUserName
                    Else
                        ' Unsaved filter rows are added with the same fields plus the intID worked
                        ' out above.
                        drNewReport = dt.NewRow
                        drNewReport("strReportName") = txtReportName.EditValue
                        drNewReport("strColumn") = dsNewFilter("strColumn")
                        drNewReport("strDataType") = dsNewFilter("strDataType")
                        drNewReport("strCondition") = dsNewFilter("strCondition")
                        drNewReport("strCriteria") = dsNewFilter("strCriteria")
                        drNewReport("strCriteria2") = dsNewFilter("strCriteria2")
                        drNewReport("strJoin") = dsNewFilter("strJoin")
                        drNewReport("intSort") = dsNewFilter("intSort")
                        drNewReport("intID") = intCount
                        drNewReport("strUserName") = DashboardData._gstrUserName
                        dt.Rows.Add(drNewReport)
                    End If
                Next

            Catch ex As Exception
                Log.UpdateLog(ex.Message, "")
            End Try

            ' Report and filter changes reach the database together in this one call.
            DashboardData.ReportDatabaseSave(ds, "ALL")

            ' The new-report flag is cleared only once the report has been saved.
            DashboardData._gblnNewReport = False

            ' Marks the form clean now that its contents are stored.
            Dirty.IsDirty = False
            Dirty.SetDataSaved(True)

            ' _pstrReport keeps the saved name for filtering the reloaded grid below. The name box
            ' is then disabled so the saved report's name cannot be edited here.
            _pstrReport = CType(txtReportName.EditValue, String)

            txtReportName.Enabled = False

            ' dsReport is reloaded so Undo shows what was saved, and the grid then holds the saved
            ' database rows instead of rows carrying the temporary intID values.
            dsReport = DashboardData.ReportDatabaseOpen("ALL")
            ' Sorting ascending on intSort is what FilterGridSort relies on to show swapped rows
            ' in their new places.
            grdFilter.DataSource = New DataView(dsReport.Tables("tblSMReportFilter"), "strReportName = '" & Replace(_pstrReport, "'", "''") & "'", "intSort Asc", DataViewRowState.CurrentRows)

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub


    ''' <summary>
    ''' Clears the form for a new report and fills in defaults: the connection from
    ''' DashboardData.GetConnectionDataType("") and the group from strDefaultGroupName in
    ''' tblSMDashboardSetting.
    ''' </summary>
    Public Sub btnNew_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNew.ItemClick
        Try
            txtReportName.Enabled = True
            txtReportName.Text = ""

            cboGroup.Text = ""
            txtDescription.Text = ""

            cboDataSource.Text = ""

            txtDateModified.Text = CStr(Now)
            txtSize.Text = "0 KB"

            'Set Defaults
            Dim strConnectionName As String
            Dim strGroup As String

            strConnectionName = DashboardData.GetConnectionDataType("")
            cboConnectionName.Text = strConnectionName

            strGroup = CType(AccessData.GetDefaultValue("SELECT strDefaultGroupName FROM tblSMDashboardSetting"), String)
            cboGroup.Text = strGroup

            ' The filter uses the report name text box that was just cleared above, so only rows
            ' whose strReportName matches that text appear. setGridFilterOptions is then called on
            ' the rebound grid.
            grdFilter.DataSource = New DataView(dsReport.Tables("tblSMReportFilter"), "strReportName = '" & txtReportName.Text & "'", "intSort Asc", DataViewRowState.CurrentRows)
            setGridFilterOptions()

            ' Defaults filled in above don't count as unsaved edits.
            Dirty.IsDirty = False
            txtReportName.Focus()
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

#End Region

End Class
