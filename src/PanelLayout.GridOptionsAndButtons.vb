' Sets up the grids that list dashboard panels for each layout column, and handles the form's OK,
' Cancel and move up/down buttons. setGridViewOptions prepares one of the six views gvwColumn1 to
' gvwColumn6: it shows only the panel name, gives it a combo editor, and hooks the focus-change
' and new-row handlers that fill in each added row. The views stay ordered by the hidden intSort
' column, and PanelSort reorders rows by swapping intSort values between neighbouring rows. Errors
' are written to UpdateLog instead of being raised.
Imports DevExpress.Data
Imports DevExpress.Skins
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class PanelLayout
    Inherits _base


    ''' <summary>
    ''' The view's data source must already be bound, because PopulateColumns builds the columns
    ''' from it and later lines look up strPanelName and intSort by name. If a column is missing,
    ''' the exception is logged and the rest of the setup is skipped. Each call adds two more
    ''' buttons to repCombo and attaches the three handlers again.
    ''' </summary>
    Public Sub setGridViewOptions(ByVal gv As GridView, ByVal repCombo As RepositoryItemComboBox, ByVal strCaption As String)

        With gv

            Try

                .PopulateColumns()
                ' Users cannot sort by clicking headers, so the order on screen comes only from
                ' the intSort ascending sort set below.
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


                ' Every column is hidden first, and only strPanelName is made visible again
                ' further down.
                For Each column In .Columns
                    column.visible = False
                Next


                With repCombo

                    ' Buttons(0) is the combo's existing button; it is kept as the drop-down arrow
                    ' on the right.
                    .Buttons(0).Kind = ButtonPredefines.DropDown
                    .Buttons(0).IsLeft = False

                    .BestFitWidth = -1
                    .DropDownRows = 35

                    ' With the text box hidden, the cell cannot be typed into and shows only the
                    ' chosen value.
                    .TextEditStyle = TextEditStyles.HideTextEditor

                    .ImmediatePopup = False
                    .ShowDropDown = ShowDropDown.DoubleClick

                    .Appearance.TextOptions.VAlignment = VertAlignment.Center

                    .Sorted = True


                    Dim btnEdit As EditorButton = New EditorButton(ButtonPredefines.OK)
                    btnEdit.IsLeft = False
                    btnEdit.ToolTip = "Edit Panel"
                    .Buttons.Add(btnEdit)


                    Dim btnRemove As EditorButton = New EditorButton(ButtonPredefines.Delete)
                    btnRemove.IsLeft = True
                    btnRemove.ToolTip = "Remove Panel"
                    .Buttons.Add(btnRemove)

                    ' After the two Adds the buttons are at index 0 (drop-down), 1 (edit) and 2
                    ' (remove), so the action button is the edit button.
                    .ActionButtonIndex = 1

                End With

                AddHandler repCombo.ButtonClick, AddressOf repCombo_ButtonClick
                AddHandler .FocusedRowChanged, AddressOf repGridColumn_FocusedRowChanged
                AddHandler .InitNewRow, AddressOf repGridColumn_InitNewRow

                .Columns("strPanelName").Visible = True
                ' intSort stays hidden but drives the row order, which is what PanelSort depends
                ' on.
                .Columns("intSort").SortOrder = ColumnSortOrder.Ascending
                .Columns("strPanelName").ShowButtonMode = ShowButtonModeEnum.ShowAlways
                .Columns("strPanelName").ColumnEdit = repCombo
                .Columns("strPanelName").Caption = strCaption
                .Columns("strPanelName").OptionsColumn.AllowEdit = True
                .Columns("strPanelName").OptionsColumn.ReadOnly = False
                .Columns("strPanelName").OptionsColumn.AllowFocus = True
                .Columns("strPanelName").OptionsFilter.AllowFilter = False

            Catch ex As Exception
                UpdateLog(ex.Message, "")
            End Try

        End With

    End Sub

    ''' <summary>
    ''' Panels are saved before the dashboard is cleared and reloaded, so the reload sees the saved
    ''' data. If any step throws, the form stays open and Dirty.IsDirty keeps its value.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnOk.Click

        Try

            SavePanels()

            DashboardClear()
            LoadDashboard("Dashboard_Load_All", "")

            Dirty.IsDirty = False
            Me.Close()
            Dashboard.Visible = (True)

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnCancel.Click
        ' The flag is set before Close, so it is already true while the form is closing.
        blnCancel = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Moves the focused row one place by swapping its intSort with the neighbouring row and
    ''' re-sorting. For example, with intSort 1, 2, 3 and row 1 focused, moving up swaps values so
    ''' row 1 gets 1 and row 0 gets 2. After RefreshData the rows change places and focus moves to
    ''' handle 0.
    ''' </summary>
    Public Sub PanelSort(ByVal gv As GridView, ByVal blnUp As Boolean)

        Dim intInc As Integer = 1

        Try

            With gv

                .GridControl.Focus()

                Dim intIndex As Integer = .FocusedRowHandle

                'UP
                If blnUp Then
                    intInc = -1
                    ' The first row cannot move up, and a negative handle also exits here.
                    If intIndex <= 0 Then Exit Sub
                    'DOWN
                Else
                    ' The last data row cannot move down.
                    If intIndex >= .DataRowCount - 1 Then Exit Sub
                End If

                Dim rowCurrent As DataRow = .GetDataRow(intIndex)
                Dim rowOther As DataRow = .GetDataRow(intIndex + intInc)

                ' Values are swapped, not rows, so if two rows share the same intSort nothing
                ' moves on screen.
                Dim objCurrent As Object = rowCurrent("intSort")
                Dim objOther As Object = rowOther("intSort")
                rowCurrent("intSort") = objOther
                rowOther("intSort") = objCurrent

                .RefreshData()
                ' Row handles follow the sorted order, so the moved row now sits at intIndex +
                ' intInc.
                .FocusedRowHandle = intIndex + intInc

            End With
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Each of the six up/down button pairs drives the view with the same number.
    ''' </summary>
    Private Sub btnUp1_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnUp1.Click
        PanelSort(gvwColumn1, True)
    End Sub

    Private Sub btnDown1_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnDown1.Click
        PanelSort(gvwColumn1, False)
    End Sub

    Private Sub btnUp2_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnUp2.Click
        PanelSort(gvwColumn2, True)
    End Sub

    Private Sub btnDown2_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnDown2.Click
        PanelSort(gvwColumn2, False)
    End Sub

    Private Sub btnUp3_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnUp3.Click
        PanelSort(gvwColumn3, True)
    End Sub

    Private Sub btnDown3_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnDown3.Click
        PanelSort(gvwColumn3, False)
    End Sub

    Private Sub btnUp4_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnUp4.Click
        PanelSort(gvwColumn4, True)
    End Sub

    Private Sub btnDown4_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnDown4.Click
        PanelSort(gvwColumn4, False)
    End Sub

    Private Sub btnUp5_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnUp5.Click
        PanelSort(gvwColumn5, True)
    End Sub

    Private Sub btnDown5_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnDown5.Click
        PanelSort(gvwColumn5, False)
    End Sub

    Private Sub btnUp6_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnUp6.Click
        PanelSort(gvwColumn6, True)
    End Sub

    Private Sub btnDown6_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnDown6.Click
        PanelSort(gvwColumn6, False)
    End Sub

    ''' <summary>
    ''' On every focus change, refreshes the items of the combo attached to strPanelName. sender is
    ''' late-bound, and the lookup sits outside the Try, so an error there is not logged by this
    ''' method.
    ''' </summary>
    Public Sub repGridColumn_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs)

        Dim repCombo As RepositoryItemComboBox = CType(sender.Columns("strPanelName").ColumnEdit, RepositoryItemComboBox)

        Try
            repUpdateComboBoxItems(repCombo)

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try

    End Sub

    Private Sub repGridColumn_InitNewRow(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs)

        Dim strPanelName As String = ""

        Try

            strPanelName = sender.EditingValue
            ' Single quotes are doubled so the filter stays valid: Q1's Panel becomes 'Q1''s
            ' Panel'. A null editing value becomes an empty name. The filter stays on DefaultView
            ' after this method returns.
            dtDashboardPanel.DefaultView.RowFilter = "strPanelName = '" & If(strPanelName, "").Replace("'", "''") & "'"

            Dim dt As DataTable = dtDashboardPanel.DefaultView.ToTable

            ' Each column of each matching row is copied into the new row, so with several matches
            ' the last one wins. With no match, only the values set below are filled.
            For Each row As DataRow In dt.Rows
                For Each column As DataColumn In dt.Columns
                    sender.SetRowCellValue(e.RowHandle, column.ColumnName, row(column))
                Next
            Next


            ' The view's name maps to column number 1 to 6; any other name leaves intColumn unset.
            If sender.Name = "gvwColumn1" Then
                sender.SetFocusedRowCellValue("intColumn", 1)
            ElseIf sender.Name = "gvwColumn2" Then
                sender.SetFocusedRowCellValue("intColumn", 2)
            ElseIf sender.Name = "gvwColumn3" Then
                sender.SetFocusedRowCellValue("intColumn", 3)
            ElseIf sender.Name = "gvwColumn4" Then
                sender.SetFocusedRowCellValue("intColumn", 4)
            ElseIf sender.Name = "gvwColumn5" Then
                sender.SetFocusedRowCellValue("intColumn", 5)
            ElseIf sender.Name = "gvwColumn6" Then
                sender.SetFocusedRowCellValue("intColumn", 6)
            End If

            ' The scan below reads the grid's focused view, not sender directly.
            Dim gc As GridControl = sender.GridControl
            Dim gv As GridView = TryCast(gc.FocusedView, GridView)
            Dim intMaxSort As Integer = 0
            Dim strPanelNameM As String

            For intRow As Integer = 0 To gv.DataRowCount - 1

                strPanelNameM = gv.GetDataRow(intRow).Item("strPanelName")

                ' A row whose intSort cannot be converted, such as DBNull, is logged and skipped,
                ' and the scan goes on.
                Try
                    If intMaxSort < CInt(gv.GetDataRow(intRow).Item("intSort")) Then
                        intMaxSort = gv.GetDataRow(intRow).Item("intSort")
                    End If
                Catch ex As Exception
                    UpdateLog(ex.Message, "")
                End Try

            Next

            ' The new row goes last: existing values 1, 2 and 5 give 6, and with no usable values
            ' it gets 1.
            sender.SetFocusedRowCellValue("intSort", intMaxSort + 1)
            sender.SetFocusedRowCellValue("strTabName", strTab)
            sender.SetFocusedRowCellValue("strUserName", _gstrUserName)

            ' Sends Enter to whichever control has focus, after all cell values have been set.
            SendKeys.Send("{ENTER}")

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try

    End Sub

End Class
