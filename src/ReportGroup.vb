' Lets the user add, reorder, delete and rename report groups and pick a default group, then
' writes the result back and refreshes the report manager form. On load, LoadData reads the groups
' into a dataset and binds the grid to a view sorted by intSort. The up/down buttons and new rows
' work only by changing intSort values, and the view re-sorts from them. OK calls SaveGroups,
' which needs frmManager to be set first because it rebinds that form's grids.
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Public Class ReportGroup : Inherits _base

  Dim dtReportGroup As DataTable
  ''' <summary>
  ''' Filled by LoadData and read again when the default group combo is entered, so the combo lists
  ''' the in-memory edits, including unsaved ones.
  ''' </summary>
  Dim dsGroups As DataSet
  ''' <summary>
  ''' Must be assigned by the caller before OK is pressed, since SaveGroups dereferences it without
  ''' a check.
  ''' </summary>
  Public frmManager As ReportManager

  Private Sub GroupTab_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try
      LookAndFeel.SkinName = _gstrSkin
      LookAndFeel.UseWindowsXPTheme = _gblnXPTheme
      Dim tmpCon As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Application.Info.DirectoryPath & "\Dashboard.ddb")
      tmpCon.Open()
      AccessData.DashboardDatabaseUpdateData(tmpCon, "tblSMReportGroup", "tblSMReportGroup.strRenameGroup", "tblSMReportGroup.strGroup", True, "", "")
      tmpCon.Close()

      LoadData(True)
    Catch ex As Exception
      UpdateLog(ex.Message, "")
    End Try
  End Sub

  Private Sub LoadData(ByVal blnUpdateGridView As Boolean)
    Dim dtDefault As New DataTable
    Dim strGroup As String
    Try
      dsGroups = ReportDatabaseOpen("ALL")
      dtReportGroup = dsGroups.Tables("tblSMReportGroup")

      ' Row handles follow intSort order through this sorted view, which GroupSort depends on when
      ' it picks the neighbour row to swap with.
      grdGroup.DataSource = New DataView(dsGroups.Tables("tblSMReportGroup"), "", "intSort Asc", DataViewRowState.CurrentRows)

      With gvwGroup
        ' User column sorting is turned off so the visible order stays the intSort order that the
        ' up/down buttons move rows in.
        .OptionsCustomization.AllowSort = False
        .OptionsNavigation.EnterMoveNextColumn = True
        .OptionsNavigation.AutoFocusNewRow = True
        .OptionsView.NewItemRowPosition = NewItemRowPosition.Bottom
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
        ' LoadData is called only from the Load handler in this file, so each handler is attached
        ' once.
        AddHandler gvwGroup.InitNewRow, AddressOf repGridColumn_InitNewRow
        AddHandler repGroupButton.ButtonClick, AddressOf repGroupButton_ButtonClick
      End With

      Dim i As Integer
      ' For every row, copies the first column's display text into the column named RenameName, so
      ' that column starts out equal to it.
      For i = 0 To gvwGroup.DataRowCount - 1
        Dim objC As GridColumn
        For Each objC In gvwGroup.Columns
          strGroup = gvwGroup.GetRowCellDisplayText(i, gvwGroup.Columns(0))
          If objC.Name = "RenameName" Then
            gvwGroup.SetRowCellValue(i, objC, strGroup)
          End If
        Next
      Next

      ' The combo shows the stored default; its list is filled only when the combo is entered.
      strGroup = AccessData.GetDefaultValue("SELECT strDefaultGroupName FROM tblSMDashboardSetting")
      cboDefaultGroup.Text = strGroup

      SetDataSaved(False)

    Catch ex As Exception
      UpdateLog(ex.Message, "")
    End Try
  End Sub

  Private Sub repGroupButton_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
    Try
      ' Only button index 0 deletes; Button2 (No) is the default, so pressing Enter cancels. The
      ' deleted row is left out of the grid's current rows, so SaveGroups does not reimport it.
      If e.Button.Index = 0 Then
        Beep()
        If MessageBox.Show("Warning! You are about to Permanently Delete the '" & sender.editvalue & "' Group.  All your reports inside this Group will be removed but not deleted." & vbNewLine & vbNewLine & "Are you sure you want to delete this Group?", "Delete Group", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
          ' The sender is the in-place button editor, whose parent is the grid, so the row removed
          ' is the focused row of the focused view.
          Dim grdReport As GridControl = sender.Parent
          Dim tempGridview As GridView = TryCast(grdReport.FocusedView, GridView)
          tempGridview.DeleteRow(tempGridview.FocusedRowHandle)
          tempGridview.RefreshData()
        End If
      End If
    Catch ex As Exception
      UpdateLog(ex.Message, "")
    End Try
  End Sub

  Private Sub repGridColumn_InitNewRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs)
    Try
      Dim intSort As Integer
      ' Gives the new row a sort value of 1 at once; it is then raised to one past the largest
      ' existing intSort, so an empty grid yields 1 and existing values 1, 2, 5 yield 6.
      sender.SetFocusedRowCellValue("intSort", 1)

      Dim grdReport As GridControl = sender.GridControl
      Dim tempGridview As GridView = TryCast(grdReport.FocusedView, GridView)

      Dim i As Integer
      intSort = 0
      Dim strGroup As String
      For i = 0 To tempGridview.DataRowCount - 1
        strGroup = tempGridview.GetDataRow(i)("strGroup").ToString()
        Try
          ' A row whose intSort cannot be converted, such as a null, is logged and skipped by this
          ' inner Try, so the scan continues.
          If intSort < CInt(tempGridview.GetDataRow(i)("intSort")) Then intSort = tempGridview.GetDataRow(i)("intSort")
        Catch ex As Exception
          UpdateLog(ex.Message, "")
        End Try
      Next

      sender.SetFocusedRowCellValue("intSort", intSort + 1)
      ' The current user is stamped on the row because SaveGroups deletes and rewrites groups by
      ' strUserName.
      sender.SetFocusedRowCellValue("strUserName", _gstrUserName)
    Catch ex As Exception
      UpdateLog(ex.Message, "")
    End Try
  End Sub

  Private Sub cboDefaultGroup_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDefaultGroup.Enter
    Try
      ' The list is rebuilt on every entry; Select with a sort returns current rows in intSort
      ' order, so deleted groups drop out.
      cboDefaultGroup.Properties.Items.Clear()
      dsGroups.Tables("tblSMReportGroup").DefaultView.Sort = "intSort"

      Dim rowFound As DataRow
      For Each rowFound In dsGroups.Tables("tblSMReportGroup").Select("", "intSort")
        cboDefaultGroup.Properties.Items.Add(rowFound("strGroup"))
      Next

    Catch ex As Exception
      UpdateLog(ex.Message, "")
    End Try
  End Sub

  ''' <summary>
  ''' Closes without saving; edits in dsGroups are only written by SaveGroups.
  ''' </summary>
  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    Me.Close()
  End Sub

  Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
    Try
      SaveGroups()
      Me.Close()
    Catch ex As Exception
      UpdateLog(ex.Message, "")
    End Try
  End Sub

  Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
    GroupSort(gvwGroup, True)
  End Sub
  Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
    GroupSort(gvwGroup, False)
  End Sub

  ''' <summary>
  ''' Swaps intSort between the focused row and its neighbour, then moves focus along. For example,
  ''' with handle 3 focused, Up swaps with handle 2 and focuses 2, so repeated clicks keep moving
  ''' the same group. Up on the first row or Down on the last does nothing.
  ''' </summary>
  Public Sub GroupSort(ByVal gv As GridView, ByVal blnUp As Boolean)
    Dim intDirection As Integer = 1
    Try
      With gv
        ' Returns focus to the grid after the button click so the focused row stays active.
        CType(.GridControl, GridControl).Focus()

        Dim oldIndex As Integer
        Dim oldRow, swapRow As DataRow
        Dim sort1, sort2 As Object

        oldIndex = .FocusedRowHandle

        If blnUp Then
          intDirection = -1
          If oldIndex <= 0 Then
            Exit Sub
          End If
        Else
          If oldIndex >= .DataRowCount - 1 Then
            Exit Sub
          End If
        End If

        oldRow = .GetDataRow(oldIndex)
        swapRow = .GetDataRow(oldIndex + intDirection)

        sort1 = oldRow("intSort")
        sort2 = swapRow("intSort")

        oldRow("intSort") = sort2
        swapRow("intSort") = sort1

        .FocusedRowHandle = oldIndex + intDirection
        .RefreshData()
        .RefreshRow(.FocusedRowHandle)
      End With
    Catch ex As Exception
      UpdateLog(ex.Message, "")
    End Try
  End Sub

  ''' <summary>
  ''' Deletes the current user's group rows from the database, reloads the dataset, and imports
  ''' every current grid row. It then moves reports to renamed groups, works out the default group
  ''' and saves. The delete runs outside the Try, so a failure there reaches btnOk_Click, which logs
  ''' it and keeps the form open.
  ''' </summary>
  Public Sub SaveGroups()
    Dim dsSub As New DataSet
    Dim dtQuickList As New DataTable
    Dim list As New List(Of String)
    Dim strOldGroup, strNewGroup As String
    Dim blnDefaultGroup As Boolean = True
    Dim tmpConnection As OleDbConnection

    tmpConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Application.Info.DirectoryPath & "\Dashboard.ddb")
    tmpConnection.Open()
    AccessData.DashboardDatabaseDeleteData(tmpConnection, "tblSMReportGroup", "strUserName = '" & _gstrUserName.Replace("'", "''") & "'")
    tmpConnection.Close()

    dsSub = ReportDatabaseOpen("ALL")
    dtQuickList = dsSub.Tables("tblSMReportGroup")

    Try
      For Each r In CType(grdGroup.DataSource, DataView).ToTable().Rows
        dtQuickList.ImportRow(r)
      Next
      Dim rowCounter As Integer
      For rowCounter = 0 To gvwGroup.DataRowCount - 1
        strOldGroup = gvwGroup.GetRowCellDisplayText(rowCounter, gvwGroup.Columns("strGroup"))
        strNewGroup = gvwGroup.GetRowCellDisplayText(rowCounter, gvwGroup.Columns("strRenameGroup"))

        'Save Report Group Name
        If strOldGroup <> strNewGroup Then
          Dim rowFound As DataRow
          For Each rowFound In dsSub.Tables("tblSMReport").Select("strGroup = '" & strNewGroup.Replace("'", "''") & "' AND strUserName = '" & _gstrUserName.Replace("'", "''") & "'")
            rowFound("strGroup") = strOldGroup
          Next
        End If

        'Default Group Process'
        If blnDefaultGroup Then
          blnDefaultGroup = False
          If cboDefaultGroup.Text.Length = 0 Then cboDefaultGroup.Text = strOldGroup
        Else
          blnDefaultGroup = False
        End If

        ' A default that matches the rename value follows the group. For example, with default "A"
        ' and a row of strGroup "B", strRenameGroup "A", the default becomes "B".
        If strNewGroup = cboDefaultGroup.Text Then
          cboDefaultGroup.Text = strOldGroup
        End If
      Next

      'Update Report Group Name
      ReportDatabaseSave(dsSub, "ALL")

      'Update Default Group Name
      tmpConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Application.Info.DirectoryPath & "\Dashboard.ddb")
      tmpConnection.Open()
      AccessData.DashboardDatabaseUpdateData(tmpConnection, "tblSMDashboardSetting", "strDefaultGroupName", cboDefaultGroup.Text, False, "", "")
      tmpConnection.Close()

      'Save All Table for OtherForm to retrieve
      frmManager.grdGroup.DataSource = New DataView(dsSub.Tables("tblSMReportGroup"), "", "intSort Asc", DataViewRowState.CurrentRows)
      ' Shows the reports of the manager's focused group, keyed on that row's first column. With
      ' no focused row the filter uses an empty name. Quotes are doubled so the name cannot break
      ' the filter string.
      Dim rowGroup As DataRow = frmManager.gvwGroup.GetDataRow(frmManager.gvwGroup.FocusedRowHandle)
      Dim strGroup As String = If(rowGroup Is Nothing, "", CStr(rowGroup(0)))
      frmManager.grdReport.DataSource = New DataView(dsSub.Tables("tblSMReport"), "strGroup = '" & strGroup.Replace("'", "''") & "'", "intSort Asc", DataViewRowState.CurrentRows)
      frmManager.RefreshReports()
    Catch ex As Exception
      UpdateLog(ex.Message, "")
    End Try

  End Sub


End Class
