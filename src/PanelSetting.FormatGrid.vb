' Handles the format-condition grid: it tints the second value cell by skin unless the row's
' condition is "Between", unlocks that column for editing only on "Between" rows, reorders rows by
' swapping their intSort values, and trims the column header menu while adding a print preview
' item. The colValue2 read-only and tab-stop flags apply to the whole column, so ShowingEditor
' recomputes them from the focused row before each edit. The print item stores its menu in Tag,
' and MenuPrintPanel reads the menu back from there. Every handler logs exceptions through
' Log.UpdateLog instead of letting them reach the grid.
#Region "Namespaces"
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils.Paint
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraPivotGrid.Data
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraRichEdit.Commands
Imports DevExpress.XtraRichEdit.Commands.Internal
Imports System.Data
#End Region
Partial Public Class PanelSetting
    Inherits _base

#Region "Format Conditions"
    ''' <summary>
    ''' Only strValue2 cells are restyled; the condition is read as display text, so "Between" must
    ''' match the shown text exactly. Rows with any other condition get the fixed tint for the
    ''' current skin, which marks the cells that ShowingEditor keeps read-only.
    ''' </summary>
    Private Sub repGridFormat_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles gvwFormatCondition.RowCellStyle
        Try
            Dim gvwFormatCondition As GridView = sender
            If e.Column.FieldName = "strValue2" Then
                Dim strCondition As String = gvwFormatCondition.GetRowCellDisplayText(e.RowHandle, gvwFormatCondition.Columns("strCondition"))
                If strCondition = "Between" Then Exit Sub
                ' Skin names are compared exactly; a skin that is not listed leaves the cell with
                ' its default back color, and "Blue" and "Holiday" share one tint.
                If DashboardLoad._gstrSkin = "braneTra Blue" Then
                    e.Appearance.BackColor = Color.FromArgb(&HC8, &HDF, &HFF)
                ElseIf DashboardLoad._gstrSkin = "Caramel" Then
                    e.Appearance.BackColor = Color.FromArgb(&HEA, &HE4, &HD5)
                ElseIf DashboardLoad._gstrSkin = "Money Twins" Then
                    e.Appearance.BackColor = Color.FromArgb(&HE3, &HF1, &HFE)
                ElseIf DashboardLoad._gstrSkin = "Lilian" Then
                    e.Appearance.BackColor = Color.FromArgb(&HF3, &HF4, &HF8)
                ElseIf DashboardLoad._gstrSkin = "Blend" Then
                    e.Appearance.BackColor = Color.FromArgb(&HA3, &HA3, &HA3)
                ElseIf DashboardLoad._gstrSkin = "The Asphalt World" Then
                    e.Appearance.BackColor = Color.FromArgb(&HF0, &HF0, &HF0)
                ElseIf DashboardLoad._gstrSkin = "iMaginary" Then
                    e.Appearance.BackColor = Color.FromArgb(&HF4, &HF4, &HF4)
                ElseIf DashboardLoad._gstrSkin = "Office Silver" Then
                    e.Appearance.BackColor = Color.FromArgb(&HE9, &HED, &HF1)
                ElseIf DashboardLoad._gstrSkin = "Office Green" Then
                    e.Appearance.BackColor = Color.FromArgb(&HF1, &HF8, &HF5)
                ElseIf DashboardLoad._gstrSkin = "Office Pink" Then
                    e.Appearance.BackColor = Color.FromArgb(&HF8, &HF1, &HF3)
                ElseIf DashboardLoad._gstrSkin = "Black" Then
                    e.Appearance.BackColor = Color.FromArgb(&HE6, &HE6, &HE6)
                ElseIf DashboardLoad._gstrSkin = "Blue" Then
                    e.Appearance.BackColor = Color.FromArgb(&HE3, &HEF, &HFF)
                ElseIf DashboardLoad._gstrSkin = "Holiday" Then
                    e.Appearance.BackColor = Color.FromArgb(&HE3, &HEF, &HFF)
                End If
            End If
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Because the column flags are shared by every row, they are reset from the focused row each
    ''' time an editor opens. The handler never reads e, which lets other code call it with Nothing.
    ''' </summary>
    Private Sub repGridFormat_ShowingEditor(sender As Object, e As CancelEventArgs) Handles gvwFormatCondition.ShowingEditor
        Try
            Dim gvw As GridView = sender
            ' A null condition cell makes ToString throw; the error is logged and the editor still
            ' opens because e.Cancel is never set.
            Dim strCondition As String = gvw.GetRowCellValue(gvwFormatCondition.FocusedRowHandle, Me.colCondition).ToString
            If strCondition = "Between" Then
                colValue2.OptionsColumn.ReadOnly = False
                colValue2.OptionsColumn.TabStop = True
            Else
                colValue2.OptionsColumn.ReadOnly = True
                colValue2.OptionsColumn.TabStop = False
                ' Leaving "Between" clears any second value so a stale upper bound is not kept in
                ' the row.
                gvw.SetRowCellValue(gvwFormatCondition.FocusedRowHandle, colValue2, "")
            End If
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' The editor value is first posted into the row and the editor closed, so the new condition is
    ''' stored before the column rules are recomputed.
    ''' </summary>
    Private Sub repConditionComboBox_SelectedValueChanged(sender As Object, e As EventArgs)
        Try
            gvwFormatCondition.PostEditor()
            gvwFormatCondition.CloseEditor()
            repGridFormat_ShowingEditor(gvwFormatCondition, Nothing)
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub btnMoveUpFormat_Click(sender As Object, e As EventArgs) Handles btnMoveUpFormat.Click
        GridFormatSort(gvwFormatCondition, True)
    End Sub

    Private Sub btnMoveDownFormat_Click(sender As Object, e As EventArgs) Handles btnMoveDownFormat.Click
        GridFormatSort(gvwFormatCondition, False)
    End Sub

    ''' <summary>
    ''' Moves the focused row one place by swapping its intSort with its neighbour's; intChanged is
    ''' -1 for up and +1 for down.
    ''' </summary>
    Sub GridFormatSort(ByVal view As GridView, ByVal blnUp As Boolean)
        Dim intChanged As Integer = 1
        Try
            Dim intRow As Integer = view.FocusedRowHandle
            If blnUp Then
                intChanged = -1
                ' Handle 0 is the top row, and negative handles such as group or new-item rows are
                ' also refused.
                If intRow <= 0 Then Exit Sub
            Else
                ' The last data row has handle DataRowCount - 1, so it cannot move down.
                If intRow >= view.DataRowCount - 1 Then Exit Sub
            End If
            Dim CurrentRow As DataRow = view.GetDataRow(intRow)
            ' Example: moving up from handle 2 with intSort 30 while handle 1 holds 20 leaves
            ' handle 2 with 20 and handle 1 with 30.
            Dim PrevRow As DataRow = view.GetDataRow(intRow + intChanged)
            ' The values are kept as Object so DBNull or any column type is swapped unchanged.
            Dim intPrevSort As Object = CurrentRow.Item("intSort")
            Dim intNextSort As Object = PrevRow.Item("intSort")
            CurrentRow.Item("intSort") = intNextSort
            PrevRow.Item("intSort") = intPrevSort
            ' Focus follows the moved row to its new handle before the view is refreshed from the
            ' data.
            view.FocusedRowHandle = intRow + intChanged
            view.RefreshData()
            view.RefreshRow(view.FocusedRowHandle)
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub
#End Region

#Region "GridView Popup"
    Private Sub ShowGridViewMenu(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles gvwFormatCondition.PopupMenuShowing
        Try
            ' Only the column header menu is changed; other menu types pass through untouched.
            If e.MenuType = GridMenuType.Column Then
                Dim menu As GridViewColumnMenu = CType(e.Menu, GridViewColumnMenu)
                Dim itemPrintPanel As New DXMenuItem("Print Panel", New EventHandler(AddressOf MenuPrintPanel))
                ' The menu is stored on the item so MenuPrintPanel can recover it, and through it
                ' the view, when clicked.
                itemPrintPanel.Tag = e.Menu
                menu.Items.Add(itemPrintPanel)

                ' Each lookup can return Nothing when the menu lacks that item, so each is checked
                ' before its visibility is set.
                Dim miAutoFilterRow As DXMenuItem = GetMenuItemByStringId(e.Menu, GridStringId.MenuColumnAutoFilterRow)
                If Not miAutoFilterRow Is Nothing Then
                    miAutoFilterRow.Visible = False
                End If

                ' The find panel entry is the only built-in item forced visible; sorting,
                ' grouping, best fit and the auto filter row are hidden.
                Dim miShowFindPanel As DXMenuItem = GetMenuItemByStringId(e.Menu, GridStringId.MenuColumnShowFindPanel)
                If Not miShowFindPanel Is Nothing Then
                    miShowFindPanel.Visible = True
                End If

                Dim itemSortAsc As DXMenuItem = GetMenuItemByStringId(e.Menu, GridStringId.MenuColumnSortAscending)
                If Not itemSortAsc Is Nothing Then
                    itemSortAsc.Visible = False
                End If

                Dim itemSortDes As DXMenuItem = GetMenuItemByStringId(e.Menu, GridStringId.MenuColumnSortDescending)
                If Not itemSortDes Is Nothing Then
                    itemSortDes.Visible = False
                End If
                Dim itemGroupBox As DXMenuItem = GetMenuItemByStringId(e.Menu, GridStringId.MenuColumnShowGroupBox)
                If Not itemGroupBox Is Nothing Then
                    itemGroupBox.Visible = False
                End If
                Dim itemSortClear As DXMenuItem = GetMenuItemByStringId(e.Menu, GridStringId.MenuColumnClearSorting)
                If Not itemSortClear Is Nothing Then
                    itemSortClear.Visible = False
                End If
                Dim itemColBestFit As DXMenuItem = GetMenuItemByStringId(e.Menu, GridStringId.MenuColumnBestFit)
                If Not itemColBestFit Is Nothing Then
                    itemColBestFit.Visible = False
                End If
                Dim itemColBestFitAll As DXMenuItem = GetMenuItemByStringId(e.Menu, GridStringId.MenuColumnBestFitAllColumns)
                If Not itemColBestFitAll Is Nothing Then
                    itemColBestFitAll.Visible = False
                End If
            End If
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub MenuPrintPanel(sender As Object, e As EventArgs)
        ' These casts sit outside the Try, so they depend on sender being the item built in
        ' ShowGridViewMenu with the menu in its Tag.
        Dim selectedItem As DXMenuItem = CType(sender, DXMenuItem)
        Dim menu As GridViewColumnMenu = CType(selectedItem.Tag, GridViewColumnMenu)
        Try
            Dim linkMain As New CompositeLink(New PrintingSystem())
            Dim strControlPanel, strControlCombo As String
            strControlPanel = "pnl" & ((CType(menu.View, BaseView)).Name.Remove(0, 3))
            strControlCombo = "cbo" & ((CType(menu.View, BaseView)).Name.Remove(0, 3))
            ' The grid control itself is the printed component, so the preview shows the grid's
            ' current rows and layout.
            Dim linkFormatGrid As New PrintableComponentLink()
            linkFormatGrid.Component = Me.grdFormatCondition
            linkMain.Links.Add(linkFormatGrid)

            Dim strPageInfo As String = "Pages: [Page # of Pages #]"
            Dim strHeaderinfo As String = "iGuide Panels"
            Dim strDateInfo As String = "Date: [Date Printed]"

            ' Page header customization
            Dim pageHF As PageHeaderFooter = TryCast(linkMain.PageHeaderFooter, PageHeaderFooter)
            pageHF.Header.Content.Clear()
            ' The three strings fill the left, centre and right header slots, putting the title in
            ' the centre.
            pageHF.Header.Content.AddRange(New String() {"", strHeaderinfo, ""})
            pageHF.Header.LineAlignment = BrickAlignment.Far
            pageHF.Header.Font = New Font("Tahoma", 12, FontStyle.Bold)

            ' Page footer customization
            pageHF.Footer.Content.Clear()
            ' Bracketed texts are printing-system fields filled in at print time: page numbering
            ' on the left and the print date on the right.
            pageHF.Footer.Content.AddRange(New String() {strPageInfo, "", strDateInfo})
            pageHF.Footer.LineAlignment = BrickAlignment.Far


            'Margins
            linkMain.Margins.Top = 85
            linkMain.Margins.Bottom = 85
            linkMain.Margins.Left = 100
            linkMain.Margins.Right = 100
            linkMain.Landscape = False

            'Preview
            linkMain.ShowRibbonPreview(LookAndFeel.ActiveLookAndFeel)
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Items are matched by caption against the active localizer's text for the id, so the lookup
    ''' works under any active localization. Only top-level items are searched, and the first match
    ''' wins.
    ''' </summary>
    Private Function GetMenuItemByStringId(ByVal menu As DXPopupMenu, ByVal id As GridStringId) As DXMenuItem
        For Each item As DXMenuItem In CType(menu, DXSubMenuItem).Items
            If item.Caption = GridLocalizer.Active.GetLocalizedString(id) Then
                Return item
            End If
        Next item
        ' Nothing tells callers that the menu has no item for this id.
        Return Nothing
    End Function
#End Region

End Class
