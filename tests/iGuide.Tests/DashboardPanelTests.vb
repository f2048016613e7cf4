Imports System.Data.Odbc
Imports System.Reflection
Imports System.Windows.Forms
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPivotGrid

' The dashboard's panels: the sample panels on Home and, on a tab "MariaDB", a grid panel on a MySQL
' connection and a pivot panel on an XDBC connection (DSN iGuideMariaDB, .ci/hosts) to the same tblSales;
' then the rules they rest on: the date conditions per dialect, AddWhereClause, the conditional formats.
Public Class DashboardPanelTests
    Private Const SalesSql As String = "SELECT dtmDate, strRegion, dblAmount FROM tblSales WHERE @DATE@"

    ' The sample database, plus the MariaDB tab with its two panels, written as AccessData writes the samples.
    Private Shared Sub NewDashboardWithMariaDB()
        NewDashboard(True)
        ' These are two connections to the same database. The MySQL one names the host and
        ' database iguide, the XDBC one only the DSN. User and password are encrypted under key
        ' 13231, as ConnectionTests stores them.
        For Each c In {({"MariaDB", "MySQL", "127.0.0.1", "iguide"}), ({"MariaDB ODBC", "XDBC", "iGuideMariaDB", ""})}
            Execute("INSERT INTO tblSMDashboardConnection (strConnectionName, strDataType, intTimeout, strDSN, strAuthentication, strUserID, strPassword, strDatabase, strUserName) VALUES (?, ?, 30, ?, '', ?, ?, ?, 'demo')",
                    c(0), c(1), c(2), Crypto.Encrypt("iguide", 13231), Crypto.Encrypt("iguide", 13231), c(3))
        Next
        ' The tab has two columns, each 450 wide, and sort 2.
        Execute("INSERT INTO tblSMDashboardPanelTab (strTabName, intColumnCount, intColumn1Width, intColumn2Width, intSort, strUserName) VALUES ('MariaDB', 2, 450, 450, 2, 'demo')")
        ' Each entry holds the panel name, its connection, its style and the tab column it goes
        ' in: the grid in column 1, the pivot in column 2.
        For Each p In {({"MySQL Sales", "MariaDB", "Grid", 1}), ({"ODBC Sales", "MariaDB ODBC", "Pivot Grid", 2})}
            ' The panel name doubles as its caption. Each panel reads SalesSql with All Dates,
            ' dtmDate as its date field and no drill-down panel.
            Execute("INSERT INTO tblSMDashboardPanel (strPanelName, strClass, strPanelType, strCaption, strDatasource, strDatasource2, strDateCondition, strDateCondition2, strDateFieldName, strDateVariable, strDateVariable2, strDescription, strConnectionName, strStyle, intRowsReturned, intRowsVisible, strDrillDownPanel, strUserName) " &
                    "VALUES (?, 'Master', 'User', ?, ?, '', 'All Dates', 'None', 'dtmDate', '@DATE@', '@DATE@', '', ?, ?, 0, 10, 'None', 'demo')", p(0), p(0), SalesSql, p(1), p(2))
            ' Both panels get all four column rows: two typed Grid, and two typed Pivot Grid that
            ' put strRegion in the Row area and dblAmount in the Data area.
            For Each col In {({"strRegion", "Grid", ""}), ({"dblAmount", "Grid", ""}), ({"strRegion", "Pivot Grid", "Row"}), ({"dblAmount", "Pivot Grid", "Data"})}
                Execute("INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, strUserName) " &
                        "VALUES (?, ?, ?, 100, 'Left', '', '', '', '', '', True, 1, ?, ?, '', 'demo')", p(0), col(0), col(0), col(1), col(2))
            Next
            ' This row places the panel on demo's MariaDB tab; the Refresh test shows that a panel
            ' without such a row is not shown on the tab.
            Execute("INSERT INTO tblSMDashboardPanelUser (strUserName, strTabName, strPanelName, intColumn, intSort) VALUES ('demo', 'MariaDB', ?, ?, 1)", p(0), p(3))
        Next
    End Sub

    ' The main window as the program starts it (its default instance, which the panels' code fills), for demo.
    Private Shared Function Open() As Dashboard
        ' The user name is a shared field that other tests change, so each opening sets it back to
        ' demo.
        DashboardData._gstrUserName = "demo"
        Misc.SaveUserName()
        DashboardLoad._gblnShowLogin = False
        Dim frm = MainWindow()
        frm.Show()
        Return frm
    End Function

    Private Shared Function Tabs(frm As Dashboard) As DevExpress.XtraTab.XtraTabControl
        Return frm.Controls("tabDashboard")
    End Function

    ' A control of a tab's scrollable area ("grd…", "cht…", "pnl…").
    Private Shared Function Ctl(frm As Dashboard, strTab As String, strName As String) As Control
        ' Controls(name) gives Nothing when no child has the name, so a panel not yet built comes
        ' back as Nothing. A missing tab page instead fails on the next lookup.
        Return Tabs(frm).Controls("tab" & strTab).Controls("scr" & strTab).Controls(strName)
    End Function

    Private Shared Function Rows(grd As GridControl) As List(Of DataRow)
        ' The grid must be bound to a DataTable; any other source fails the cast.
        Return CType(grd.DataSource, DataTable).Rows.Cast(Of DataRow).ToList()
    End Function

    ' The rows of tblSales, read through the DSN.
    Private Shared Function SalesTotal() As Double
        Using conn As New OdbcConnection("DSN=iGuideMariaDB;UID=iguide;PWD=iguide")
            conn.Open()
            ' Only rows dated before CURDATE() are summed, so the grid comparison filters its rows
            ' to dates before Today in the same way.
            Return CDbl(New OdbcCommand("SELECT SUM(dblAmount) FROM tblSales WHERE dtmDate < CURDATE()", conn).ExecuteScalar())
        End Using
    End Function

    Private Shared Function StoredPanel(strPanel As String) As DataRow
        ' Single throws unless exactly one stored panel has the name.
        Return DashboardData.DashboardDatabaseOpen("tblSMDashboardPanel").Tables(0).Select("strPanelName = '" & strPanel & "'").Single()
    End Function

    ' The grid's own mouse input, as a user's move and click on a cell raise it.
    Private Shared Sub ClickCell(grd As GridControl, intRow As Integer, intColumn As Integer, Optional button As MouseButtons = MouseButtons.Left)
        ' Single throws unless the GridControl holds exactly one DataGridView. The events land 5
        ' pixels inside the cell's display rectangle, which is empty for a cell out of view. The
        ' move comes first so the pointer is over the cell when the click arrives.
        Dim dgv = grd.Controls.OfType(Of DataGridView)().Single()
        Dim r = dgv.GetCellDisplayRectangle(intColumn, intRow, False)
        ' GetMethod matches the handler by name and by the exact type of the event arguments, so
        ' each call picks the overload for that type.
        Dim raise = Sub(strMethod As String, e As EventArgs) dgv.GetType().GetMethod(strMethod, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(dgv, {e})
        raise("OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, r.X + 5, r.Y + 5, 0))
        raise("OnCellMouseClick", New DataGridViewCellMouseEventArgs(intColumn, intRow, 5, 5, New MouseEventArgs(button, 1, r.X + 5, r.Y + 5, 0)))
    End Sub

    ' The row menu of a grid panel, as a right-click on its first row builds it; clicks the named item.
    Private Shared Sub RowMenu(grd As GridControl, strItem As String)
        Dim menu As New GridRowContextMenu(CType(grd.MainView, GridView))
        ' Single needs exactly one menu item with the caption, and OnClick runs its action as a
        ' click would.
        menu.Init(CType(grd.MainView, GridView).CalcHitInfo(New Drawing.Point(5, 30)))
        menu.Items.Single(Function(i) i.Caption = strItem).OnClick()
    End Sub

    <Fact>
    Public Sub Dashboard_ShowsTheSamplePanelsAndLoadsTheMariaDBTabOnItsFirstVisitOnly()
        NewDashboardWithMariaDB()
        Dim frm = Open()
        Assert.Equal(6, Rows(Ctl(frm, "Home", "grdSAMPLE Sales Revenue")).Count)
        Dim chart As ChartControl = Ctl(frm, "Home", "chtSAMPLE Revenue Expenses")
        Assert.Equal(3, chart.Series("sr1SAMPLE Revenue Expenses").Points.Count)
        ' The MariaDB tab is not built until it is first selected, so its grid is not there yet.
        Assert.Null(Ctl(frm, "MariaDB", "grdMySQL Sales"))

        Tabs(frm).SelectedTabPage = Tabs(frm).Controls("tabMariaDB")
        Dim grd As GridControl = Ctl(frm, "MariaDB", "grdMySQL Sales")
        ' The third argument of Assert.Equal is a precision, so the sums must agree to 2 decimal
        ' places.
        Assert.Equal(SalesTotal(), Rows(grd).Where(Function(r) CDate(r("dtmDate").ToString) < Today).Sum(Function(r) CDbl(r("dblAmount"))), 2)
        Dim pivot As PivotGridControl = Ctl(frm, "MariaDB", "grdODBC Sales")
        ' The pivot's last row is its Grand Total, and that row's last cell holds the sum of
        ' dblAmount.
        Dim total = pivot.Grid.Rows.Cast(Of DataGridViewRow).Last()
        Assert.Equal("Grand Total", total.Cells(0).Value)
        Assert.Equal(SalesTotal(), CDbl(total.Cells(total.Cells.Count - 1).Value), 2)

        ' Leaving the tab and coming back must not rebuild it: the same grid object is still
        ' there.
        Tabs(frm).SelectedTabPage = Tabs(frm).Controls("tabHome")
        Tabs(frm).SelectedTabPage = Tabs(frm).Controls("tabMariaDB")
        Assert.Same(grd, Ctl(frm, "MariaDB", "grdMySQL Sales"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub Refresh_TheButtonRebuildsTheTabAndTheStoredAutoRefreshStartsTheTimer()
        NewDashboard(True)
        ' Auto refresh every 2 minutes must show as an enabled timer of 120000 ms, that is 2 × 60
        ' × 1000.
        Execute("UPDATE tblSMDashboardSetting SET ysnAutoRefresh = True, intAutoRefreshMinute = 2")
        Dim frm = Open()
        Assert.True(DashboardLoad._timeRefresh.Enabled)
        Assert.Equal(120000, DashboardLoad._timeRefresh.Interval)
        Dim grd = Ctl(frm, "Home", "grdSAMPLE Sales Revenue")
        ' This takes the panel off demo's Home tab behind the open window, so only a refresh can
        ' show the change.
        Execute("DELETE FROM tblSMDashboardPanelUser WHERE strPanelName = 'SAMPLE Top Customers'")
        frm.btnRefresh.PerformClick()
        ' After the refresh the old grid is disposed, the new one holds the 6 rows again, and Top
        ' Customers is gone.
        Assert.True(grd.IsDisposed)
        Assert.Equal(6, Rows(Ctl(frm, "Home", "grdSAMPLE Sales Revenue")).Count)
        Assert.Null(Ctl(frm, "Home", "grdSAMPLE Top Customers"))
        ' The timer is shared, so it is stopped before the next test.
        DashboardLoad._timeRefresh.Stop()
        frm.Close()
    End Sub

    <Fact>
    Public Sub DatePeriod_ANamedPeriodACustomRangeAndCancel_RequeryThePanelAndKeepTheChoice()
        NewDashboard(True)
        Dim frm = Open()
        Dim cbo As ComboBoxEdit = Ctl(frm, "Home", "pnlSAMPLE Sales Revenue").Controls("cboSAMPLE Sales Revenue")
        Dim inMonth = Function(r As DataRow) CDate(r("dtmOrderDate")).Month = Today.Month AndAlso CDate(r("dtmOrderDate")).Year = Today.Year
        ' Rows of the current month are counted under the panel's first condition. After This
        ' Month the grid must hold exactly those rows and no others.
        Dim intInMonth = Rows(Ctl(frm, "Home", "grdSAMPLE Sales Revenue")).Where(inMonth).Count()
        cbo.SelectedItem = "This Month"
        Dim thisMonth = Rows(Ctl(frm, "Home", "grdSAMPLE Sales Revenue"))
        Assert.Equal(intInMonth, thisMonth.Count)
        Assert.All(thisMonth, Sub(r) Assert.True(inMonth(r)))
        Assert.Equal("This Month", StoredPanel("SAMPLE Sales Revenue")("strDateCondition"))

        cbo.SelectedItem = "Custom"
        ' Choosing Custom opens one DateRange dialog; Single fails if none or several are open.
        Dim range = Application.OpenForms.OfType(Of DateRange)().Single()
        ' This is a three-day range around today a year back, in which the sample data has one
        ' order, from Delta Farms.
        range.dtmStartDate.DateTime = Today.AddYears(-1).AddDays(-1)
        range.dtmEndDate.DateTime = Today.AddYears(-1).AddDays(1)
        range.btnOk.PerformClick()
        Dim custom = Rows(Ctl(frm, "Home", "grdSAMPLE Sales Revenue"))
        Assert.Equal("Delta Farms", custom.Single()("strCompanyName"))
        Assert.Equal(cbo.Text, StoredPanel("SAMPLE Sales Revenue")("strDateCondition"))
        ' The combo text becomes the range, starting with the start date as MM-dd-yyyy followed by
        ' " to ". That same text is stored as the date condition.
        Assert.StartsWith(Format(Today.AddYears(-1).AddDays(-1), "MM-dd-yyyy") & " to ", cbo.Text)

        Dim strRange = cbo.Text
        cbo.SelectedItem = "Custom"
        ' Cancel on a second Custom leaves the earlier range both in the combo and in the stored
        ' row.
        Application.OpenForms.OfType(Of DateRange)().Single().btnCancel.PerformClick()
        Assert.Equal(strRange, cbo.Text)
        Assert.Equal(strRange, StoredPanel("SAMPLE Sales Revenue")("strDateCondition"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub StyleCombo_SwitchesAPanelToItsPivotGridAndStoresTheStyle()
        NewDashboard(True)
        Dim frm = Open()
        Dim pic As ComboBoxEdit = Ctl(frm, "Home", "pnlSAMPLE Sales Revenue").Controls("picSAMPLE Sales Revenue")
        ' The items are compared in sorted order, so the order of the combo's list does not
        ' matter.
        Assert.Equal({"Chart", "Grid", "Panel Settings", "Pivot Grid"}, pic.Properties.Items.Cast(Of String)().OrderBy(Function(s) s).ToArray())
        pic.SelectedItem = "Pivot Grid"
        ' The pivot takes the grid's place under the same grd name.
        Dim pivot = Assert.IsType(Of PivotGridControl)(Ctl(frm, "Home", "grdSAMPLE Sales Revenue"))
        Assert.Contains(pivot.Grid.Rows.Cast(Of DataGridViewRow), Function(r) "Acme Supply".Equals(r.Cells(0).Value))
        Assert.Equal("Pivot Grid", StoredPanel("SAMPLE Sales Revenue")("strStyle"))
        frm.Close()
    End Sub

    ' A pivot panel's field headers with compatible text rendering off, as the program's start sets it: each header
    ' box is tall enough to draw its caption.
    <Fact>
    Public Sub PivotPanel_FieldHeadersAreTallEnoughForTheirCaptions()
        NewDashboard(True)
        ' This is set to False for this test only; Finally puts True back so later tests render as
        ' before.
        Application.SetCompatibleTextRenderingDefault(False)
        Try
            Dim frm = Open()
            CType(Ctl(frm, "Home", "pnlSAMPLE Sales Revenue").Controls("picSAMPLE Sales Revenue"), ComboBoxEdit).SelectedItem = "Pivot Grid"
            ' DoEvents lets queued messages, such as pending layout, run before the header sizes
            ' are read.
            Application.DoEvents()
            ' The field headers are taken to be the labels with a FixedSingle border, and the
            ' Amount header must be among them.
            Dim heads = Descendants(Ctl(frm, "Home", "grdSAMPLE Sales Revenue")).OfType(Of Label)().Where(Function(l) l.BorderStyle = BorderStyle.FixedSingle).ToList()
            Assert.Contains(heads, Function(l) l.Text = "Amount")
            Assert.All(heads, Sub(l) Assert.True(l.ClientSize.Height >= TextRenderer.MeasureText(l.Text, l.Font).Height, l.Text))
            frm.Close()
        Finally
            Application.SetCompatibleTextRenderingDefault(True)
        End Try
    End Sub

    <Fact>
    Public Sub DrillDown_ACustomerRowOpensItsInvoicesAndCloseEndsTheWindow()
        NewDashboard(True)
        ' A date condition on the customers panel gives the drill-down its date combo.
        Execute("UPDATE tblSMDashboardPanel SET strDateCondition = 'All Dates' WHERE strPanelName = 'SAMPLE Top Customers'")
        Dim frm = Open()
        Dim grd As GridControl = Ctl(frm, "Home", "grdSAMPLE Top Customers")
        ' The second row's customer is noted before the click, since the drill-down must show only
        ' that customer's invoices.
        Dim strCustomer = Rows(grd)(1)("strCustomerID").ToString
        ' Row 1, column 1 is the same row whose customer was noted.
        ClickCell(grd, 1, 1)
        Dim drill = Application.OpenForms.OfType(Of DashboardDrillDown)().Single()
        Dim invoices As GridControl = drill.scrDrillDownScrollable.Controls("grdSAMPLE Top Invoices")
        Assert.NotEmpty(Rows(invoices))
        Assert.All(Rows(invoices), Sub(r) Assert.Equal(strCustomer, r("strCustomerID")))
        ' Custom, then Cancel, puts the drill-down's combo back and closes the range dialog.
        Dim cbo As ComboBoxEdit = drill.scrDrillDownScrollable.Controls("pnlSAMPLE Top Invoices").Controls("cboSAMPLE Top Invoices")
        cbo.SelectedItem = "Custom"
        Dim range = Application.OpenForms.OfType(Of DateRange)().Single()
        ' Cancel disposes the range dialog, and the combo goes back to All Dates, the condition
        ' set on the panel before the window opened.
        range.btnCancel.PerformClick()
        Assert.True(range.IsDisposed)
        Assert.Equal("All Dates", cbo.Text)
        drill.btnClose.PerformClick()
        Assert.True(drill.IsDisposed)
        frm.Close()
    End Sub

    <Fact>
    Public Sub RowMenu_RefreshPanelRereadsTheStoredPanel()
        NewDashboard(True)
        Dim frm = Open()
        ' The stored condition changes behind the open panel. Refresh Panel reads it again, and
        ' Today leaves a single Acme Supply row.
        Execute("UPDATE tblSMDashboardPanel SET strDateCondition = 'Today' WHERE strPanelName = 'SAMPLE Sales Revenue'")
        RowMenu(Ctl(frm, "Home", "grdSAMPLE Sales Revenue"), "Refresh Panel")
        Assert.Equal("Acme Supply", Rows(Ctl(frm, "Home", "grdSAMPLE Sales Revenue")).Single()("strCompanyName"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub RowMenu_ExportPanelWritesThePanelItsColumnsAndFormatsToADbpFile()
        NewDashboard(True)
        Dim frm = Open()
        Dim strFile = strDir & "/SAMPLE Sales Revenue.dbp"
        ' The file is removed first so that ReadXml can only read what this export writes.
        File.Delete(strFile)
        ' The file dialog is answered with its Save button, the message with OK.
        Dim captions = Answering(Sub(f)
                                     Dim save = Descendants(f).OfType(Of Button).FirstOrDefault(Function(b) b.Text = "Save")
                                     If save IsNot Nothing Then save.PerformClick() Else f.DialogResult = DialogResult.OK
                                 End Sub, Sub() RowMenu(Ctl(frm, "Home", "grdSAMPLE Sales Revenue"), "Export Panel"))
        Assert.Equal({"Export Dashboard Panel", "Export Successful"}, captions)
        Dim ds As New DataSet
        ds.ReadXml(strFile)
        Assert.Equal("SAMPLE Sales Revenue", ds.Tables("tblSMDashboardPanel").Rows.Cast(Of DataRow).Single()("strPanelName"))
        ' These two formats are the sample panel's own, the same two rules that appear in the row
        ' menu.
        Assert.Equal(2, ds.Tables("tblSMDashboardPanelFormat").Rows.Count)
        Assert.All(ds.Tables("tblSMDashboardPanelColumn").Rows.Cast(Of DataRow), Sub(r) Assert.Equal("SAMPLE Sales Revenue", r("strPanelName")))
        File.Delete(strFile)
        frm.Close()
    End Sub

    <Fact>
    Public Sub RowMenu_AFormatRuleFiltersTheGridAndShowAllBringsBackEveryRow()
        NewDashboard(True)
        Dim frm = Open()
        ' The menu item captions are the format rules themselves. Clicking one keeps only the rows
        ' it matches, here the 2 under 1000.
        RowMenu(Ctl(frm, "Home", "grdSAMPLE Sales Revenue"), "dblOrderAmount < 1000")
        Dim filtered = Rows(Ctl(frm, "Home", "grdSAMPLE Sales Revenue"))
        Assert.Equal(2, filtered.Count)
        Assert.All(filtered, Sub(r) Assert.True(CDbl(r("dblOrderAmount")) < 1000))
        RowMenu(Ctl(frm, "Home", "grdSAMPLE Sales Revenue"), "Show All")
        Assert.Equal(6, Rows(Ctl(frm, "Home", "grdSAMPLE Sales Revenue")).Count)
        frm.Close()
    End Sub

    <Fact>
    Public Sub ColumnMenu_ClearGroupByUngroupsTheGrid()
        NewDashboard(True)
        Dim frm = Open()
        Dim view = CType(CType(Ctl(frm, "Home", "grdSAMPLE Sales Revenue"), GridControl).MainView, GridView)
        ' The grid is grouped by company first, so there is a group to clear.
        view.Columns("strCompanyName").GroupIndex = 0
        Dim menu As DevExpress.Utils.Menu.DXPopupMenu = Nothing
        ' The menu is caught as the view raises PopupMenuShowing, before any item is clicked.
        AddHandler view.PopupMenuShowing, Sub(s, e) menu = e.Menu
        Dim dgv = view.GridControl.Controls.OfType(Of DataGridView)().Single()
        ' Row -1 is the header row, so this is the header cell of column 1, and a right mouse-up
        ' there opens the column menu.
        Dim r = dgv.GetCellDisplayRectangle(1, -1, False)
        dgv.GetType().GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dgv, {New MouseEventArgs(MouseButtons.Right, 1, r.X + 5, r.Y + 5, 0)})
        menu.Items.Single(Function(i) i.Caption = "Clear Group By").OnClick()
        Assert.Equal(0, view.GroupedColumns.Count)
        frm.Close()
    End Sub

    <Fact>
    Public Sub Layouts_AreSavedOnCloseAndRestoredOnTheNextStart()
        NewDashboard(True)
        Dim frm = Open()
        Dim view = CType(CType(Ctl(frm, "Home", "grdSAMPLE Sales Revenue"), GridControl).MainView, GridView)
        ' Both a grouping and a width change are made, so the saved layout has to carry each one.
        view.Columns("strCompanyName").GroupIndex = 0
        view.Columns("dblOrderAmount").Width = 160
        frm.btnClose.PerformClick()
        ' The layout is stored as bytes in imgLayoutGrid; read as UTF-8, it must contain the group
        ' index.
        Assert.Contains("<GroupIndex>0", Text.Encoding.UTF8.GetString(StoredPanel("SAMPLE Sales Revenue")("imgLayoutGrid")))

        ' A second start must read the layout back, with the same grouping and the 160 width.
        frm = Open()
        view = CType(CType(Ctl(frm, "Home", "grdSAMPLE Sales Revenue"), GridControl).MainView, GridView)
        Assert.Equal("strCompanyName", view.GroupedColumns.Single().FieldName)
        Assert.Equal(160, view.Columns("dblOrderAmount").Width)
        frm.Close()
    End Sub

    <Fact>
    Public Sub DateConditions_EachDialectWritesItsOwnDateLiterals()
        ' The fiscal year starts July 1, and fy is the calendar year in which the current fiscal
        ' year began. For a today in March, month 3 is before 7, so fy is last year and This Year
        ' starts on the previous 1 July.
        Configuration.FiscalYearMonth = 7
        Configuration.FiscalYearDay = 1
        Dim t = Today
        Dim fy = If(t.Month < 7, t.Year - 1, t.Year)
        Dim monthEnd = New Date(t.Year, t.Month, Date.DaysInMonth(t.Year, t.Month))
        ' MySQL quotes yyyy-MM-dd and SQL Server quotes MM-dd-yyyy. Both run This Month from the
        ' 1st to the month's last day. The 01 in the format is literal text, so the 10th of a
        ' month still gives day 01.
        Assert.Equal("d>='" & Format(t, "yyyy-MM-01") & "' AND d<='" & Format(monthEnd, "yyyy-MM-dd") & "'", DashboardLoad.GetDateConditionSQL("This Month", "d", "MySQL"))
        Assert.Equal("d>='" & Format(t, "MM-01-yyyy") & "' AND d<='" & Format(monthEnd, "MM-dd-yyyy") & "'", DashboardLoad.GetDateConditionSQL("This Month", "d", "SQL Server"))
        Assert.Contains("d>='" & Format(New Date(fy, 7, 1), "dd-MMM-yyyy") & "'", DashboardLoad.GetDateConditionSQL("This Year", "d", "Oracle"))
        ' A custom range keeps its two dates as given, each one quoted.
        Assert.Equal("d>='2026-12-01' AND d<='2026-12-13'", DashboardLoad.GetDateConditionSQL("2026-12-01 to 2026-12-13", "d", "DB2"))
        ' Access and the sample database use #MM-dd-yyyy# literals.
        Assert.Equal("d>=#" & Format(t, "MM-01-yyyy") & "# AND d<=#" & Format(monthEnd, "MM-dd-yyyy") & "#", DashboardLoad.GetDateConditionAccess("This Month", "d", "Sample"))
        Assert.Equal("d>=#12-01-2026# AND d<=#12-13-2026#", DashboardLoad.GetDateConditionAccess("12-01-2026 to 12-13-2026", "d", "MS Access"))
        ' XDBC compares unquoted yyyyMMdd numbers, and its This Month ends today rather than on
        ' the month's last day. Custom with no range gives today alone.
        Assert.Equal("d>=" & Format(t, "yyyyMM01") & " AND d<=" & Format(t, "yyyyMMdd"), DashboardLoad.GetDateConditionXDBC("This Month", "d"))
        Assert.Equal("d=" & Format(t, "yyyyMMdd"), DashboardLoad.GetDateConditionXDBC("Custom", "d"))
        Assert.Equal("d>=20261201 AND d<=20261213", DashboardLoad.GetDateConditionXDBC("20261201 to 20261213", "d"))
        Assert.Contains(Format(t, "yyyy-MM-dd"), DashboardLoad.BuildDateCondition("Today", "d", "MySQL"))
        Assert.Contains(Format(t, "MM-dd-yyyy"), DashboardLoad.BuildDateCondition("Today", "d", "SQL Server"))
        ' Yesterday and 2 Days Ago are single days.
        Assert.Equal("d=#" & Format(t.AddDays(-1), "MM-dd-yyyy") & "#", DashboardLoad.BuildDateCondition("Yesterday", "d", "Sample"))
        Assert.Equal("d='" & Format(t.AddDays(-2), "MM-dd-yyyy") & "'", DashboardLoad.BuildDateCondition("2 Days Ago", "d", "SQL Server"))
        Assert.Equal("d=" & Format(t.AddDays(-2), "yyyyMMdd"), DashboardLoad.GetDateConditionXDBC("2 Days Ago", "d"))
    End Sub

    <Fact>
    Public Sub DateConditions_AFiscalYearStartingLaterThisMonth_BeganLastYear()
        Dim t = Today
        ' The fiscal start is tomorrow's day of this month, which does not exist on a month's last
        ' day, so the test returns then.
        If t.Day = Date.DaysInMonth(t.Year, t.Month) Then Return
        Configuration.FiscalYearMonth = t.Month
        ' The fiscal year then starts one day after today, a date this year has not reached, so
        ' the current fiscal year began on that day a year ago. If today is the 10th, it began on
        ' the 11th of this month last year.
        Configuration.FiscalYearDay = t.Day + 1
        Try
            Dim start = New Date(t.Year - 1, t.Month, t.Day + 1)
            Assert.StartsWith("d>=#" & Format(start, "MM-dd-yyyy") & "#", DashboardLoad.BuildDateCondition("This Year", "d", "Sample"))
            Assert.StartsWith("d>='" & Format(start, "yyyy-MM-dd") & "'", DashboardLoad.GetDateConditionSQL("This Year", "d", "MySQL"))
            Assert.StartsWith("d>=#" & Format(start, "MM-dd-yyyy") & "#", DashboardLoad.GetDateConditionAccess("This Year to Date", "d", "MS Access"))
            Assert.StartsWith("d>=" & Format(start, "yyyyMMdd"), DashboardLoad.GetDateConditionXDBC("This Year", "d"))
            ' Last Year is the fiscal year before that one, and Last Year to Date starts with it too.
            Dim before = "d>='" & Format(start.AddYears(-1), "MM-dd-yyyy") & "' AND d<='" & Format(start.AddDays(-1), "MM-dd-yyyy") & "'"
            ' Last Year runs from that start a year earlier to the day before that start, both
            ' quoted MM-dd-yyyy for SQL Server.
            Assert.Equal(before, DashboardLoad.BuildDateCondition("Last Year", "d", "SQL Server"))
            Assert.Equal(before, DashboardLoad.GetDateConditionSQL("Last Year", "d", "SQL Server"))
            Assert.StartsWith("d>='" & Format(start.AddYears(-1), "MM-dd-yyyy") & "'", DashboardLoad.BuildDateCondition("Last Year to Date", "d", "SQL Server"))
        Finally
            ' The fiscal year is put back to a calendar year so later tests do not see this
            ' month's start.
            Configuration.FiscalYearMonth = 1
            Configuration.FiscalYearDay = 1
        End Try
    End Sub

    <Fact>
    Public Sub AddWhereClause_JoinsAnExistingWhereOrGoesBeforeGroupAndOrderBy()
        ' The new condition goes first. An existing WHERE gets it joined with AND. Without one, it
        ' is placed before GROUP BY or ORDER BY, or at the end.
        Assert.Equal("SELECT a FROM t WHERE b=1 AND c=2", DashboardLoad.AddWhereClause("SELECT a FROM t WHERE c=2", "b=1"))
        Assert.Equal("SELECT a FROM t WHERE b=1 GROUP BY a ORDER BY a", DashboardLoad.AddWhereClause("SELECT a FROM t GROUP BY a ORDER BY a", "b=1"))
        Assert.Equal("SELECT a FROM t WHERE b=1 ORDER BY a", DashboardLoad.AddWhereClause("SELECT a FROM t ORDER BY a", "b=1"))
        Assert.Equal("SELECT a FROM t WHERE b=1", DashboardLoad.AddWhereClause("SELECT a FROM t", "b=1"))
        ' Conditions joined by OR are kept together, so the added one applies to each of them.
        Assert.Equal("SELECT a FROM t WHERE b=1 AND (c=2 OR c=3) ORDER BY a", DashboardLoad.AddWhereClause("SELECT a FROM t WHERE c=2 OR c=3 ORDER BY a", "b=1"))
    End Sub

    <Fact>
    Public Sub ConditionalFormats_BecomeGridConditionsTheRowMenuAndTheCellColours()
        NewDashboard(True)
        ' This adds a third, row-level rule: order dates between two dates in 2020 get a back
        ' colour, an italic font and a font colour, given as ARGB integers.
        Execute("INSERT INTO tblSMDashboardPanelFormat (strPanelName, strColumn, strCondition, strValue1, strValue2, intBackColor, strFontStyle, intFontColor, strApplyTo, ysnVisible, intSort, strType, strUserName) " &
                "VALUES ('SAMPLE Sales Revenue', 'dtmOrderDate', 'Between', ?, ?, -256, 'Italic', -16777216, 'Row', True, 3, 'Grid', 'demo')", "01/01/2020", "12/31/2020")
        Dim frm = Open()
        Dim grd As GridControl = Ctl(frm, "Home", "grdSAMPLE Sales Revenue")
        Dim view = CType(grd.MainView, GridView)
        ' The count is the sample panel's two formats plus this one.
        Assert.Equal(3, DashboardData.DashboardDatabaseOpen("tblSMDashboardPanelFormat").Tables(0).Rows.Count)
        Dim conds = view.FormatConditions.Cast(Of StyleFormatCondition).ToList()
        ' The three rules become grid conditions in this order, and only the new one, stored with
        ' Row as its Apply To, applies to the whole row.
        Assert.Equal({FormatConditionEnum.Equal, FormatConditionEnum.Less, FormatConditionEnum.Between}, conds.Select(Function(c) c.Condition).ToArray())
        Assert.Equal({False, False, True}, conds.Select(Function(c) c.ApplyToRow).ToArray())
        Assert.Equal("1000", conds(1).Value1)

        Dim menu As New GridRowContextMenu(view)
        menu.Init(view.CalcHitInfo(New Drawing.Point(5, 30)))
        ' The row menu shows the rules as items 6 to 8, after the first five. The date values get
        ' #…# around them in the caption.
        Assert.Equal({"ysnIsPaid = False", "dblOrderAmount < 1000", "dtmOrderDate Between #01/01/2020# and #12/31/2020#"}, menu.Items.Skip(5).Take(3).Select(Function(i) i.Caption).ToArray())

        Dim dgv = grd.Controls.OfType(Of DataGridView)().Single()
        Dim amount = dgv.Columns.Cast(Of DataGridViewColumn).Single(Function(c) c.HeaderText = "Order Amount").Index
        ' Each row's amount cell is formatted by calling the protected OnCellFormatting. Its back
        ' colour must equal the rule's colour exactly when the amount is under 1000.
        For i = 0 To dgv.Rows.Count - 1
            Dim e As New DataGridViewCellFormattingEventArgs(amount, i, dgv.Rows(i).Cells(amount).Value, GetType(String), New DataGridViewCellStyle)
            dgv.GetType().GetMethod("OnCellFormatting", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dgv, {e})
            Assert.Equal(CDbl(view.GetRowCellValue(i, "dblOrderAmount")) < 1000, e.CellStyle.BackColor = Drawing.Color.FromArgb(-16192))
        Next
        frm.Close()
    End Sub
End Class
