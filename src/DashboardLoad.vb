' Builds the dashboard for the current tab. It reads the signed-in user's column options and skin,
' plus the tab's column layout, from one dashboard data set, then sizes the tab control. It then
' walks the user's panel rows in column and sort order, filling one shared DashboardPanel object
' per row and asking it to show a grid, pivot grid or chart. Module-level globals carry state in
' and out: _gstrUserName and _gstrTabPage choose the rows, _gstrConditionFilter is used up once,
' and the column and skin values are overwritten for other code to read. Before each panel's data
' is fetched, its date placeholder is swapped for date SQL that suits its connection type.
Imports DevExpress.Utils
Imports DevExpress.XtraTab
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports DevExpress.XtraPivotGrid.Data
Imports System.Security.Cryptography
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraGrid.Columns
Imports System.Collections.Generic
Imports DevExpress.XtraCharts

Partial Module DashboardLoad

    ''' <summary>
    ''' Name of the tab being loaded. LoadDashboard drops its first three characters and compares
    ''' the rest with strTabName, so "tabSales" matches rows of tab "Sales". A value shorter than
    ''' three characters makes Remove throw, which the outer handler logs.
    ''' </summary>
    Public _gstrTabPage As String = ""
    Public _gblnTabLoading As Boolean = True
    Public _gintTop1 As Integer
    Public _gintTop2 As Integer
    Public _gintTop3 As Integer
    Public _gintTop4 As Integer
    Public _gintTop5 As Integer
    Public _gintTop6 As Integer
    Public _gintTotalHeight1 As Integer
    Public _gintTotalHeight2 As Integer
    Public _gintTotalHeight3 As Integer
    Public _gintTotalHeight4 As Integer
    Public _gintTotalHeight5 As Integer
    Public _gintTotalHeight6 As Integer
    Public _gintTotalWidth As Integer
    Public _tabPageName As XtraTabPage
    Public _gintTabIndex As Integer
    ''' <summary>
    ''' Set on every load from the user's skin: 1 for "iRely Blue", 4 for "Blue" or "Black", 0 for
    ''' any other skin.
    ''' </summary>
    Public _gintSkinAdjust As Integer
    Public _gblnLogin As Boolean
    Public _gstrScrollable As String = ""
    ''' <summary>
    ''' Replaced by the user's saved skin on each load, but applied to the form only when all panels
    ''' are loaded.
    ''' </summary>
    Public _gstrSkin As String = "iRely Blue"
    Public _gblnXPTheme As Boolean = False
    Public _gstrConnection As String = ""
    Public _gblnShowLogin As Boolean = True
    Public _frm As XtraForm
    Public _gblnRefreshTab As Boolean = True
    ''' <summary>
    ''' These four flags are overwritten from the user's first settings row on each load; if the
    ''' user has no settings row they keep their earlier values.
    ''' </summary>
    Public _gblnColumnFiltering As Boolean = True
    Public _gblnColumnSorting As Boolean = True
    Public _gblnColumnMoving As Boolean = True
    Public _gblnColumnResizing As Boolean = True
    Public _gblnSaveGridLayout As Boolean = True
    Public _timeRefresh As New Timer
    Public _ColumnList As New List(Of ColumnList)

    ''' <summary>
    ''' The default "Dashboard_Load_All" loads every panel of the current tab and reapplies the
    ''' skin; any other value limits the loop to the panel whose strPanelName matches it. A
    ''' non-empty strDefaultTab is matched against tab page Name and selected before panels load.
    ''' </summary>
    Public Sub LoadDashboard(Optional ByVal strRefreshPanelName As String = "Dashboard_Load_All", Optional ByVal strDefaultTab As String = "")

        ' Any error not caught inside a panel, such as a missing table or a tab name too short to
        ' trim, is logged here and ends the load.
        Try

            ' Load the dashboard data
            Dim p_frmDashboardPanel As New DashboardPanel
            Dim dsDashboard As New DataSet
            Dim dtbDashboardPanel As New DataTable
            Dim dtbDashboardPanelTab As New DataTable
            Dim intLoadTime As Integer = 0
            ' Three columns apply unless the tab row supplies intColumnCount; panels placed in a
            ' higher column are skipped below.
            Dim intColumns As Integer = 3
            Dim ptmAll As New PanelTimer
            Dim ptmPanel As New PanelTimer
            Dim frmProgress As New Progress
            Dim strConnectionType As String
            Dim strPanelFilter As String = ""
            Dim strDateCondition As String = "None"
            Dim strDateFieldName As String = ""
            Dim strDateFieldName2 As String = ""
            Dim strDateVariable As String = ""
            Dim strDateVariable2 As String = ""
            Dim strDataSource2 As String
            Dim strDataSource2Check As String
            Dim strPanelStyle As String = ""
            Dim strPanelName As String = ""
            Dim strRefreshPanel As String = ""
            Dim tabDashboard As XtraTabControl
            Dim frmConnection As Form
            Dim intConnectionCount As Integer
            Dim xtpPage As XtraTabPage
            Dim p_frmDashboardTab As New DashboardTab

            ' The filter is a DataTable expression, not server SQL. Doubling single quotes keeps a
            ' name such as Year's Sales valid as strPanelName = 'Year''s Sales', and an empty
            ' filter makes Select return every row.
            If strRefreshPanelName = "Dashboard_Load_All" Then
                strRefreshPanel = ""
            Else
                strRefreshPanel = "strPanelName = '" & strRefreshPanelName.Replace("'", "''") & "'"
            End If

            ' Open the database
            dsDashboard = DashboardDatabaseOpen("ALL", "")

            ptmAll.StartTimer()
            Dashboard.Visible = True
            Dashboard.Refresh()

            ' Only the first settings row for the user is read. The values are converted straight
            ' from the row, so a null field throws and ends the load through the outer handler.
            For Each drwUser As DataRow In dsDashboard.Tables("tblSMDashboardSetting").Select("strUserName = '" & _gstrUserName.Replace("'", "''") & "'")
                With p_frmDashboardPanel

                    _gblnColumnFiltering = drwUser("ysnColumnFiltering")
                    _gblnColumnSorting = drwUser("ysnColumnSorting")
                    _gblnColumnMoving = drwUser("ysnColumnMoving")
                    _gblnColumnResizing = drwUser("ysnColumnResizing")

                    _gstrSkin = drwUser("strSkin")
                    If _gstrSkin = "iRely Blue" Then
                        _gintSkinAdjust = 1
                    ElseIf _gstrSkin = "Blue" Or _gstrSkin = "Black" Then
                        _gintSkinAdjust = 4
                    Else
                        _gintSkinAdjust = 0
                    End If

                End With
                Exit For
            Next

            ' Find the correct column sizes used for the tab (layout by tab)
            For Each drwUser As DataRow In dsDashboard.Tables("tblSMDashboardPanelTab").Select("strTabName = '" & _gstrTabPage.Remove(0, 3).Replace("'", "''") & "' AND strUserName = '" & _gstrUserName.Replace("'", "''") & "'")
            With p_frmDashboardPanel
                If drwUser.Item("intColumnCount").ToString.Length > 0 Then intColumns = drwUser.Item("intColumnCount")
                If drwUser.Item("intColumn1Width").ToString.Length > 0 Then .ColumnWidth1 = drwUser.Item("intColumn1Width")
                If drwUser.Item("intColumn2Width").ToString.Length > 0 Then .ColumnWidth2 = drwUser.Item("intColumn2Width")
                If drwUser.Item("intColumn3Width").ToString.Length > 0 Then .ColumnWidth3 = drwUser.Item("intColumn3Width")
                If drwUser.Item("intColumn4Width").ToString.Length > 0 Then .ColumnWidth4 = drwUser.Item("intColumn4Width")
                If drwUser.Item("intColumn5Width").ToString.Length > 0 Then .ColumnWidth5 = drwUser.Item("intColumn5Width")
                If drwUser.Item("intColumn6Width").ToString.Length > 0 Then .ColumnWidth6 = drwUser.Item("intColumn6Width")
            End With
            Next

            ' Adjust the Dashboard tab control size to fit in the form
            tabDashboard = Dashboard.Controls("tabDashboard")

            ' The tab control takes fixed offsets from the form: 14 pixels narrower and 98
            ' shorter. A 1024x768 form gives a 1010x670 tab control. The four-way anchor then
            ' resizes it with the form.
            tabDashboard.Top = 62
            tabDashboard.Left = 3

            Dim scrollBarWidth As Integer = 33
            Dim tabLeftIncrement As Integer = 12
            Dim tabHeightIncrement As Integer = 98
            Dim tabWidthIncrement As Integer = 14
            tabDashboard.Size = New Size((Dashboard.Size.Width) - tabWidthIncrement, (Dashboard.Size.Height) - tabHeightIncrement)
            tabDashboard.Anchor = AnchorStyles.Right Or AnchorStyles.Left Or AnchorStyles.Bottom Or AnchorStyles.Top

            ' Select the default tab if there is one
            If strDefaultTab <> "" Then
                ' Pages are matched on Name, not caption, and only the first match is selected;
                ' with no match the current selection stays.
                For Each xtpPage In tabDashboard.TabPages
                    If strDefaultTab = xtpPage.Name Then
                        tabDashboard.SelectedTabPage = xtpPage
                        xtpPage.Tag = "Updated"
                        Exit For
                    End If
                Next
            End If

            ' Check connection
            intConnectionCount = GetDefaultValue("SELECT Count(strConnectionName) AS intCount FROM tblSMDashboardConnection WHERE strUserName = '" & _gstrUserName.Replace("'", "''") & "'")
            If intConnectionCount < 1 Then
                Beep()
                _gblnNewConnection = True
                frmConnection = Connection
                frmConnection.Show()
                frmConnection.TopMost = True
                MessageBox.Show("You must add a Database Connection before iGuide can open.", "No Database Connection", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If

            ' Count the number of records that will be returned so I can create the progress bar
            dsDashboard.Tables("qrySMDashboardUser").Select("strUserName = '" & _gstrUserName.Replace("'", "''") & "'")
            ' dtbDashboardPanel refers to the whole qrySMDashboardUser table; rows are narrowed
            ' later by strRefreshPanel and by the tab-name check.
            dtbDashboardPanel = dsDashboard.Tables("qrySMDashboardUser")

            frmProgress.Show()
            ' intConnectionCount is reused as the progress maximum. It is the table's row count on
            ' a full load, or 2 for a single-panel refresh, while the bar advances only for rows
            ' of the current tab.
            If strRefreshPanel = "" Then
                intConnectionCount = dtbDashboardPanel.Rows.Count
            Else
                intConnectionCount = 2
            End If
            frmProgress.ProgressBarControl1.Properties.Maximum = intConnectionCount
            frmProgress.ProgressBarControl1.CalcBestSize()
            frmProgress.Refresh()

            dtbDashboardPanel.DefaultView.Sort = "intColumn, intSort"

            ' Select applies the refresh filter and returns rows ordered by intColumn, then
            ' intSort, so panels are displayed column by column. Rows (2,1), (1,2) and (1,1) come
            ' back as (1,1), (1,2), (2,1).
            For Each dtrDashboardPanel As DataRow In dtbDashboardPanel.Select(strRefreshPanel, "intColumn, intSort")

                strPanelName = dtrDashboardPanel.Item("strTabName").ToString

                ' Rows belonging to other tabs are passed over without touching the progress bar
                ' or the panel object.
                If strPanelName = _gstrTabPage.Remove(0, 3) Then

                    ' Update the Progress Bar
                    frmProgress.lblDescription.Text = "Loading '" & dtrDashboardPanel.Item("strCaption").ToString & "' panel..."
                    frmProgress.ProgressBarControl1.Increment(1)
                    frmProgress.ProgressBarControl1.Update()
                    frmProgress.Refresh()
                    Dashboard.Refresh()

                    ' Find the connection data type.
                    strConnectionType = GetConnectionDataType(dtrDashboardPanel.Item("strConnectionName").ToString)
                    strPanelStyle = dtrDashboardPanel.Item("strStyle").ToString

                    ' Grid and Pivot Grid share this path; every other style, including an empty
                    ' one, takes the chart path.
                    If strPanelStyle = "Grid" Or strPanelStyle = "Pivot Grid" Then

                        Try

                            With p_frmDashboardPanel

                                .TabName = strPanelName
                                ptmPanel.StartTimer()

                                .PanelName = dtrDashboardPanel.Item("strPanelName").ToString
                                .DashboardColumn = dtrDashboardPanel.Item("intColumn").ToString
                                ' A panel placed in a column past the tab's column count jumps to
                                ' GoToNextGrid and is not displayed; with intColumns 2, a panel in
                                ' column 3 is skipped after its timer has started.
                                If intColumns < .DashboardColumn Then GoTo GoToNextGrid
                                .Caption = dtrDashboardPanel.Item("strCaption").ToString
                                .RowsVisible = dtrDashboardPanel.Item("intRowsVisible").ToString
                                .RowsReturned = dtrDashboardPanel.Item("intRowsReturned").ToString
                                .DateCondition = dtrDashboardPanel.Item("strDateCondition").ToString
                                .DateFieldName = dtrDashboardPanel.Item("strDateFieldName").ToString
                                .DateVariable = dtrDashboardPanel.Item("strDateVariable").ToString
                                .Description = dtrDashboardPanel.Item("strDescription").ToString

                                ' Load in layout
                                Try
                                    ' A null layout field, or any other failure reading or
                                    ' assigning it, clears both layout properties, so the previous
                                    ' panel's layout is not reused.
                                    If strPanelStyle = "Grid" Then
                                        .LayoutGrid = dtrDashboardPanel.Item("imgLayoutGrid")
                                    Else
                                        .LayoutPivotGrid = dtrDashboardPanel.Item("imgLayoutPivotGrid")
                                    End If
                                Catch ex As Exception
                                    .LayoutGrid = Nothing
                                    .LayoutPivotGrid = Nothing
                                End Try


                                ' Add Date Condition into SQL
                                strPanelFilter = dtrDashboardPanel.Item("strDataSource").ToString
                                strDateCondition = dtrDashboardPanel.Item("strDateCondition").ToString
                                strDateVariable = dtrDashboardPanel.Item("strDateVariable").ToString
                                strDateFieldName = dtrDashboardPanel.Item("strDateFieldName").ToString

                                ' Substitution happens only when a condition other than "None" is
                                ' set, a placeholder is named and the panel SQL contains it;
                                ' otherwise the SQL runs unchanged.
                                If strDateCondition <> "None" And strDateVariable.Length > 0 And strPanelFilter.Contains(strDateVariable) Then

                                    Dim strDateSql As String = ""
                                    ' A connection type outside these three groups leaves
                                    ' strDateSql empty, so the placeholder is replaced by an empty
                                    ' string. XDBC and Acu4GL SQL pass an empty third argument
                                    ' instead of the type.
                                    If strConnectionType = "SQL Server" Or strConnectionType = "SQL Server 6.5" Or strConnectionType = "MySQL" Or strConnectionType = "Oracle" Or strConnectionType = "DB2" Then
                                        strDateSql = GetDateConditionSQL(strDateCondition, strDateFieldName, strConnectionType)
                                    ElseIf strConnectionType = "MS Access" Or strConnectionType = "Sample" Then
                                        strDateSql = GetDateConditionAccess(strDateCondition, strDateFieldName, strConnectionType)
                                    ElseIf strConnectionType = "XDBC" Or strConnectionType = "Acu4GL SQL" Then
                                        strDateSql = GetDateConditionXDBC(strDateCondition, strDateFieldName, "")
                                    End If

                                    ' Replace swaps every occurrence, so a query using the
                                    ' placeholder twice gets the date SQL twice.
                                    strPanelFilter = strPanelFilter.Replace(strDateVariable, strDateSql)

                                End If

                                ' Add Condition Filter if the Panel Batch columns are used
                                If _gstrConditionFilter.Length > 0 Then
                                    strPanelFilter = AddWhereClause(strPanelFilter, _gstrConditionFilter)
                                    _gstrConditionFilter = ""
                                End If

                                ' Data comes through the panel's own named connection, with its
                                ' row count and name passed along; the column and format tables
                                ' come from the shared data set opened at the start.
                                .DataSource = GetDashboardData(dsDashboard, strPanelFilter, dtrDashboardPanel.Item("strConnectionName").ToString, .RowsReturned, .PanelName, True)
                                .PanelColumnTable = dsDashboard.Tables("tblSMDashboardPanelColumn")
                                .PanelFormatTable = dsDashboard.Tables("tblSMDashboardPanelFormat")

                                ' Check the style column types to use when saving panel.
                                Dim strPanelList As New List(Of String)
                                ' A separate query per panel lists the column types defined for
                                ' it. Grouping on panel and type returns each type once, and the
                                ' panel name is quote-doubled inside the SQL text.
                                Dim qrySMDashboardPanelStyle As DataSet = DashboardDatabaseOpen("Command", "SELECT strType " & _
                                        "FROM tblSMDashboardPanelColumn " & _
                                        "WHERE strPanelName = '" & _
                                        .PanelName.Replace("'", "''") & "' GROUP BY strPanelName, strType")
                                For Each rowStyles In qrySMDashboardPanelStyle.Tables("Command").Rows
                                    strPanelList.Add(rowStyles("strType").ToString)
                                Next
                                .StyleList = strPanelList

                                If strPanelStyle = "Grid" Then
                                    ' Display runs only after DataSource, the tables and StyleList
                                    ' are set, because until then the shared object still holds
                                    ' the previous panel's values.
                                    .DisplayGrid("Dashboard", dtrDashboardPanel.Item("strDrillDownPanel").ToString, Nothing)
                                Else
                                    .DisplayPivotGrid("Dashboard", dtrDashboardPanel.Item("strDrillDownPanel").ToString, Nothing)
                                End If

                                ' The measured time covers the data fetch, the style query and the
                                ' display; it is handed to the panel and written to the console.
                                intLoadTime = ptmPanel.StopTimer()
                                .SetLoadTimeGrid(strPanelStyle, intLoadTime)

                                Console.WriteLine("Load Time: " & intLoadTime & " Milliseconds - " & .Caption)

' Reached directly by the column-count skip; the Try then ends normally and the loop moves to the
' next row.
GoToNextGrid:
                            End With

                        Catch ex As Exception
                            ' A failure in one panel is only logged, so the remaining panels still
                            ' load.
                            UpdateLog(ex.Message, "")
                        End Try

                    Else

                        Try

                            With p_frmDashboardPanel

                                ' The row's tab name equals strPanelName at this point, since only
                                ' rows of the current tab reach here.
                                .TabName = dtrDashboardPanel.Item("strTabName").ToString
                                ptmPanel.StartTimer()

                                .PanelName = dtrDashboardPanel.Item("strPanelName").ToString
                                .DashboardColumn = dtrDashboardPanel.Item("intColumn").ToString
                                ' Same column-count skip as the grid path; the jump lands on
                                ' GoToNextChart.
                                If intColumns < .DashboardColumn Then GoTo GoToNextChart
                                .Caption = dtrDashboardPanel.Item("strCaption").ToString
                                .Chart = dtrDashboardPanel.Item("strChart").ToString
                                .ChartLegend = dtrDashboardPanel.Item("ysnChartLegend").ToString
                                .ChartZoom = dtrDashboardPanel.Item("intChartZoom").ToString
                                .ChartPosition = dtrDashboardPanel.Item("strChartPosition").ToString
                                .ChartHeight = dtrDashboardPanel.Item("intChartHeight").ToString
                                .ChartColor = dtrDashboardPanel.Item("strChartColor").ToString
                                .RowsVisible = dtrDashboardPanel.Item("intRowsVisible").ToString
                                .RowsReturned = dtrDashboardPanel.Item("intRowsReturned").ToString
                                .DateCondition = dtrDashboardPanel.Item("strDateCondition").ToString
                                .DateFieldName = dtrDashboardPanel.Item("strDateFieldName").ToString
                                .DateFieldName2 = dtrDashboardPanel.Item("strDateFieldName2").ToString
                                .DateVariable = dtrDashboardPanel.Item("strDateVariable").ToString
                                .DateVariable2 = dtrDashboardPanel.Item("strDateVariable2").ToString
                                .Description = dtrDashboardPanel.Item("strDescription").ToString

                                ' Add Date Condition into SQL
                                strPanelFilter = dtrDashboardPanel.Item("strDataSource").ToString
                                strDataSource2 = dtrDashboardPanel.Item("strDataSource2").ToString
                                strDateCondition = dtrDashboardPanel.Item("strDateCondition").ToString
                                strDateFieldName = dtrDashboardPanel.Item("strDateFieldName").ToString
                                strDateFieldName2 = dtrDashboardPanel.Item("strDateFieldName2").ToString
                                strDateVariable = dtrDashboardPanel.Item("strDateVariable").ToString
                                strDateVariable2 = dtrDashboardPanel.Item("strDateVariable2").ToString

                                ' Same gate as the grid path, tested only against the first data
                                ' source and the first placeholder.
                                If strDateCondition <> "None" And strDateVariable.Length > 0 And strPanelFilter.Contains(strDateVariable) Then

                                    Dim strDateSql As String = ""
                                    If strConnectionType = "SQL Server" Or strConnectionType = "SQL Server 6.5" Or strConnectionType = "MySQL" Or strConnectionType = "Oracle" Or strConnectionType = "DB2" Then
                                        strDateSql = GetDateConditionSQL(strDateCondition, strDateFieldName, strConnectionType)
                                    ElseIf strConnectionType = "MS Access" Or strConnectionType = "Sample" Then
                                        strDateSql = GetDateConditionAccess(strDateCondition, strDateFieldName, strConnectionType)
                                    ElseIf strConnectionType = "XDBC" Or strConnectionType = "Acu4GL SQL" Then
                                        strDateSql = GetDateConditionXDBC(strDateCondition, strDateFieldName, "")
                                    End If

                                    strPanelFilter = strPanelFilter.Replace(strDateVariable, strDateSql)

                                    ' The second data source gets its own date filter only when it,
                                    ' the second date field and its placeholder are set. It uses the same
                                    ' date condition but its own placeholder, strDateVariable2.
                                    ' Because it sits inside the first check, it runs only when
                                    ' the first source contains the first variable.
                                    If Not strDataSource2.Length = 0 And strDateFieldName2.Length > 0 And strDateVariable2.Length > 0 Then
                                        If strConnectionType = "SQL Server" Or strConnectionType = "SQL Server 6.5" Or strConnectionType = "MySQL" Or strConnectionType = "Oracle" Or strConnectionType = "DB2" Then
                                            strDateSql = GetDateConditionSQL(strDateCondition, strDateFieldName2, strConnectionType)
                                        ElseIf strConnectionType = "MS Access" Or strConnectionType = "Sample" Then
                                            strDateSql = GetDateConditionAccess(strDateCondition, strDateFieldName2, strConnectionType)
                                        ElseIf strConnectionType = "XDBC" Or strConnectionType = "Acu4GL SQL" Then
                                            strDateSql = GetDateConditionXDBC(strDateCondition, strDateFieldName2, "")
                                        End If
                                        strDataSource2 = strDataSource2.Replace(strDateVariable2, strDateSql)
                                    End If

                                End If

                                ' Check for date variables and populate with date condition
                                .DataSource = GetDashboardData(dsDashboard, strPanelFilter, dtrDashboardPanel.Item("strConnectionName").ToString, .RowsReturned, .PanelName, True)

                                ' The raw strDataSource2 decides whether a second data set is
                                ' fetched. When one is, the possibly date-substituted text runs on
                                ' the same connection with the same row count; when none is,
                                ' DataSource2 is cleared so the previous chart's second source is
                                ' not kept.
                                strDataSource2Check = dtrDashboardPanel.Item("strDataSource2").ToString
                                If strDataSource2Check.Length > 0 Then
                                    .DataSource2 = GetDashboardData(dsDashboard, strDataSource2, dtrDashboardPanel.Item("strConnectionName").ToString, .RowsReturned, .PanelName, True)
                                Else
                                    .DataSource2 = Nothing
                                End If

                                .PanelColumnTable = dsDashboard.Tables("tblSMDashboardPanelColumn")

                                ' Find the column style list for the Panel Batch
                                Dim strPanelList As New List(Of String)
                                Dim qrySMDashboardPanelStyle As DataSet = DashboardDatabaseOpen("Command", "SELECT strType " & _
                                        "FROM tblSMDashboardPanelColumn " & _
                                        "WHERE strPanelName = '" & _
                                        .PanelName.Replace("'", "''") & "' GROUP BY strPanelName, strType")
                                For Each rowStyles In qrySMDashboardPanelStyle.Tables("Command").Rows
                                    strPanelList.Add(rowStyles("strType").ToString)
                                Next
                                ' StyleList is replaced for every chart, so types from an earlier
                                ' panel never carry over.
                                .StyleList = strPanelList

                                ' DisplayChart runs after both data sources, the column table and
                                ' the style list are in place.
                                .DisplayChart("Dashboard", Nothing, Nothing)

                                intLoadTime = ptmPanel.StopTimer()
                                ' Chart load time is reported through its own setter, without the
                                ' style argument the grid path passes.
                                .SetLoadTimeChart(intLoadTime)

                                Console.WriteLine("Load Time: " & intLoadTime & " Milliseconds - " & .Caption)
                            End With

' The label sits outside the With block. The GoTo from inside it leaves the block and lands just
' before the handler, ending this chart row.
GoToNextChart:
                        Catch ex As Exception
                            ' As with grids, a chart failure is logged and the loop continues with
                            ' the next row.
                            UpdateLog(ex.Message, "")
                        End Try

                    End If

                End If

            Next dtrDashboardPanel

            ' The skin is applied only on a full load; a single-panel refresh leaves the form's
            ' skin as it is.
            If strRefreshPanelName = "Dashboard_Load_All" Then Skin.UpdateSkin(_gstrSkin, Dashboard)

            Dashboard.Visible = True
            ' The progress form is closed here, on the normal path, once every selected row has
            ' been handled.
            frmProgress.Close()
            ' Total time runs from just after the data set was opened to the end of the panel loop
            ' and skin update.
            Console.WriteLine("Total Time: " & ptmAll.StopTimer() & " Milliseconds")

        Catch ex As Exception
            ' Errors reaching this handler end the load after being logged; panels already
            ' displayed stay on the form.
            UpdateLog(ex.Message, "")
        End Try

    End Sub

End Module
