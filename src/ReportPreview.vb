' Shows a bound XtraReport in a print preview and lets the user narrow it by a date period and by
' saved filter rows. RefreshReport is the hub: it loads or receives the filter rows and turns the
' first Date row into the date combo and From/To editors. It then builds a WHERE clause from every
' row for the report, runs pstrDataSource with it and rebinds prpt. The combo handler turns a
' named period such as "This Quarter" or "Last Year" into From/To dates, using the configured
' fiscal start for the year cases, and calls RefreshReport back once pblnDateConditionSet is True.
' The date editors, the filter button and Resize read pstrDateColumn and dtSave, which
' RefreshReport fills.
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraEditors

Partial Public Class ReportPreview
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Filter rows for all reports, with columns strReportName, intSort, strDataType, strColumn,
    ''' strCondition, strCriteria, strCriteria2 and strJoin; only rows whose strReportName matches
    ''' pstrReportName are read, in intSort order.
    ''' </summary>
    Dim dtSave As DataTable
    Public pstrReportName As String
    ''' <summary>
    ''' Column of the first Date-typed filter row for this report, reset to "" at each refresh; when
    ''' empty, Resize hides the date panel and lets the preview fill the form.
    ''' </summary>
    Public pstrDateColumn As String
    ''' <summary>
    ''' The "Custom" range is parsed from strCriteria/strCriteria2 when a saved row is shown and
    ''' read back from the editors when the user refreshes. On the first load it defaults to today
    ''' if still Date.MinValue.
    ''' </summary>
    Public pdtmDateFrom As Date
    Public pdtmDateTo As Date
    ''' <summary>
    ''' False while RefreshReport sets the combo itself, so the combo handler fills the dates
    ''' without starting another refresh mid-loop; the Finally block sets it True, after which combo
    ''' changes refresh the report.
    ''' </summary>
    Dim pblnDateConditionSet As Boolean
    ''' <summary>
    ''' The combo handler does its work only while this is False.
    ''' </summary>
    Dim blnFilterFirstDate As Boolean

    ''' <summary>
    ''' The connection name is passed to GetDashboardData. The type chooses the date text format for
    ''' Custom criteria and goes to BuildWhereClause. The data source is the base SQL that the WHERE
    ''' clause is added to.
    ''' </summary>
    Public pstrConnectionName As String
    Public pstrConnectionType As String
    Public pstrDataSource As String
    Public prptByteArr As Byte()
    ''' <summary>
    ''' Its DataSource is replaced and its document rebuilt on each refresh.
    ''' </summary>
    Public prpt As XtraReport

    Friend WithEvents PrintControl1 As DevExpress.XtraPrinting.Control.PrintControl
    Friend WithEvents txtDateTo As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtDateFrom As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cboDateCondition As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents pnlFilter As DevExpress.XtraEditors.PanelControl

    ''' <summary>
    ''' Converts the combo's named period into From/To dates in the editors, enabling the editors
    ''' only for "Custom", then refreshes the report unless RefreshReport itself is driving the
    ''' change.
    ''' </summary>
    Public Sub cboDateCondition_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDateCondition.SelectedIndexChanged
        Try
            Dim dtmFromDate As Date
            Dim dtmToDate As Date
            Dim strFromDate As String
            Dim strToDate As String

            Dim intFiscalYearMonth As Integer
            Dim intFiscalYearDay As Integer
            Dim intFiscalYearYear As Integer
            Dim strDateFormat As String

            If blnFilterFirstDate = False Then

                Dim strDateFrom As String = ""
                Dim strDateTo As String

                strDateFormat = "MM-dd-yyyy"
                ' Fiscal start month and day; intFiscalYearYear starts as the calendar year and is
                ' moved back below when today falls before the fiscal start.
                intFiscalYearMonth = Configuration.FiscalYearMonth
                intFiscalYearDay = Configuration.FiscalYearDay
                intFiscalYearYear = Today.Year
                strDateFormat = "MM-dd-yyyy"
                strToDate = Format(Date.Today, strDateFormat)

                ' Before the fiscal start month and day, the current fiscal year began last
                ' calendar year. Example: fiscal month 7, day 1, today in March of year Y gives
                ' 07-01-(Y-1) to 06-30-Y.
                If Today.Month < intFiscalYearMonth OrElse (Today.Month = intFiscalYearMonth AndAlso Today.Day < intFiscalYearDay) Then
                    intFiscalYearYear = Today.Year - 1
                End If

                ' "All Dates" spans 01-01-1900 to 01-01-2100, assigned as MM-dd-yyyy text.
                dtmToDate = CDate("01-01-1900")
                strFromDate = Format(dtmToDate, strDateFormat)

                dtmToDate = CDate("01-01-2100")
                strDateTo = Format(dtmToDate, strDateFormat)

                Dim dtmStartOfWeek As Date
                Dim dtmEndOfWeek As Date
                Dim intMonth As Integer
                Dim dtmStartOfMonth As Date
                Dim dtmEndOfMonth As Date
                Dim dtmStartOfQuarter As Date
                Dim dtmEndOfQuarter As Date

                ' Both editors are locked for every named period; only "Custom" re-enables them,
                ' and combo text matching no case leaves them locked with their values unchanged.
                txtDateFrom.Enabled = False
                txtDateTo.Enabled = False

                Select Case cboDateCondition.Text
                    Case "All Dates"
                        txtDateFrom.EditValue = strFromDate
                        txtDateTo.EditValue = strDateTo
                    Case "Custom"
                        txtDateFrom.Enabled = True
                        txtDateTo.Enabled = True
                        ' Shows the stored range, which RefreshReport parses from the row before
                        ' it sets the combo, so that order matters.
                        txtDateFrom.EditValue = pdtmDateFrom
                        txtDateTo.EditValue = pdtmDateTo
                    Case "Today"
                        txtDateFrom.EditValue = strToDate
                        txtDateTo.EditValue = strToDate
                    Case "Yesterday"
                        txtDateFrom.EditValue = Format(Date.Today.AddDays(-1), strDateFormat)
                        txtDateTo.EditValue = Format(Date.Today.AddDays(-1), strDateFormat)
                    Case "2 Days Ago"
                        txtDateFrom.EditValue = Format(Date.Today.AddDays(-2), strDateFormat)
                        txtDateTo.EditValue = Format(Date.Today.AddDays(-2), strDateFormat)
                    Case "This Week"
                        ' DayOfWeek counts Sunday as 0, so weeks run Sunday to Saturday. Example:
                        ' on a Wednesday (3) the range is today-3 to today+3.
                        dtmStartOfWeek = DateAdd("d", 0 - Date.Today.DayOfWeek, Date.Today)
                        dtmEndOfWeek = DateAdd("d", 6 - Date.Today.DayOfWeek, Date.Today)
                        txtDateFrom.EditValue = Format(dtmStartOfWeek, strDateFormat)
                        txtDateTo.EditValue = Format(dtmEndOfWeek, strDateFormat)
                    Case "This Month"
                        dtmStartOfMonth = New Date(Date.Today.Year, Date.Today.Month, 1)
                        dtmEndOfMonth = New Date(Date.Today.Year, Date.Today.Month, Date.DaysInMonth(Date.Today.Year, Date.Today.Month))
                        txtDateFrom.EditValue = Format(dtmStartOfMonth, strDateFormat)
                        txtDateTo.EditValue = Format(dtmEndOfMonth, strDateFormat)
                    Case "This Quarter"
                        ' Quarter Q (1–4) maps to its first month as 3Q-2, e.g. Q3 gives July. The
                        ' end is the first of the quarter's last month plus one month less one
                        ' day, so Q3 ends 09-30 and Q4 ends 12-31.
                        intMonth = DatePart(DateInterval.Quarter, Date.Now)
                        dtmStartOfQuarter = New Date(Date.Today.Year, ((intMonth * 3) - 2), 1)
                        dtmEndOfQuarter = New Date(dtmStartOfQuarter.Year, dtmStartOfQuarter.Month + 2, 1).AddMonths(1).AddDays(-1)

                        txtDateFrom.EditValue = Format(dtmStartOfQuarter, strDateFormat)
                        txtDateTo.EditValue = Format(dtmEndOfQuarter, strDateFormat)
                    Case "This Year"
                        Dim dtmStartOfYear As Date
                        Dim dtmEndOfYear As Date

                        ' Runs from the fiscal start in intFiscalYearYear to the day before the
                        ' same month and day one year later.
                        dtmStartOfYear = New Date(intFiscalYearYear, intFiscalYearMonth, intFiscalYearDay)
                        dtmEndOfYear = New Date(intFiscalYearYear + 1, intFiscalYearMonth, intFiscalYearDay).AddDays(-1)

                        txtDateFrom.EditValue = Format(dtmStartOfYear, strDateFormat)
                        txtDateTo.EditValue = Format(dtmEndOfYear, strDateFormat)
                    Case "Last Week"
                        Dim dtmStartOfLastWeek As Date
                        Dim dtmEndOfLastWeek As Date

                        dtmStartOfWeek = DateAdd("d", 0 - Date.Today.DayOfWeek, Date.Today)
                        dtmEndOfWeek = DateAdd("d", 6 - Date.Today.DayOfWeek, Date.Today)
                        dtmStartOfLastWeek = dtmStartOfWeek.AddDays(-7)
                        dtmEndOfLastWeek = dtmEndOfWeek.AddDays(-7)

                        txtDateFrom.EditValue = Format(dtmStartOfLastWeek, strDateFormat)
                        txtDateTo.EditValue = Format(dtmEndOfLastWeek, strDateFormat)

                    Case "Last Week Sat to Fri"
                        Dim dtmStartOfLastWeek As Date
                        Dim dtmEndOfLastWeek As Date

                        dtmStartOfWeek = DateAdd("d", 0 - Date.Today.DayOfWeek, Date.Today)
                        dtmEndOfWeek = DateAdd("d", 6 - Date.Today.DayOfWeek, Date.Today)
                        ' Shifting this Sunday-to-Saturday week back 8 days gives Saturday to
                        ' Friday. Example: if this week is Sunday the 14th to Saturday the 20th,
                        ' the range is Saturday the 6th to Friday the 12th.
                        dtmStartOfLastWeek = dtmStartOfWeek.AddDays(-8)
                        dtmEndOfLastWeek = dtmEndOfWeek.AddDays(-8)

                        txtDateFrom.EditValue = Format(dtmStartOfLastWeek, strDateFormat)
                        txtDateTo.EditValue = Format(dtmEndOfLastWeek, strDateFormat)

                    Case "Last 7 Days"
                        ' Today minus 6 days through today is 7 days inclusive; "Last 7 to Next 7
                        ' Days" below spans 13 days.
                        dtmFromDate = DateAdd("d", -6, System.DateTime.Today)
                        txtDateFrom.EditValue = Format(dtmFromDate, strDateFormat)
                        txtDateTo.EditValue = strToDate
                    Case "Last 7 to Next 7 Days"
                        dtmFromDate = DateAdd("d", -6, System.DateTime.Today)
                        dtmToDate = DateAdd("d", 6, System.DateTime.Today)
                        txtDateFrom.EditValue = Format(dtmFromDate, strDateFormat)
                        txtDateTo.EditValue = Format(dtmToDate, strDateFormat)
                    Case "Last Week to Date"
                        Dim dtmStartOfLastWeek As Date
                        Dim dtmEndOfLastWeek As Date

                        ' From the Sunday that starts last week up to today.
                        dtmStartOfWeek = DateAdd("d", 0 - Date.Today.DayOfWeek, Date.Today)
                        dtmStartOfLastWeek = dtmStartOfWeek.AddDays(-7)
                        txtDateFrom.EditValue = Format(dtmStartOfLastWeek, strDateFormat)
                        txtDateTo.EditValue = strToDate
                    Case "Last Month"
                        Dim dtmStartOfLastMonth As Date
                        Dim dtmEndOfLastMonth As Date

                        ' First of the previous month to the day before this month's first.
                        ' Example: in March, 02-01 to 02-28 (or 02-29).
                        dtmStartOfLastMonth = New Date(Today.Year(), Today.Month(), 1).AddMonths(-1)
                        dtmEndOfLastMonth = New Date(Today.Year(), Today.Month(), 1).AddDays(-1)
                        txtDateFrom.EditValue = Format(dtmStartOfLastMonth, strDateFormat)
                        txtDateTo.EditValue = Format(dtmEndOfLastMonth, strDateFormat)
                    Case "Last 30 Days"
                        ' Thirty days before today through today, 31 days inclusive; the "Next 30"
                        ' case mirrors it forward.
                        dtmFromDate = DateAdd("D", -30, System.DateTime.Today)
                        txtDateFrom.EditValue = Format(dtmFromDate, strDateFormat)
                        txtDateTo.EditValue = strToDate
                    Case "Last 30 to Next 30 Days"
                        dtmFromDate = DateAdd("D", -30, System.DateTime.Today)
                        dtmToDate = DateAdd("D", 30, System.DateTime.Today)
                        txtDateFrom.EditValue = Format(dtmFromDate, strDateFormat)
                        txtDateTo.EditValue = Format(dtmToDate, strDateFormat)
                    Case "Last Month to Date"
                        Dim dtmStartOfLastMonth As Date
                        Dim dtmEndOfLastMonth As Date

                        dtmStartOfLastMonth = New Date(Today.Year(), Today.Month(), 1).AddMonths(-1)
                        txtDateFrom.EditValue = Format(dtmStartOfLastMonth, strDateFormat)
                        txtDateTo.EditValue = strToDate
                    Case "Last Quarter"
                        Dim intLastMonth As Integer
                        Dim dtmStartOfLastQuarter As Date
                        Dim dtmEndOfLastQuarter As Date

                        intLastMonth = DatePart(DateInterval.Quarter, Date.Now)
                        ' Last quarter is this quarter's start less three months, so in Q1 it
                        ' moves into the prior year: Jan 1 becomes Oct 1 of last year, ending Dec
                        ' 31.
                        dtmStartOfQuarter = New Date(Date.Today.Year, ((intLastMonth * 3) - 2), 1)
                        dtmStartOfLastQuarter = dtmStartOfQuarter.AddMonths(-3)
                        dtmEndOfLastQuarter = New Date(dtmStartOfLastQuarter.Year, dtmStartOfLastQuarter.Month + 2, 1).AddMonths(1).AddDays(-1)

                        txtDateFrom.EditValue = Format(dtmStartOfLastQuarter, strDateFormat)
                        txtDateTo.EditValue = Format(dtmEndOfLastQuarter, strDateFormat)
                    Case "Last Quarter to Date"
                        Dim intLastMonth As Integer
                        Dim dtmStartOfLastQuarter As Date

                        intLastMonth = DatePart(DateInterval.Quarter, Date.Now)
                        dtmStartOfQuarter = New Date(Date.Today.Year, ((intLastMonth * 3) - 2), 1)
                        dtmStartOfLastQuarter = dtmStartOfQuarter.AddMonths(-3)

                        txtDateFrom.EditValue = Format(dtmStartOfLastQuarter, strDateFormat)
                        txtDateTo.EditValue = strToDate

                    Case "Last Year"
                        Dim dtmStartOfLastYear As Date
                        Dim dtmEndOfLastYear As Date

                        ' The fiscal year before the current one. The end is the day before the
                        ' start's next anniversary, so a 366-day year is covered.
                        dtmStartOfLastYear = New Date(intFiscalYearYear - 1, intFiscalYearMonth, intFiscalYearDay)
                        dtmEndOfLastYear = dtmStartOfLastYear.AddYears(1).AddDays(-1)

                        txtDateFrom.EditValue = Format(dtmStartOfLastYear, strDateFormat)
                        txtDateTo.EditValue = Format(dtmEndOfLastYear, strDateFormat)
                    Case "Last Year to Date"
                        Dim dtmStartOfLastYear As Date
                        Dim strStartOfLastYear As String

                        ' The start is the fiscal year before the current one, as in
                        ' "Last Year".
                        dtmStartOfLastYear = New Date(intFiscalYearYear - 1, intFiscalYearMonth, intFiscalYearDay)
                        strStartOfLastYear = Format(dtmStartOfLastYear, strDateFormat)

                        txtDateFrom.EditValue = strStartOfLastYear
                        txtDateTo.EditValue = strToDate
                End Select

                ' Only user-driven changes refresh here, because RefreshReport clears this flag
                ' before it sets the combo.
                If pblnDateConditionSet = True Then
                    Me.RefreshReport(True, Nothing)
                End If

            End If

        Catch ex As Exception
            ' Errors are logged and swallowed, leaving the form open.
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes only when the picked value differs from the previous one, then moves focus to the
    ''' To date so the range can be finished.
    ''' </summary>
    Private Sub txtDateFrom_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateFrom.Closed
        Try
            If txtDateFrom.OldEditValue <> txtDateFrom.EditValue Then
                Me.RefreshReport(True, Nothing)
                Me.txtDateTo.Focus()
            End If
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Same as the From editor, but focus returns to the combo after the refresh.
    ''' </summary>
    Private Sub txtDateTo_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateTo.Closed
        Try
            If txtDateTo.OldEditValue <> txtDateTo.EditValue Then
                Me.RefreshReport(True, Nothing)
                Me.cboDateCondition.Focus()
            End If
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub


    ''' <summary>
    ''' Opens ReportFilter without waiting. It first writes the combo's current text into the first
    ''' Date row of dtSave so the dialog starts from what the preview shows. The dialog receives
    ''' this form in frmPreview.
    ''' </summary>
    Private Sub btnFilter_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFilter.ItemClick
        Try
            Dim frmfilter As New ReportFilter
            frmfilter.Show()

            If Not dtSave Is Nothing Then
                Dim drRow As DataRow
                ' Single quotes in the report name are doubled for the Select filter expression,
                ' e.g. Sales 'East' becomes Sales ''East''.
                For Each drRow In dtSave.Select("strReportName = '" & Replace(pstrReportName, "'", "''") & "'", "intSort")
                    If drRow("strDataType") = "Date" Then
                        drRow("strCondition") = cboDateCondition.Text
                        Exit For
                    End If
                Next
                frmfilter.dtFilter = dtSave
            End If

            frmfilter.pstrReportName = pstrReportName
            frmfilter.pstrCondition = cboDateCondition.Text
            frmfilter.GetReportFilterData()

            frmfilter.frmPreview = Me
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub btnFilterReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilterReport.Click
        ' Reuses the ribbon item's handler, which ignores its arguments.
        btnFilter_ItemClick(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' With a date column, the preview is undocked, sized 17 pixels narrower and 200 pixels shorter
    ''' than the form, and placed below the filter panel. Skin offsets move both up, e.g. "Office
    ''' Silver" maximized puts the panel at 149 and the preview at 164.
    ''' </summary>
    Public Sub ReportPreview_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            Dim intOffset As Integer = 0
            If pstrDateColumn.Length > 0 Then
                pnlFilter.Visible = True
                PrintControl1.Dock = DockStyle.None
                PrintControl1.Size = New System.Drawing.Size(Me.Size.Width - 17, Me.Size.Height - 200)
                PrintControl1.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top Or AnchorStyles.Bottom
                If DashboardLoad._gstrSkin = "Blue" Or DashboardLoad._gstrSkin = "Black" Or DashboardLoad._gstrSkin = "Blend" Then
                    intOffset = 4
                ElseIf DashboardLoad._gstrSkin = "Office Silver" Then
                    intOffset = 6
                End If

                If Me.WindowState = FormWindowState.Maximized Then
                    pnlFilter.Location = New System.Drawing.Point(0, 155 - intOffset)
                    PrintControl1.Location = New System.Drawing.Point(0, 170 - intOffset)
                Else
                    pnlFilter.Location = New System.Drawing.Point(0, 146 - intOffset)
                    PrintControl1.Location = New System.Drawing.Point(0, 170 - intOffset)
                End If
            Else
                pnlFilter.Visible = False
                PrintControl1.Dock = DockStyle.Fill
            End If
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Runs pstrDataSource on pstrConnectionName with the WHERE clause built from the report's filter
    ''' rows, binds the rows to prpt and shows its pages in PrintControl1. blnFilter False: the saved
    ''' rows of tblSMReportFilter; True with dtFilter: the filter dialog's rows; True with Nothing: the
    ''' current rows, the first Date row taking the date combo (and the From/To dates for Custom).
    ''' </summary>
    Public Sub RefreshReport(ByVal blnFilter As Boolean, ByVal dtFilter As DataTable)
        Try
            Me.Cursor = Cursors.WaitCursor
            ' On the first load the saved rows come from tblSMReportFilter, the combo list is
            ' filled once, and unset Custom dates default to today.
            If Not blnFilter Then
                dtSave = DashboardData.ReportDatabaseOpen("tblSMReportFilter").Tables("tblSMReportFilter")
                If cboDateCondition.Properties.Items.Count = 0 Then cboDateCondition.Properties.Items.AddRange(Reports.FilterConditionList("Date").ToArray)
                If pdtmDateFrom = Date.MinValue Then pdtmDateFrom = Today : pdtmDateTo = Today
            ElseIf dtFilter IsNot Nothing Then
                dtSave = dtFilter
            End If

            Dim strWhere As String = ""
            ' Cleared so the loop picks the first Date row in intSort order; later Date rows still
            ' add to the WHERE clause but do not drive the combo.
            pstrDateColumn = ""
            For Each drRow As DataRow In dtSave.Select("strReportName = '" & Replace(pstrReportName, "'", "''") & "'", "intSort")
                If drRow("strDataType").ToString = "Date" AndAlso pstrDateColumn = "" Then
                    pstrDateColumn = drRow("strColumn").ToString
                    If blnFilter AndAlso dtFilter Is Nothing Then
                        ' The date combo and the From/To dates replace the row's condition.
                        drRow("strCondition") = cboDateCondition.Text
                        If cboDateCondition.Text = "Custom" Then
                            pdtmDateFrom = CDate(txtDateFrom.EditValue)
                            pdtmDateTo = CDate(txtDateTo.EditValue)
                            ' MySQL and DB2 get yyyy-MM-dd criteria text, every other connection
                            ' type MM-dd-yyyy.
                            Dim strFormat As String = If(pstrConnectionType = "MySQL" Or pstrConnectionType = "DB2", "yyyy-MM-dd", "MM-dd-yyyy")
                            drRow("strCriteria") = Format(pdtmDateFrom, strFormat)
                            drRow("strCriteria2") = Format(pdtmDateTo, strFormat)
                        End If
                    Else
                        ' The row's condition is shown in the date combo, which fills the From/To dates.
                        If drRow("strCondition").ToString = "Custom" Then
                            ' If parsing fails, TryParse leaves the date as Date.MinValue.
                            Date.TryParse(drRow("strCriteria").ToString, pdtmDateFrom)
                            Date.TryParse(drRow("strCriteria2").ToString, pdtmDateTo)
                        End If
                        ' Cleared before setting the combo, so the handler, called here directly
                        ' and possibly also raised by the Text change, fills the editors without
                        ' calling RefreshReport again.
                        pblnDateConditionSet = False
                        cboDateCondition.Text = drRow("strCondition").ToString
                        cboDateCondition_SelectedIndexChanged(Nothing, Nothing)
                    End If
                End If
                ' Each row adds its own condition followed by its join word.
                strWhere &= Reports.BuildWhereClause(pstrConnectionType, drRow("strColumn").ToString, drRow("strDataType").ToString, drRow("strCondition").ToString, _
                                                     drRow("strCriteria").ToString, drRow("strCriteria2").ToString, drRow("strJoin").ToString)
            Next

            ' The last row's join word ends the clause and is dropped.
            strWhere = strWhere.Trim
            ' Example: "a = 1 AND b = 2 AND" loses its last four characters and becomes "a = 1 AND
            ' b = 2".
            If strWhere.EndsWith(" AND") Then strWhere = strWhere.Substring(0, strWhere.Length - 4)
            If strWhere.EndsWith(" OR") Then strWhere = strWhere.Substring(0, strWhere.Length - 3)
            Dim strSQL As String = pstrDataSource
            ' The whole clause is wrapped in parentheses, keeping any OR joins between rows
            ' grouped as one condition.
            If strWhere <> "" Then strSQL = DashboardLoad.AddWhereClause(strSQL, "(" & strWhere & ")")

            ' Runs the query on the named connection; a Nothing result still rebinds the report
            ' and shows "No records returned".
            Dim dt As DataTable = DashboardData.GetDashboardData(DashboardData.DashboardDatabaseOpen("tblSMDashboardConnection", ""), strSQL, pstrConnectionName, 0, "Report", True)
            If dt IsNot Nothing Then dt.TableName = "Query"
            prpt.DataSource = dt
            prpt.DataAdapter = Nothing
            prpt.DataMember = "Table"
            prpt.CreateDocument()
            ' Points the print control at the report's printing system after CreateDocument, so it
            ' shows the newly built pages.
            PrintControl1.PrintingSystem = prpt.PrintingSystem
            lblTotalRecords.Text = If(dt Is Nothing OrElse dt.Rows.Count = 0, "No records returned", dt.Rows.Count & " records returned")
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        Finally
            ' Runs on success or failure, so combo changes refresh from now on and the wait cursor
            ' is always reset.
            pblnDateConditionSet = True
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
