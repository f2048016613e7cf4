' Handles the grid events of dashboard panels: a date-condition combo change rebuilds a panel's
' query and reloads its grid, mouse movement tracks and underlines the hovered row, a row click
' opens a hyperlink or starts a drill-down, and the column and row context menus get custom items.
' Sibling controls are found by name: the panel number is the sender's name after its
' three-character prefix, and "grd", "pnl" or "cbo" is put in front of it again.
' GridView_MouseMove stores the hovered row handle in _gridHoverRowHandle, which
' GridView_RowCellStyle and GridView_RowCellClick read, so hovering must happen before a row is
' styled or drilled into. Panel settings come from the DataSet returned by
' DashboardData.DashboardDatabaseOpen, and the combo handler writes them back with
' DashboardDatabaseSave.
Imports System.Drawing
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPivotGrid

Partial Public Class DashboardPanel

    ''' <summary>
    ''' Reloads the panel whose date combo changed. On the main Dashboard form the settings come
    ''' from tblSMDashboardPanel rows. On the drill-down form they come from text boxes on
    ''' scrDrillDownScrollable. A named condition is put into the query in place of the date
    ''' variable. A condition starting with a digit, or "Custom", opens the DateRange form so the
    ''' user can pick a range.
    ''' </summary>
    Private Sub panelGridDateComboBox_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs)

        Try
            Dim cbo As DevExpress.XtraEditors.ComboBoxEdit
            Dim dbData As DataSet
            dbData = New DataSet
            Dim dt As New DataTable
            Dim grd As Object = Nothing
            Dim strConnectionName As String
            Dim strDateCondition As String = ""
            Dim strConnectionType As String
            Dim strNewDateCondition As String = "None"
            Dim strWhereClause As String
            Dim strDateFieldName As String = ""
            Dim strDateVariable As String = ""
            Dim strDataSource As String
            Dim lngRowsReturned As Integer = 0
            Dim strPanelType As String = ""
            Dim strControlName As String
            Dim strPanelNumber As String
            Dim strComboBoxName As String
            Dim strPanel As String

            Dim dr As DataRow

            ' Sends a Tab keystroke, which moves keyboard focus on from the combo box before the
            ' panel reloads.
            SendKeys.Send("{TAB}")

            ' The name is read late-bound from sender. Dropping the first three characters turns
            ' "cbo12" into "12", and that gives "grd12", "pnl12" and "cbo12" for the grid, panel
            ' and combo box.
            strPanelNumber = sender.name.Remove(0, 3)
            strControlName = "grd" & strPanelNumber
            strPanel = "pnl" & strPanelNumber
            strComboBoxName = "cbo" & strPanelNumber
            ' This one DataSet is both passed to GetDashboardData and saved at the end, so edits
            ' to its rows are kept.
            dbData = DashboardData.DashboardDatabaseOpen("ALL", "")
            dt = dbData.Tables("tblSMDashboardPanel")

            ' The main form keeps panels on the current tab page's scrollable container. Any other
            ' form name takes the drill-down path, which uses DashboardLoad._frm.
            If _mFormName = "Dashboard" Then
                cbo = Dashboard.Controls("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls(strPanel).Controls(strComboBoxName)
                ' strPanelType is only handed to DateRange. If the control is neither a grid nor a
                ' pivot grid, grd stays Nothing.
                If TypeOf Dashboard.Controls("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls(strControlName) Is GridControl Then
                    strPanelType = "Grid"
                    grd = CType(Dashboard.Controls("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls(strControlName), GridControl)
                ElseIf TypeOf Dashboard.Controls("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls(strControlName) Is PivotGridControl Then
                    strPanelType = "Pivot Grid"
                    grd = CType(Dashboard.Controls("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls(strControlName), PivotGridControl)
                End If

                ' Selects the panel's rows for the current user. Single quotes are doubled so that
                ' a name like O'Neil stays a valid DataTable.Select literal.
                For Each dr In dt.Select("strPanelName = '" & Replace(strPanelNumber, "'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'")
                    strDataSource = CStr(dr.Item("strDataSource").ToString)
                    strNewDateCondition = cbo.Text
                    strDateFieldName = CStr(dr.Item("strDateFieldName").ToString)
                    strDateVariable = CStr(dr.Item("strDateVariable").ToString)
                    strConnectionType = DashboardData.GetConnectionDataType(dr.Item("strConnectionName").ToString)
                    Try
                        ' The And operators do not short-circuit, so every test runs. The date
                        ' variable is replaced only when the query text really contains it. If the
                        ' connection type matches no branch, strDateCondition stays "" and the
                        ' variable is replaced by nothing.
                        If strNewDateCondition <> "None" And strNewDateCondition <> "Custom" And strDateVariable.Length > 0 And strDataSource.Contains(strDateVariable) Then
                            strDateCondition = ""
                            If strConnectionType = "SQL Server" Or strConnectionType = "SQL Server 6.5" _
                            Or strConnectionType = "MySQL" Or strConnectionType = "Oracle" _
                            Or strConnectionType = "DB2" Then
                                strDateCondition = DashboardLoad.GetDateConditionSQL(strNewDateCondition, strDateFieldName, strConnectionType)
                            ElseIf strConnectionType = "MS Access" Or strConnectionType = "Sample" Then
                                strDateCondition = DashboardLoad.GetDateConditionAccess(strNewDateCondition, strDateFieldName, strConnectionType)
                            ElseIf strConnectionType = "XDBC" Or strConnectionType = "Acu4GL SQL" Then
                                strDateCondition = DashboardLoad.GetDateConditionXDBC(strNewDateCondition, strDateFieldName, "")
                            End If
                            strDataSource = strDataSource.Replace(strDateVariable, strDateCondition)

                            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                            ' The wait cursor is shown only while the fetch runs. intRowsReturned
                            ' goes through CInt, so a non-numeric value throws, the inner Catch
                            ' logs it, and the grid keeps its old data.
                            grd.DataSource = DashboardData.GetDashboardData(dbData, strDataSource, dr.Item("strConnectionName").ToString, CInt(dr.Item("intRowsReturned").ToString), strPanelNumber, True)
                            System.Windows.Forms.Cursor.Current = Cursors.Default
                        ElseIf (IsNumeric(Microsoft.VisualBasic.Left(strNewDateCondition, 1)) And strDataSource.Contains(strDateVariable)) Or (strNewDateCondition = "Custom" And strDataSource.Contains(strDateVariable)) Then
                            Dim DateFrm As New DateRange
                            DateFrm.Show()
                            DateFrm.TopMost = True
                            DateFrm.txtPanelName.Text = strPanelNumber
                            DateFrm.txtControlName.Text = strControlName
                            DateFrm.txtPanel.Text = strPanel
                            DateFrm.txtComboBox.Text = strComboBoxName
                            DateFrm.txtPanelType.Text = strPanelType
                            DateFrm.dtmStartDate.DateTime = Today.Date
                            DateFrm.dtmEndDate.DateTime = Today.Date
                            ' The previous combo value (OldEditValue) goes to DateRange as the
                            ' condition to return to.
                            DateFrm.txtOriginalDateCondition.Text = sender.OldEditValue
                            DateFrm.txtFormName.Text = _mFormName
                            ' DateRange's OK stores the range; its Cancel keeps the stored condition.
                            Continue For
                        End If
                    Catch ex As Exception
                        Log.UpdateLog(ex.Message, "")
                    End Try
                    ' This runs even when the reload failed, because the inner Catch swallows the
                    ' error.
                    dr.Item("strDateCondition") = cbo.Text
                Next
            Else
                ' In the drill-down path strPanelType stays "". The query, connection, row limit
                ' and date settings are read from hidden text boxes rather than from the table.
                cbo = DashboardLoad._frm.Controls("scrDrillDownScrollable").Controls(strPanel).Controls(strComboBoxName)
                If TypeOf DashboardLoad._frm.Controls("scrDrillDownScrollable").Controls(strControlName) Is GridControl Then
                    grd = CType(DashboardLoad._frm.Controls("scrDrillDownScrollable").Controls(strControlName), GridControl)
                ElseIf TypeOf DashboardLoad._frm.Controls("scrDrillDownScrollable").Controls(strControlName) Is PivotGridControl Then
                    grd = CType(DashboardLoad._frm.Controls("scrDrillDownScrollable").Controls(strControlName), PivotGridControl)
                End If
                strDataSource = CStr(DashboardLoad._frm.Controls("scrDrillDownScrollable").Controls("txtDataSource").Text)
                strWhereClause = CStr(DashboardLoad._frm.Controls("scrDrillDownScrollable").Controls("txtWhereClause").Text)
                strConnectionName = CStr(DashboardLoad._frm.Controls("scrDrillDownScrollable").Controls("txtConnectionName").Text)
                ' A non-numeric row count makes CInt throw. The outer Catch then logs it, and
                ' nothing is reloaded or saved.
                lngRowsReturned = CInt(DashboardLoad._frm.Controls("scrDrillDownScrollable").Controls("txtRowsReturned").Text)
                strDateVariable = CStr(DashboardLoad._frm.Controls("scrDrillDownScrollable").Controls("txtDateVariable").Text)
                strConnectionType = CStr(DashboardLoad._frm.Controls("scrDrillDownScrollable").Controls("txtConnectionType").Text)
                strDateFieldName = CStr(DashboardLoad._frm.Controls("scrDrillDownScrollable").Controls("txtDateFieldName").Text)
                strNewDateCondition = cbo.Text
                ' Uses the same substitution rules as the dashboard path, but the result is kept
                ' in strDataSource for the reload below instead of being fetched right away.
                If strNewDateCondition <> "None" And strNewDateCondition <> "Custom" And strDateVariable.Length > 0 And strDataSource.Contains(strDateVariable) Then
                    strDateCondition = ""
                    If strConnectionType = "SQL Server" Or strConnectionType = "SQL Server 6.5" _
                    Or strConnectionType = "MySQL" Or strConnectionType = "Oracle" _
                    Or strConnectionType = "DB2" Then
                        strDateCondition = DashboardLoad.GetDateConditionSQL(strNewDateCondition, strDateFieldName, strConnectionType)
                    ElseIf strConnectionType = "MS Access" Or strConnectionType = "Sample" Then
                        strDateCondition = DashboardLoad.GetDateConditionAccess(strNewDateCondition, strDateFieldName, strConnectionType)
                    ElseIf strConnectionType = "XDBC" Or strConnectionType = "Acu4GL SQL" Then
                        strDateCondition = DashboardLoad.GetDateConditionXDBC(strNewDateCondition, strDateFieldName, "")
                    End If
                    strDataSource = strDataSource.Replace(strDateVariable, strDateCondition)
                ElseIf (IsNumeric(Microsoft.VisualBasic.Left(strNewDateCondition, 1)) And strDataSource.Contains(strDateVariable)) Or _
                            (strNewDateCondition = "Custom" And strDataSource.Contains(strDateVariable)) Then
                    ' There is no Continue here, so after DateRange opens, execution still reaches
                    ' the reload below.
                    Dim DateFrm As New DateRange
                    DateFrm.Show()
                    DateFrm.TopMost = True
                    DateFrm.txtPanelName.Text = strPanelNumber
                    DateFrm.txtControlName.Text = strControlName
                    DateFrm.txtPanel.Text = strPanel
                    DateFrm.txtComboBox.Text = strComboBoxName
                    DateFrm.txtPanelType.Text = strPanelType
                    DateFrm.dtmStartDate.DateTime = Today.Date
                    DateFrm.dtmEndDate.DateTime = Today.Date
                    DateFrm.txtOriginalDateCondition.Text = sender.OldEditValue
                    DateFrm.txtFormName.Text = _mFormName
                End If
                ' In VB a String compared to Nothing is also equal to "", so an empty where clause
                ' takes this branch. A non-empty one is merged in by DashboardLoad.AddWhereClause.
                If strWhereClause = Nothing Then
                    DataSource = DashboardData.GetDashboardData(dbData, strDataSource, _
                                            strConnectionName, lngRowsReturned, strPanelNumber, True)
                Else
                    strDataSource = DashboardLoad.AddWhereClause(strDataSource, strWhereClause)
                    DataSource = DashboardData.GetDashboardData(dbData, strDataSource, _
                                            strConnectionName, lngRowsReturned, strPanelNumber, True)
                End If
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                ' The grid is bound to a fresh fetch with the final query, connection and row
                ' limit.
                grd.DataSource = DashboardData.GetDashboardData(dbData, strDataSource, _
                                        strConnectionName, lngRowsReturned, strPanelNumber, True)
                System.Windows.Forms.Cursor.Current = Cursors.Default
            End If

            ' Writes back every table. On the dashboard path this keeps each row's new
            ' strDateCondition.
            DashboardData.DashboardDatabaseSave(dbData, "ALL")

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Tracks which row is under the pointer. The previously hovered row is refreshed first so that
    ''' GridView_RowCellStyle redraws it without the underline; only then is the handle replaced.
    ''' Negative handles, as for group rows or empty space, stop both the styling and the
    ''' drill-down.
    ''' </summary>
    Private Sub GridView_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            Dim view As GridView = TryCast(sender, GridView)


            ' get the view info and hit info object
            Dim hitInfo As GridHitInfo = view.CalcHitInfo(e.X, e.Y)

            'refresh the row the mouse is hovered over
            view.RefreshRow(_gridHoverRowHandle)

            'Grab the new grid handle
            _gridHoverRowHandle = hitInfo.RowHandle

            ' store the current gridview (avoid casting again later)
            _gridViewMouseMove = view

            ' store the new row handle
            _NewRowHandle = hitInfo.RowHandle

            ' Read late-bound from sender, so this records the GridControl that owns the hovered
            ' view.
            _gridSelected = sender.GridControl


        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Handles a click on a cell. A hyperlink column opens its link and stops there. Otherwise a
    ''' click on the hovered row builds a WHERE clause from the panel's drill-down columns and opens
    ''' the drill-down for that row.
    ''' </summary>
    Private Sub GridView_RowCellClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs)
        Try
            ''''Check if its a Hyperlink if so, Launch
            Try
                ' Only absolute http, https or mailto links are started; any other value in a
                ' hyperlink column does nothing. If the column has no ColumnEdit, this line
                ' throws, the empty Catch ignores it, and the click goes on to the drill-down
                ' logic.
                If e.Column.ColumnEdit.EditorTypeName = "HyperLinkEdit" Then
                    Dim LinkValue As String = CStr(e.CellValue)
                    Dim LinkUri As Uri = Nothing
                    If Uri.TryCreate(LinkValue, UriKind.Absolute, LinkUri) AndAlso _
                        (LinkUri.Scheme = Uri.UriSchemeHttp OrElse LinkUri.Scheme = Uri.UriSchemeHttps OrElse LinkUri.Scheme = Uri.UriSchemeMailto) Then
                        System.Diagnostics.Process.Start(LinkUri.AbsoluteUri)
                    End If
                    Exit Sub
                End If
            Catch ex As Exception
            End Try

            ' A click only counts on the row the pointer was last tracked over, and never on a
            ' negative handle.
            If _gridHoverRowHandle < 0 Then Exit Sub
            Dim lngDrilldownColumn As String = e.Column.Tag

            If e.RowHandle = _gridHoverRowHandle Then
                Dim strClause As String = Nothing
                Dim strDrillDownFieldValue As String = Nothing
                Dim strDataType As String = Nothing
                Dim strPanelName As String = Nothing
                Dim strPanelNumber As String = Nothing
                Dim strDateCondition As String = Nothing

                Dim dr As DataRow

                Dim view As GridView = TryCast(sender, GridView)
                Dim viewInfo As GridViewInfo = TryCast(view.GetViewInfo(), GridViewInfo)
                Dim hitInfo As GridHitInfo = view.CalcHitInfo(e.Location)
                strPanelName = viewInfo.GridControl.AccessibleName
                ' The panel number is the grid's name minus its three-character prefix ("grd12"
                ' gives "12"). It picks the column rows and the date condition, while
                ' AccessibleName picks the connection and the drill-down to load.
                strPanelNumber = Microsoft.VisualBasic.Right(viewInfo.GridControl.Name, Len(viewInfo.GridControl.Name) - 3)

                Dim dbData As DataSet
                Dim dt As DataTable

                dbData = DashboardData.DashboardDatabaseOpen("ALL", "")
                dt = dbData.Tables("tblSMDashboardPanelColumn")

                ' Each column row with a non-empty strDrillDownColumn adds one equality test taken
                ' from the clicked row. For example, column Region with value O'Neil adds "Region
                ' = 'O''Neil' AND ".
                For Each dr In dt.Select("strPanelName = '" & Replace(strPanelNumber, "'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'")
                    If dr.Item("strDrillDownColumn").ToString.Length > 0 Then
                        strDrillDownFieldValue = Trim(CStr(dr.Item("strColumn"))).ToString
                        ' strColumn names the field in the grid's underlying DataRow. Its value,
                        ' as text, becomes the comparison value.
                        strDrillDownFieldValue = sender.GetDataRow(e.RowHandle).Item(strDrillDownFieldValue).ToString
                        Log.UpdateLog("Drill Down Selected *************************************", "")
                        Log.UpdateLog("Drill Down Field Value: " & strDrillDownFieldValue, "")

                        'GET DATA TYPE FROM CONNECTION TABLE
                        strDataType = AccessData.GetDefaultValue("SELECT tblSMDashboardConnection.strDataType FROM tblSMDashboardPanel LEFT JOIN tblSMDashboardConnection " & _
                                                                  "ON tblSMDashboardPanel.strConnectionName = tblSMDashboardConnection.strConnectionName " & _
                                                                  "WHERE tblSMDashboardPanel.strPanelName = """ & Replace(strPanelName, """", """""") & """")
                        ' The data type depends only on the panel name, so every loop pass gets
                        ' the same value. It decides how the value is quoted.
                        Log.UpdateLog("Drill Down Data Type: " & strDataType, "")
                        'DETERMINE IF FIELD IS A NUMBER OR STRING
                        If strDataType = "MS Access" Or strDataType = "Sample" Then
                            ' MS Access and Sample connections use double-quoted literals with
                            ' doubled double quotes. Every other type uses single quotes with
                            ' doubled single quotes.
                            strClause = strClause & dr.Item("strDrillDownColumn") & " = """ & strDrillDownFieldValue.Replace("""", """""") & """ AND "
                        Else
                            strClause = strClause & dr.Item("strDrillDownColumn") & String.Concat(" = '" & strDrillDownFieldValue.Replace("'", "''"), "' AND ")
                        End If
                        Log.UpdateLog("Drill Down WHERE clause: " & strClause, "")
                    End If
                Next

                If strClause.ToString.Length > 0 Then
                    ' Removes the last four characters, "AND ", from the trailing " AND ". For
                    ' example "Region = 'East' AND " becomes "Region = 'East' ".
                    strClause = strClause.Remove(Len(strClause) - 4, 4)
                End If

                'Get the Date Condition for the current grid
                strDateCondition = AccessData.GetDefaultValue("SELECT strDateCondition FROM tblSMDashboardPanel WHERE strPanelName = """ & Replace(strPanelNumber, """", """""") & """ AND strUserName = """ & Replace(DashboardData._gstrUserName, """", """""") & """")
                mDateCondition = strDateCondition

                DashboardLoad.LoadDashboardDrillDown(DashboardData._gstrUserName, strPanelName, strDateCondition, strClause)
            End If

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ' Underlined fonts are kept per base font and reused for every hovered cell.
    Private _hoverUnderlineFonts As New System.Collections.Generic.Dictionary(Of Font, Font)

    ''' <summary>
    ''' Underlines every cell of the row in _gridHoverRowHandle. Because GridView_MouseMove
    ''' refreshes the old row, only one row is underlined at a time.
    ''' </summary>
    Private Sub GridView_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs)


        Try
            If _gridHoverRowHandle < 0 Then Exit Sub


            If e.RowHandle = _gridHoverRowHandle Then
                ' An underlined Font is built once per base font and reused for the hovered row.
                Dim underlineFont As Font = Nothing
                ' Cached by base font, so redrawing does not build a new Font for each cell. Cells
                ' that share a base font share one underlined Font.
                If Not _hoverUnderlineFonts.TryGetValue(e.Appearance.Font, underlineFont) Then
                    underlineFont = New Font(e.Appearance.Font, FontStyle.Underline)
                    _hoverUnderlineFonts.Add(e.Appearance.Font, underlineFont)
                End If
                e.Appearance.Font = underlineFont
            End If


        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Changes the grid's popup menus. The column menu hides the two grouping items, starts a group
    ''' at Clear Sorting, inserts "Clear Group By" at position 5 and adds "Print Panel" at the end.
    ''' The row menu is built as a GridRowContextMenu and shown at the click point.
    ''' </summary>
    Private Sub ShowGridViewMenu(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs)
        Try
            If e.MenuType = GridMenuType.Column Then
                ' Built-in items are found by their localized caption, because the menu gives no
                ' other lookup here.
                Dim itemHideFromGrouping As DXMenuItem = GetMenuItemByStringId(e.Menu, DevExpress.XtraGrid.Localization.GridStringId.MenuColumnGroup)
                If Not itemHideFromGrouping Is Nothing Then
                    itemHideFromGrouping.Visible = False
                End If

                Dim itemGroupBox As DXMenuItem = GetMenuItemByStringId(e.Menu, DevExpress.XtraGrid.Localization.GridStringId.MenuColumnGroupBox)
                If Not itemGroupBox Is Nothing Then
                    itemGroupBox.Visible = False
                End If

                Dim itemSortClear As DXMenuItem = GetMenuItemByStringId(e.Menu, DevExpress.XtraGrid.Localization.GridStringId.MenuColumnClearSorting)
                If Not itemSortClear Is Nothing Then
                    itemSortClear.BeginGroup = True
                End If

                Dim popupMenu As GridViewColumnMenu = DirectCast(e.Menu, GridViewColumnMenu)
                Dim itemClearGroup As DXMenuItem = New DXMenuItem("Clear Group By", New EventHandler(AddressOf Menu_ClearGroup))
                ' The Tag holds the menu so that Menu_ClearGroup can reach the view it was opened
                ' for.
                itemClearGroup.Tag = e.Menu
                itemClearGroup.BeginGroup = False
                ' Insert needs at least five existing items. With fewer, it throws and the outer
                ' Catch logs it, so Print Panel is not added.
                popupMenu.Items.Insert(5, itemClearGroup)

                ' The item is enabled only while the grid's first view has at least one grouped
                ' column.
                Dim gridView As GridView = TryCast(sender.GridControl.Views(0), GridView)
                If gridView.GroupedColumns.Count > 0 Then
                    itemClearGroup.Enabled = True
                Else
                    itemClearGroup.Enabled = False
                End If

                Dim itemPrintPanel As DXMenuItem = New DXMenuItem("Print Panel", New EventHandler(AddressOf Menu_PrintPanel), My.Resources.PrintMenu)
                itemPrintPanel.Tag = e.Menu
                itemPrintPanel.BeginGroup = True
                popupMenu.Items.Add(itemPrintPanel)
                Exit Sub


            ElseIf e.MenuType = GridMenuType.Row Then
                Dim view As GridView = TryCast(sender.GridControl.Views(0), GridView)

                ' create a row menu
                Dim rowMenu As GridViewMenu = Nothing

                ' find the right menu based on the hit info
                Dim hitInfo As GridHitInfo = e.HitInfo

                ' The row menu is built for the grid's first view, not for the sender itself.
                rowMenu = New GridRowContextMenu(view)


                ' initialize the menu based on the hit info

                rowMenu.Init(hitInfo)
                ' Shows the menu
                rowMenu.Show(hitInfo.HitPoint)

            End If

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Returns the first item whose caption equals the active localizer's text for id, or Nothing
    ''' when no item matches. Any item with the same caption would match, including a custom one.
    ''' </summary>
    Private Function GetMenuItemByStringId(ByVal menu As DXPopupMenu, ByVal id As DevExpress.XtraGrid.Localization.GridStringId) As DXMenuItem
        For Each item As DXMenuItem In menu.Items
            If item.Caption = DevExpress.XtraGrid.Localization.GridLocalizer.Active.GetLocalizedString(id) Then
                Return item
            End If
        Next item

        Return Nothing
    End Function

    ''' <summary>
    ''' Clears the grouping of the grid the column menu was opened on. The control name is rebuilt
    ''' from the view's name: its three-character prefix is replaced by "grd", so a view named
    ''' "gvw5" leads to "grd5".
    ''' </summary>
    Private Sub Menu_ClearGroup(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim menuItemGrid As DXMenuItem = DirectCast(sender, DXMenuItem)
            Dim menu As GridViewColumnMenu = menuItemGrid.Tag

            ' Placeholder controls are replaced by the matching control once it is found.
            Dim Grid As New GridControl
            Dim PivotGrid As New PivotGridControl
            Dim strControlName As String
            Dim strPanelType As String = ""

            strControlName = "grd" & menu.View.Name.Remove(0, 3)

            ' Only the Dashboard form's current tab page and scrollable container are searched.
            ' Only a GridControl with the matching name sets strPanelType to "Grid".
            For Each ctl As System.Windows.Forms.Control In Dashboard.Controls("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls
                If TypeOf ctl Is GridControl Or TypeOf ctl Is PivotGridControl Or TypeOf ctl Is ChartControl Then
                    If ctl.Name = strControlName Then
                        If TypeOf ctl Is PivotGridControl Then
                            PivotGrid = ctl
                            strPanelType = "Pivot Grid"
                        Else
                            Grid = ctl
                            strPanelType = "Grid"
                        End If
                        Exit For
                    End If
                End If
            Next

            'If the grid is grouped then ungroup it
            Dim grdview As GridView = Nothing
            If strPanelType = "Grid" Then
                grdview = TryCast(Grid.FocusedView, GridView)
            End If

            If grdview.GroupedColumns.Count > 0 Then
                grdview.ClearGrouping()
            End If

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub
End Class
