' Builds the drill-down form for one dashboard panel and removes panel controls from the main
' dashboard. LoadDashboardDrillDown reads the panel definitions from the dashboard database and
' keeps the rows for one panel name. For each row it rewrites the panel's SQL with a date
' condition and an optional extra filter, fetches the data, and has one shared DashboardPanel
' render a grid, pivot grid or chart onto a new DashboardDrillDown form. It then sizes that form
' from the module-level height and width totals. DisposeDashboardPanel and DashboardClear find
' controls by name in the scrollable area of the current tab page, dispose them, and update the
' module-level per-column top and height values; the remaining routines walk that same control
' collection.
Imports DevExpress.XtraCharts
Imports System.ComponentModel
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraEditors

Partial Module DashboardLoad

#Region "Global Variables"

#End Region

#Region "Dashboard Drill Down"

    ''' <summary>
    ''' Opens a drill-down window for PanelName. strDateCondition "None" means no date filter, so
    ''' the date placeholder is stripped from the query. A non-empty WhereClause is merged into the
    ''' main query through AddWhereClause. Errors for a single panel are logged and that panel is
    ''' skipped; an error outside the loop is logged and ends the load.
    ''' </summary>
    Public Sub LoadDashboardDrillDown(ByVal UserName As String, ByVal PanelName As String, Optional ByVal strDateCondition As String = "None", Optional ByVal WhereClause As String = Nothing)

        ' One DashboardPanel instance is reused for every matching row. Any property a later row
        ' does not set keeps the value from the earlier row, such as PanelFormatTable on the chart
        ' path.
        Dim PanelItem As New DashboardPanel
        Dim ds As New DataSet
        Dim dataTempTable As New DataTable
        Dim fProgress As Progress

        Dim _strDataSource, strDatabaseType, _strDataSource2, strDataSource2Check As String
        Dim strDateVariable, strDateVariable2, strDateField, strDateField2, strDateCondition1, strWhere As String
        Dim strStyle As String
        Dim _timerLoadTime As New PanelTimer()
        Dim _timerTotalTime As New PanelTimer()
        Dim intLoadTime As Integer = 0
        Dim intColumn As Integer = 3
        Dim intRecordCount, intTotalHeight1, intTotalWidth As Integer
        strDateField = ""
        strDateField2 = ""
        strDateVariable = ""
        strDateVariable2 = ""
        strDateCondition1 = ""
        strStyle = ""
        fProgress = New Progress

        Try
            ' The form is sized after the loop from _gintTotalHeight1 and _gintTotalWidth, so they
            ' start from zero for each drill-down.
            _gintTotalHeight1 = 0
            _gintTotalWidth = 0
            _gintTop1 = 0
            ' Single quotes are doubled so the name stays inside the DataTable.Select string
            ' literal; for example O'Brien becomes O''Brien.
            strWhere = "strPanelName = '" + Replace(PanelName, "'", "''") + "'"

            ' Loads every dashboard table; the panel, panel column and panel format tables are
            ' read from this one DataSet.
            ds = DashboardData.DashboardDatabaseOpen("ALL", "")

            _timerTotalTime.StartTimer()

            ' The form is shown before any data loads and is repainted on each row, so panels
            ' appear as they are built.
            Dim fDashboardDrillDown As New DashboardDrillDown
            fDashboardDrillDown.Show()
            fDashboardDrillDown.Text = "Drill Down (" + PanelName + ")"

            dataTempTable = ds.Tables("tblSMDashboardPanel")

            fProgress.Show()

            ' strWhere was set from PanelName just above, so the else branch runs and the progress
            ' maximum is 2 instead of the table's row count.
            If strWhere = "" Then
                intRecordCount = dataTempTable.Rows.Count
            Else
                intRecordCount = 2
            End If
            fProgress.ProgressBarControl1.Properties.Maximum = intRecordCount
            fProgress.ProgressBarControl1.CalcBestSize()

            fProgress.Refresh()

            ' Only the rows whose strPanelName equals the requested name are processed.
            For Each PanelRow As DataRow In dataTempTable.Select(strWhere)

                fProgress.lblDescription.Text = "Loading '" & PanelRow("strCaption").ToString & "' panel..."

                fProgress.ProgressBarControl1.Increment(1)
                fProgress.ProgressBarControl1.Update()
                fProgress.Refresh()

                fDashboardDrillDown.Refresh()

                ' The connection type chooses which date-condition builder is used further down.
                strDatabaseType = DashboardData.GetConnectionDataType(PanelRow("strConnectionName").ToString)

                strStyle = PanelRow("strStyle").ToString

                ' "Grid" and "Pivot Grid" take the table path; every other style is treated as a
                ' chart.
                If strStyle = "Grid" Or strStyle = "Pivot Grid" Then

                    Try
                        With PanelItem
                            _timerLoadTime.StartTimer()

                            .PanelName = PanelRow("strPanelName").ToString
                            .Caption = PanelRow("strCaption").ToString
                            ' ToString of a DBNull gives an empty string, and CInt then throws;
                            ' the catch below logs it and skips this panel. Only intDefaultWidth
                            ' is checked for DBNull and falls back to 0.
                            .RowsVisible = CInt(PanelRow("intRowsVisible").ToString)
                            .RowsReturned = CInt(PanelRow("intRowsReturned").ToString)
                            If IsDBNull(PanelRow("intDefaultWidth")) Then
                                .DefaultWidth = 0
                            Else
                                .DefaultWidth = CInt(PanelRow("intDefaultWidth").ToString)
                            End If
                            ' On the grid path the caller's date condition is used, not the
                            ' panel's stored strDateCondition.
                            .DateCondition = strDateCondition
                            .DateFieldName = PanelRow("strDateFieldName").ToString
                            .DateVariable = PanelRow("strDateVariable").ToString
                            .Description = PanelRow("strDescription").ToString

                            _strDataSource = PanelRow("strDataSource").ToString
                            strDateVariable = PanelRow("strDateVariable").ToString
                            strDateField = PanelRow("strDateFieldName").ToString

                            fDashboardDrillDown.txtDataSource.Text = _strDataSource
                            fDashboardDrillDown.txtWhereClause.Text = WhereClause
                            fDashboardDrillDown.txtConnectionName.Text = PanelRow("strConnectionName").ToString
                            fDashboardDrillDown.txtRowsReturned.Text = .RowsReturned
                            fDashboardDrillDown.txtPanelName.Text = .PanelName
                            fDashboardDrillDown.txtDateVariable.Text = strDateVariable
                            fDashboardDrillDown.txtConnectionType.Text = strDatabaseType
                            fDashboardDrillDown.txtDateFieldName.Text = strDateField

                            ' The placeholder is replaced only when a condition was requested and
                            ' the query text actually contains the variable. Otherwise the "WHERE
                            ' <variable>" text is removed.
                            If strDateCondition <> "None" And strDateVariable.Length > 0 And _strDataSource.Contains(strDateVariable) Then

                                ' If the connection type matches none of these branches,
                                ' strDateCondition1 keeps whatever value it had from an earlier
                                ' row.
                                If strDatabaseType = "SQL Server" Or strDatabaseType = "SQL Server 6.5" Or strDatabaseType = "MySQL" Or _
                                    strDatabaseType = "Oracle" Or strDatabaseType = "DB2" Then

                                    strDateCondition1 = GetDateConditionSQL(strDateCondition, strDateField, strDatabaseType)
                                ElseIf strDatabaseType = "MS Access" Or strDatabaseType = "Sample" Then

                                    strDateCondition1 = GetDateConditionAccess(strDateCondition, strDateField, strDatabaseType)
                                ElseIf strDatabaseType = "XDBC" Or strDatabaseType = "Acu4GL SQL" Then

                                    strDateCondition1 = GetDateConditionXDBC(strDateCondition, strDateField, "")
                                End If

                                ' Every occurrence of the variable in the query is replaced with
                                ' the generated condition.
                                _strDataSource = _strDataSource.Replace(strDateVariable, strDateCondition1)
                            Else
                                _strDataSource = RemoveDateWhere(_strDataSource, strDateVariable)
                            End If

                            ' In VB, comparing a String to Nothing with = treats Nothing as an
                            ' empty string, so an empty WhereClause also takes this branch.
                            If WhereClause = Nothing Then
                                .DataSource = DashboardData.GetDashboardData(ds, _strDataSource, PanelRow("strConnectionName").ToString, .RowsReturned, .PanelName, True)
                            Else
                                _strDataSource = AddWhereClause(_strDataSource, WhereClause)

                                .DataSource = DashboardData.GetDashboardData(ds, _strDataSource, PanelRow("strConnectionName").ToString, .RowsReturned, .PanelName, True)
                            End If

                            ' The shared column and format tables are handed over whole; the
                            ' display methods receive the panel name through .PanelName.
                            .PanelColumnTable = ds.Tables("tblSMDashboardPanelColumn")
                            .PanelFormatTable = ds.Tables("tblSMDashboardPanelFormat")

                            Dim alStyles As New List(Of String)
                            ' Grouping by panel and type gives one row per distinct column type
                            ' for this panel. Those types become .StyleList.
                            Dim d As DataSet = DashboardData.DashboardDatabaseOpen("Command", "SELECT strType FROM tblSMDashboardPanelColumn WHERE strPanelName = '" & Replace(.PanelName, "'", "''") & "' GROUP BY strPanelName, strType")
                            For Each drStyle In d.Tables("Command").Rows
                                alStyles.Add(drStyle("strType").ToString)
                            Next
                            .StyleList = alStyles

                            ' "DashboardDrillDown" and the drill-down form are passed in, so the
                            ' control is built on this form rather than on the main dashboard.
                            If strStyle = "Grid" Then
                                .DisplayGrid("DashboardDrillDown", PanelRow("strDrillDownPanel").ToString, fDashboardDrillDown)
                            Else
                                .DisplayPivotGrid("DashboardDrillDown", PanelRow("strDrillDownPanel").ToString, fDashboardDrillDown)
                            End If

                            ' The same timer is restarted for each panel, so each logged time
                            ' covers one panel from property setup through display.
                            intLoadTime = _timerLoadTime.StopTimer()
                            .SetLoadTimeGrid(strStyle, intLoadTime)
                            Console.WriteLine("Load Time: " + intLoadTime.ToString + " Milliseconds - " + .Caption)

                        End With
                    Catch ex As Exception
                        ' A failure here is logged and the loop moves on to the next row; the form
                        ' is still sized and shown afterwards.
                        Log.UpdateLog(ex.Message, "")
                    End Try

                Else

                    Try
                        With PanelItem

                            _timerLoadTime.StartTimer()

                            .PanelName = PanelRow("strPanelName").ToString
                            ' With intColumn fixed at 3, a chart panel whose intColumn is 4 or
                            ' more is skipped; for example a panel in column 5 is never drawn
                            ' here.
                            .DashboardColumn = CInt(PanelRow("intColumn").ToString)
                            If intColumn < .DashboardColumn Then
                                Continue For
                            End If
                            .Caption = PanelRow("strCaption").ToString
                            .Chart = PanelRow("strChart").ToString
                            .ChartLegend = PanelRow("ysnChartLegend").ToString
                            .ChartZoom = CInt(PanelRow("intChartZoom").ToString)
                            .ChartPosition = PanelRow("strChartPosition").ToString
                            .ChartHeight = CInt(PanelRow("intChartHeight").ToString)
                            .ChartColor = PanelRow("strChartColor").ToString
                            .RowsVisible = CInt(PanelRow("intRowsVisible").ToString)
                            .RowsReturned = CInt(PanelRow("intRowsReturned").ToString)
                            .DateCondition = PanelRow("strDateCondition").ToString
                            .DateFieldName = PanelRow("strDateFieldName").ToString
                            .DateFieldName2 = PanelRow("strDateFieldName2").ToString
                            .DateVariable = PanelRow("strDateVariable").ToString
                            .DateVariable2 = PanelRow("strDateVariable2").ToString
                            .Description = PanelRow("strDescription").ToString

                            _strDataSource = PanelRow("strDataSource").ToString
                            _strDataSource2 = PanelRow("strDataSource2").ToString
                            ' This overwrites the strDateCondition parameter with the panel's
                            ' stored value. Any later grid row in the same loop then uses this
                            ' value instead of the caller's.
                            strDateCondition = PanelRow("strDateCondition").ToString
                            strDateField = PanelRow("strDateFieldName").ToString
                            strDateField2 = PanelRow("strDateFieldName2").ToString
                            strDateVariable = PanelRow("strDateVariable").ToString
                            strDateVariable2 = PanelRow("strDateVariable2").ToString

                            fDashboardDrillDown.txtDataSource.Text = _strDataSource
                            fDashboardDrillDown.txtWhereClause.Text = WhereClause
                            fDashboardDrillDown.txtConnectionName.Text = PanelRow("strConnectionName").ToString
                            fDashboardDrillDown.txtRowsReturned.Text = .RowsReturned
                            fDashboardDrillDown.txtPanelName.Text = .PanelName
                            fDashboardDrillDown.txtDateVariable.Text = strDateVariable
                            fDashboardDrillDown.txtConnectionType.Text = strDatabaseType
                            fDashboardDrillDown.txtDateFieldName.Text = strDateField

                            ' As in the grid path, the placeholder is stripped when no condition
                            ' applies.
                            If strDateCondition <> "None" And strDateVariable.Length > 0 And _strDataSource.Contains(strDateVariable) Then

                                If strDatabaseType = "SQL Server" Or strDatabaseType = "SQL Server 6.5" Or strDatabaseType = "MySQL" Or _
                                    strDatabaseType = "Oracle" Or strDatabaseType = "DB2" Then

                                    strDateCondition1 = GetDateConditionSQL(strDateCondition, strDateField, strDatabaseType)
                                ElseIf strDatabaseType = "MS Access" Or strDatabaseType = "Sample" Then

                                    strDateCondition1 = GetDateConditionAccess(strDateCondition, strDateField, strDatabaseType)
                                ElseIf strDatabaseType = "XDBC" Or strDatabaseType = "Acu4GL SQL" Then

                                    strDateCondition1 = GetDateConditionXDBC(strDateCondition, strDateField, "")
                                End If

                                _strDataSource = _strDataSource.Replace(strDateVariable, strDateCondition1)
                                ' The second query gets the same date replacement keyed on
                                ' strDateVariable; strDateVariable2 is only copied onto the panel.
                                _strDataSource2 = _strDataSource2.Replace(strDateVariable, strDateCondition1)
                            Else
                                _strDataSource = RemoveDateWhere(_strDataSource, strDateVariable)
                                _strDataSource2 = RemoveDateWhere(_strDataSource2, strDateVariable)
                            End If


                            If WhereClause = Nothing Then
                                .DataSource = DashboardData.GetDashboardData(ds, _strDataSource, PanelRow("strConnectionName").ToString, .RowsReturned, .PanelName, True)
                            Else
                                ' The caller's extra filter is added only to the first query.
                                ' _strDataSource2 gets the date handling alone.
                                _strDataSource = AddWhereClause(_strDataSource, WhereClause)

                                .DataSource = DashboardData.GetDashboardData(ds, _strDataSource, PanelRow("strConnectionName").ToString, .RowsReturned, .PanelName, True)
                            End If

                            strDataSource2Check = PanelRow("strDataSource2").ToString

                            ' The test uses the panel's raw strDataSource2 value, not the
                            ' rewritten text, so a second result set is fetched only when the
                            ' panel defines a second query.
                            If strDataSource2Check.Length > 0 Then
                                .DataSource2 = DashboardData.GetDashboardData(ds, _strDataSource2, PanelRow("strConnectionName").ToString, .RowsReturned, .PanelName, True)
                            Else
                                .DataSource2 = Nothing
                            End If

                            ' Only the column table is set on the chart path; PanelFormatTable is
                            ' not reassigned here.
                            .PanelColumnTable = ds.Tables("tblSMDashboardPanelColumn")

                            Dim alStyles As New List(Of String)
                            Dim d As DataSet = DashboardData.DashboardDatabaseOpen("Command", "SELECT strType FROM tblSMDashboardPanelColumn WHERE strPanelName = '" & Replace(.PanelName, "'", "''") & "' GROUP BY strPanelName, strType")
                            For Each drStyle In d.Tables("Command").Rows
                                alStyles.Add(drStyle("strType").ToString)
                            Next
                            .StyleList = alStyles

                            ' The chart is drawn from .DataSource, .DataSource2 and the chart
                            ' settings assigned above.
                            .DisplayChart("DashboardDrillDown", PanelRow("strDrillDownPanel").ToString, fDashboardDrillDown)

                            intLoadTime = _timerLoadTime.StopTimer()
                            .SetLoadTimeChart(intLoadTime)
                            Console.WriteLine("Load Time: " + intLoadTime.ToString + " Milliseconds - " + .Caption)

                        End With
                    Catch ex As Exception
                        Log.UpdateLog(ex.Message, "")
                    End Try

                End If


            Next

            ' These totals are read after all panels have been displayed and are used to size the
            ' form.
            intTotalHeight1 = _gintTotalHeight1
            intTotalWidth = _gintTotalWidth
            Dim intSizeAdjust As Integer = 0
            ' The extra 100 is added before comparing with the screen. Example: with a total of
            ' 900 on a 1040-high working area, 1000 fits, so the height becomes 1000 and the form
            ' is 1007 high. With a total of 1000, 1100 does not fit, so lblBottomGap moves to
            ' 1000, the height is capped at 1040 and 15 is added to the width.
            If intTotalHeight1 + 100 > Screen.PrimaryScreen.WorkingArea.Height Then
                fDashboardDrillDown.lblBottomGap.Top = intTotalHeight1
                intTotalHeight1 = Screen.PrimaryScreen.WorkingArea.Height
                intSizeAdjust = 15
            Else
                intTotalHeight1 = intTotalHeight1 + 100
                fDashboardDrillDown.lblBottomGap.Top = 0
            End If
            ' The width is capped at the working-area width; the 15 added for a capped height
            ' counts toward the test.
            If intTotalWidth + intSizeAdjust > Screen.PrimaryScreen.WorkingArea.Width Then
                intTotalWidth = Screen.PrimaryScreen.WorkingArea.Width
            End If
            With fDashboardDrillDown
                .Size = New System.Drawing.Size(intTotalWidth + intSizeAdjust, intTotalHeight1 + 7)
                ' "/" gives a Double that is converted back to Integer with banker's rounding. For
                ' example (1920 - 1201) / 2 = 359.5 becomes 360.
                fDashboardDrillDown.Left = (Screen.PrimaryScreen.WorkingArea.Width - intTotalWidth) / 2
                fDashboardDrillDown.Top = (Screen.PrimaryScreen.WorkingArea.Height - intTotalHeight1) / 2
                DashboardSizeSet(intTotalWidth + intSizeAdjust, intTotalHeight1 + 7, _
                                           (Screen.PrimaryScreen.WorkingArea.Width - intTotalWidth) / 2, _
                                           (Screen.PrimaryScreen.WorkingArea.Height - intTotalHeight1) / 2)
                ' The skin is applied after all controls exist, so it also covers the panels
                ' created in the loop.
                Skin.UpdateSkin(_gstrSkin, fDashboardDrillDown)
                fDashboardDrillDown.Visible = True

                fProgress.Close()

                Console.WriteLine("Total Time: " + _timerTotalTime.StopTimer + " Milliseconds")
            End With


        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try

    End Sub

    ' With no date condition, "WHERE <variable>" is removed from the query, but only in these
    ' three casings. Without a variable nothing is removed, so a bare "WHERE " stays.
    Private Function RemoveDateWhere(ByVal strSql As String, ByVal strDateVariable As String) As String
        ' With no variable, the query is returned unchanged.
        If strDateVariable.Length = 0 Then Return strSql
        ' The casings are tried in this order and the first match wins. Example: "SELECT * FROM t
        ' WHERE @D" with "@D" becomes "SELECT * FROM t ", and every occurrence in that casing is
        ' removed.
        For Each strWhere As String In {"WHERE ", "Where ", "where "}
            If strSql.Contains(strWhere & strDateVariable) Then Return strSql.Replace(strWhere & strDateVariable, "")
        Next
        Return strSql
    End Function

#End Region

#Region "Close Dashboard Panels"

    ''' <summary>
    ''' Removes one panel from the main dashboard's current tab page. It disposes the data control
    ''' and its "pnl" container, and stores the control's Y position less 35 as the top for that
    ''' column. A column outside 1 to 6 leaves all the column tops unchanged.
    ''' </summary>
    Public Sub DisposeDashboardPanel(ByVal strPanelName As String, ByVal intColumn As Integer, ByVal strStyle As String)
        Dim chtPanel As ChartControl
        Dim grdPanel As DevExpress.XtraGrid.GridControl
        Dim Panel As PanelControl
        Dim pvtPanel As PivotGridControl
        Try
            ' Grids and pivot grids are both looked up under the "grd" prefix; charts use "cht".
            If strStyle = "Grid" Then
                grdPanel = Dashboard.Controls("tabDashboard").Controls(_gstrTabPage).Controls(_gstrScrollable).Controls("grd" & strPanelName)
                ' Example: a grid at Y 235 in column 2 sets _gintTop2 to 200.
                If intColumn = 1 Then
                    _gintTop1 = grdPanel.Location.Y - 35
                ElseIf intColumn = 2 Then
                    _gintTop2 = grdPanel.Location.Y - 35
                ElseIf intColumn = 3 Then
                    _gintTop3 = grdPanel.Location.Y - 35
                ElseIf intColumn = 4 Then
                    _gintTop4 = grdPanel.Location.Y - 35
                ElseIf intColumn = 5 Then
                    _gintTop5 = grdPanel.Location.Y - 35
                ElseIf intColumn = 6 Then
                    _gintTop6 = grdPanel.Location.Y - 35
                End If
                grdPanel.Dispose()
            ElseIf strStyle = "Pivot Grid" Then
                ' This cast only succeeds if the "grd" control is a PivotGridControl. Any
                ' exception goes to the log and skips the rest of the removal.
                pvtPanel = Dashboard.Controls("tabDashboard").Controls(_gstrTabPage).Controls(_gstrScrollable).Controls("grd" & strPanelName)
                If intColumn = 1 Then
                    _gintTop1 = pvtPanel.Location.Y - 35
                ElseIf intColumn = 2 Then
                    _gintTop2 = pvtPanel.Location.Y - 35
                ElseIf intColumn = 3 Then
                    _gintTop3 = pvtPanel.Location.Y - 35
                ElseIf intColumn = 4 Then
                    _gintTop4 = pvtPanel.Location.Y - 35
                ElseIf intColumn = 5 Then
                    _gintTop5 = pvtPanel.Location.Y - 35
                ElseIf intColumn = 6 Then
                    _gintTop6 = pvtPanel.Location.Y - 35
                End If
                pvtPanel.Dispose()
            Else
                ' If no control has this name the lookup yields Nothing. The next line then
                ' throws, the error is logged, and the "pnl" container stays in place.
                chtPanel = Dashboard.Controls("tabDashboard").Controls(_gstrTabPage).Controls(_gstrScrollable).Controls("cht" & strPanelName)
                If intColumn = 1 Then
                    _gintTop1 = chtPanel.Location.Y - 35
                ElseIf intColumn = 2 Then
                    _gintTop2 = chtPanel.Location.Y - 35
                ElseIf intColumn = 3 Then
                    _gintTop3 = chtPanel.Location.Y - 35
                ElseIf intColumn = 4 Then
                    _gintTop4 = chtPanel.Location.Y - 35
                ElseIf intColumn = 5 Then
                    _gintTop5 = chtPanel.Location.Y - 35
                ElseIf intColumn = 6 Then
                    _gintTop6 = chtPanel.Location.Y - 35
                End If
                chtPanel.Dispose()
            End If

            ' The container is disposed last, only after the data control was found and disposed.
            Panel = Dashboard.Controls("tabDashboard").Controls(_gstrTabPage).Controls(_gstrScrollable).Controls("pnl" & strPanelName)
            Panel.Dispose()

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try

    End Sub

#End Region

#Region "Dashboard Clear"

    ''' <summary>
    ''' Empties the current tab page's scrollable area of every grid, pivot grid, chart and panel
    ''' control. It then zeroes all six column tops and heights and the total width, so the next
    ''' load starts from an empty layout.
    ''' </summary>
    Public Sub DashboardClear()

        Dim arrControls As New ArrayList, ctl As Control
        Try

            ' Save the grid layout before closing the dashboard
            SaveGridLayout(_gstrTabPage)

            ' Names are collected first and the controls disposed in a second loop. Disposing
            ' removes a control from the collection, which would break an enumeration still
            ' running over it.
            For Each ctl In Dashboard.Controls("tabDashboard").Controls(_gstrTabPage).Controls(_gstrScrollable).Controls
                If TypeOf ctl Is DevExpress.XtraGrid.GridControl _
                    Or TypeOf ctl Is DevExpress.XtraPivotGrid.PivotGridControl _
                    Or TypeOf ctl Is DevExpress.XtraCharts.ChartControl _
                    Or TypeOf ctl Is DevExpress.XtraEditors.PanelControl Then
                    arrControls.Add(ctl.Name)
                End If
            Next

            ' Each name is looked up again; if two controls share a name, the lookup returns the
            ' first one still present.
            For Each cName In arrControls
                Dashboard.Controls("tabDashboard").Controls(_gstrTabPage).Controls(_gstrScrollable).Controls(cName).Dispose()
            Next

            ' These are the per-column values that DisposeDashboardPanel adjusts; zeroing them
            ' matches the now empty page.
            _gintTop1 = 0
            _gintTop2 = 0
            _gintTop3 = 0
            _gintTop4 = 0
            _gintTop5 = 0
            _gintTop6 = 0
            _gintTotalHeight1 = 0
            _gintTotalHeight2 = 0
            _gintTotalHeight3 = 0
            _gintTotalHeight4 = 0
            _gintTotalHeight5 = 0
            _gintTotalHeight6 = 0
            _gintTotalWidth = 0

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Walks the visible grids on the current tab page and reads each one's data source columns.
    ''' Any exception, including one from a data source with no Columns member, is logged.
    ''' </summary>
    Public Sub GetGridAndColumnNames()

        Dim ctl As Control, grd As DevExpress.XtraGrid.GridControl, strControlName As String, colTemp As DataColumn
        Try
            For Each ctl In Dashboard.Controls("tabDashboard").Controls(_gstrTabPage).Controls(_gstrScrollable).Controls
                If TypeOf ctl Is DevExpress.XtraGrid.GridControl Then
                    grd = ctl
                    If grd.Visible = True Then
                        strControlName = grd.Name
                        ' DataSource is typed Object, so .Columns is resolved at run time; it
                        ' works when the source is a DataTable.
                        For Each colTemp In grd.DataSource.Columns
                            strControlName = colTemp.ColumnName
                        Next
                    End If
                End If
            Next
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Walks the visible PanelControls on the current tab page and goes one level into their child
    ''' controls, with special handling for ComboBoxEdit children. Exceptions are logged.
    ''' </summary>
    Public Sub GetPanelControlNames()

        Dim ctl As Control, ctl1 As Control, strControlName As String
        Try
            For Each ctl In Dashboard.Controls("tabDashboard").Controls(_gstrTabPage).Controls(_gstrScrollable).Controls
                strControlName = ctl.Name
                If ctl.Visible Then
                    If TypeOf ctl Is PanelControl Then
                        strControlName = ctl.Name
                        For Each ctl1 In ctl.Controls
                            strControlName = ctl1.Name
                            If TypeOf ctl1 Is ComboBoxEdit Then
                                strControlName = ctl1.Name
                            End If
                        Next
                    End If
                End If
            Next
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Works on the Dashboard form passed in rather than the shared Dashboard instance. It prints
    ''' the column names of the first grid or pivot grid it finds to the console.
    ''' </summary>
    Public Sub GetPanels(ByVal DashboardForm As Dashboard)
        Dim ctl As Control, colCurrent As DataColumn, objCurrent As Object
        Dim strGuess As String

        For Each ctl In DashboardForm.Controls("tabDashboard").Controls(_gstrTabPage).Controls(_gstrScrollable).Controls
            If TypeOf ctl Is DevExpress.XtraGrid.GridControl Then
                objCurrent = CType(ctl, DevExpress.XtraGrid.GridControl)
                ' The late-bound .Columns needs a data source that exposes it, such as a
                ' DataTable. There is no Try block here, so a failure goes to the caller.
                For Each colCurrent In objCurrent.DataSource.Columns
                    Console.WriteLine(colCurrent.ColumnName)
                    strGuess = colCurrent.ColumnName
                Next
                ' Returns after the first grid, so later grids and pivot grids are never visited.
                Exit Sub
            ElseIf TypeOf ctl Is DevExpress.XtraPivotGrid.PivotGridControl Then
                objCurrent = CType(ctl, DevExpress.XtraPivotGrid.PivotGridControl)
                For Each colCurrent In objCurrent.DataSource.Columns
                    Console.WriteLine(colCurrent.ColumnName)
                    strGuess = colCurrent.ColumnName
                Next
                Exit Sub
            End If
        Next

    End Sub

#End Region

End Module
