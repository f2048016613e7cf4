' Turns a named date period, or an explicit pair of dates, into an Access-style filter expression
' that compares a date field against #MM-dd-yyyy# literals. GetDateConditionAccess first works out
' today's date as text and the start year of the current fiscal year from FiscalYearMonth and
' FiscalYearDay. It then either splits an explicit range or picks a case by the period's name.
' Every bound is formatted with the same month-day-year pattern, and the result is either a single
' equality or an inclusive >= and <= pair joined by AND. Failures are logged through UpdateLog
' rather than raised.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports System.Drawing.Printing

Imports DevExpress.XtraPrinting
Imports DevExpress.XtraBars
Imports System.Windows.Forms
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid

Imports System.Data.OleDb


Partial Module DashboardLoad

    ''' <summary>
    ''' strDateField is pasted as-is on the left of each comparison, so it must already be a valid
    ''' field reference for the expression it goes into. Returns the condition text, an empty string
    ''' when no case matches the period name, or Nothing after an exception.
    ''' </summary>
    Function GetDateConditionAccess(ByVal strDateCondition As String, _
   ByVal strDateField As String, ByVal strConnectionType As String) As String

        Try

            Dim strNewDateCondition As String = ""
            Dim dtmNewDate As Date
            Dim strNewDate As String
            ' The pattern is month, then day, then a four-digit year. Every literal written
            ' between # signs below uses it, so changing it changes how the filter's dates are
            ' read.
            Dim strDateFormat As String = "MM-dd-yyyy"
            Dim intFiscalYearMonth As Integer = FiscalYearMonth
            Dim intFiscalYearDay As Integer = FiscalYearDay
            ' Starts as the calendar year and is lowered by one only when today falls before this
            ' year's fiscal start.
            Dim intFiscalYear As Integer = DateAndTime.Today.Year
            strDateFormat = "MM-dd-yyyy"
            ' Today's date as text, reused as the single value for Today and Custom and as the
            ' upper bound of every "to Date" period.
            strNewDate = Format(Date.Today, strDateFormat)
            ' The month and day are compared. A date before the fiscal start belongs to the
            ' fiscal year that began last calendar year. For example, month 4 with a fiscal start
            ' month of 7 gives this year minus one. Days earlier in the start month itself also
            ' count as the previous year.
            If DateAndTime.Today.Month < intFiscalYearMonth OrElse (DateAndTime.Today.Month = intFiscalYearMonth AndAlso DateAndTime.Today.Day < intFiscalYearDay) Then
                intFiscalYear = DateAndTime.Today.Year - 1
            End If


            ' An explicit range is recognised only by a leading digit ("2 Days Ago" aside). The
            ' first 10 and last 10
            ' characters are taken as the two dates, and anything between them is ignored.
            If IsNumeric(Left(strDateCondition, 1)) And strDateCondition <> "2 Days Ago" Then
                ' Both ends are inclusive. The two substrings are inserted without parsing, so the
                ' caller must supply them already in the month-day-year form.
                strNewDateCondition = strDateField & ">=#" & Left(strDateCondition, 10) & "# AND " _
                  & strDateField & "<=#" & Right(strDateCondition, 10) & "#"

            Else

                ' Names are matched exactly, including case and spacing. A name that matches no
                ' case leaves the condition as the empty string it started as.
                Select Case strDateCondition

                    Case "All Dates"
                        ' Fixed wide bounds keep rows whose date lies anywhere between the two
                        ' years, while still using the same range form as the other periods.
                        dtmNewDate = "01-01-1900"
                        Dim strBeginRange As String = Format(dtmNewDate, strDateFormat)
                        dtmNewDate = "01-01-2100"
                        Dim strEndRange As String = Format(dtmNewDate, strDateFormat)
                        strNewDateCondition = strDateField & ">=#" & strBeginRange & "# AND " _
                           & strDateField & "<=#" & strEndRange & "#"


                    Case "Custom"
                        ' Treated the same as Today here: an equality with today's date.
                        strNewDateCondition = strDateField & "=#" & strNewDate & "#"

                    Case "Today"
                        strNewDateCondition = strDateField & "=#" & strNewDate & "#"

                    Case "This Week"
                        ' DayOfWeek is 0 for Sunday through 6 for Saturday, so the week runs
                        ' Sunday to Saturday. On a Wednesday (3), the range is 3 days back to 3
                        ' days ahead.
                        Dim dtmBeginDate As Date = DateAdd("d", 0 - Today.DayOfWeek, Date.Today)
                        Dim dtmEndDate As Date = DateAdd("d", 6 - Today.DayOfWeek, Date.Today)

                        strNewDateCondition = strDateField & ">=#" & Format(dtmBeginDate, strDateFormat) _
                           & "# AND " & strDateField & "<=#" & Format(dtmEndDate, strDateFormat) & "#"


                    Case "This Week to Date"
                        Dim dtmBeginDate As Date = DateAdd("d", 0 - Today.DayOfWeek, Date.Today)
                        Dim dtmEndDate As Date = DateAdd("d", 6 - Today.DayOfWeek, Date.Today)

                        ' Begins on this week's Sunday, and the upper bound is today rather than
                        ' Saturday.
                        strNewDateCondition = strDateField & ">=#" & Format(dtmBeginDate, strDateFormat) _
                         & "# AND " & strDateField & "<=#" & strNewDate & "#"


                    Case "This Month"
                        Dim dtmBeginDate As Date = New DateTime(Date.Today.Year, DateAndTime.Today.Month, 1)
                        ' DaysInMonth supplies the last day, for example 28 or 29 for month 2
                        ' depending on the year, so the range covers the whole month.
                        Dim dtmEndDate As Date = New DateTime(DateAndTime.Today.Year, DateAndTime.Today.Month, Date.DaysInMonth(Date.Today.Year, Date.Today.Month))

                        strNewDateCondition = strDateField & ">=#" & Format(dtmBeginDate, strDateFormat) _
                               & "# AND " & strDateField & "<=#" & Format(dtmEndDate, strDateFormat) & "#"


                    Case "This Month to Date"
                        Dim dtmBeginDate As Date = New DateTime(Date.Today.Year, DateAndTime.Today.Month, 1)
                        Dim dtmEndDate As Date = New DateTime(Date.Today.Year, Date.Today.Month, Date.DaysInMonth(Date.Today.Year, Date.Today.Month))

                        ' Runs from the 1st of this month through today.
                        strNewDateCondition = strDateField & ">=#" & Format(dtmBeginDate, strDateFormat) _
                            & "# AND " & strDateField & "<=#" & strNewDate & "#"


                    Case "This Quarter"
                        Dim ThisQuarter As Integer
                        ' The quarter is 1 to 4, and its first month is 3 * quarter - 2, so
                        ' quarter 3 starts in month 7.
                        ThisQuarter = DatePart(DateInterval.Quarter, System.DateTime.Now)

                        Dim dtmBeginDate As Date = New DateTime(Today.Year, (3 * ThisQuarter) - 2, 1)
                        ' The end is found by taking the 1st of the quarter's third month, moving
                        ' forward one month and then back one day. For quarter 3 that goes from
                        ' the 1st of month 9 to the 1st of month 10 and lands on the 30th of month
                        ' 9. The third month is at most 12, so the constructor stays in range.
                        Dim dtmEndDate As Date = DateAdd("d", -1, ((DateAdd("m", 1, New DateTime(dtmBeginDate.Year, dtmBeginDate.Month + 2, 1)))))
                        strNewDateCondition = strDateField & ">=#" & Format(dtmBeginDate, strDateFormat) _
                            & "# AND " & strDateField & "<=#" & Format(dtmEndDate, strDateFormat) & "#"


                    Case "This Quarter to Date"
                        Dim ThisQuarter As Integer
                        ThisQuarter = DatePart(DateInterval.Quarter, System.DateTime.Now)

                        ' Same quarter start as This Quarter; the upper bound below is today
                        ' instead of the quarter's last day.
                        Dim dtmBeginDate As Date = New DateTime(Today.Year, (3 * ThisQuarter) - 2, 1)
                        Dim dtmEndDate As Date = DateAdd("d", -1, ((DateAdd("m", 1, New DateTime(dtmBeginDate.Year, dtmBeginDate.Month + 2, 1)))))
                        strNewDateCondition = strDateField & ">=#" & Format(dtmBeginDate, strDateFormat) _
                            & "# AND " & strDateField & "<=#" & strNewDate & "#"


                    Case "This Year"
                        ' Covers one full fiscal year from the fiscal start. With a fiscal start
                        ' of month 7 day 1 and today in month 4, the year begins on the 1st of
                        ' month 7 last calendar year and ends on the 30th of month 6 this year. If
                        ' the fiscal day does not exist in that month and year, the constructor
                        ' throws and the Catch returns Nothing.
                        Dim dtmBeginDate As Date = New Date(intFiscalYear, intFiscalYearMonth, intFiscalYearDay)
                        Dim dtmEndDate As Date = DateAdd("d", -1, New Date(intFiscalYear + 1, intFiscalYearMonth, intFiscalYearDay))

                        strNewDateCondition = strDateField & ">=#" & Format(dtmBeginDate, strDateFormat) _
                            & "# AND " & strDateField & "<=#" & Format(dtmEndDate, strDateFormat) & "#"


                    Case "This Year to Date"
                        Dim dtmBeginDate As Date = New Date(intFiscalYear, intFiscalYearMonth, intFiscalYearDay)
                        Dim dtmEndDate As Date = DateAdd("d", -1, New Date(intFiscalYear + 1, intFiscalYearMonth, intFiscalYearDay))

                        ' Runs from the fiscal start through today.
                        strNewDateCondition = strDateField & ">=#" & Format(dtmBeginDate, strDateFormat) _
                            & "# AND " & strDateField & "<=#" & strNewDate & "#"


                    Case "Yesterday"
                        strNewDateCondition = strDateField & "=#" & Format(DateAdd("d", -1, Date.Today), strDateFormat) & "#"


                    Case "2 Days Ago"
                        ' This name starts with a digit, so the explicit-range test above excludes
                        ' it by name to let it reach this single-day case.
                        strNewDateCondition = strDateField & "=#" & Format(DateAdd("d", -2, Date.Today), strDateFormat) & "#"


                    Case "Last Week"
                        Dim dtmBeginDate, dtmEndDate As Date

                        ' This week's Sunday-to-Saturday range is shifted back 7 days, giving the
                        ' whole previous week.
                        dtmBeginDate = DateAdd("d", 0 - Today.DayOfWeek, Date.Today)
                        dtmBeginDate = dtmBeginDate.AddDays(-7)
                        dtmEndDate = DateAdd("d", 6 - Today.DayOfWeek, Date.Today)
                        dtmEndDate = dtmEndDate.AddDays(-7)

                        strNewDateCondition = strDateField & ">=#" & Format(dtmBeginDate, strDateFormat) _
                            & "# AND " & strDateField & "<=#" & Format(dtmEndDate, strDateFormat) & "#"


                    Case "Last Week Sat to Fri"
                        Dim dtmBeginDate, dtmEndDate As Date

                        ' Shifting back 8 days instead of 7 gives a Saturday-to-Friday week. It
                        ' starts on the Saturday eight days before this week's Sunday and ends on
                        ' the Friday two days before that Sunday.
                        dtmBeginDate = DateAdd("d", 0 - Today.DayOfWeek, Date.Today)
                        dtmBeginDate = dtmBeginDate.AddDays(-8)
                        dtmEndDate = DateAdd("d", 6 - Today.DayOfWeek, Date.Today)
                        dtmEndDate = dtmEndDate.AddDays(-8)

                        strNewDateCondition = strDateField & ">=#" & Format(dtmBeginDate, strDateFormat) _
                            & "# AND " & strDateField & "<=#" & Format(dtmEndDate, strDateFormat) & "#"


                    Case "Last 7 Days"
                        ' Six days back plus today makes 7 days inclusive.
                        dtmNewDate = DateAdd("d", -6, Date.Today)
                        strNewDateCondition = strDateField & ">=#" & Format(dtmNewDate, strDateFormat) & _
                        "# AND " & strDateField & "<=#" & strNewDate & "#"


                    Case "Last 7 to Next 7 Days"
                        ' Six days on each side of today, 13 days in all including today.
                        dtmNewDate = DateAdd("d", -6, DateAndTime.Today)
                        Dim dtmEndNextRequestDate As Date = DateAdd("d", 6, DateAndTime.Today)
                        strNewDateCondition = strDateField & ">=#" & Format(dtmNewDate, strDateFormat) & _
                        "# AND " & strDateField & "<=#" & Format(dtmEndNextRequestDate, strDateFormat) & "#"


                    Case "Last Week to Date"
                        Dim dtmBeginDate, dtmEndDate As Date

                        ' Starts on the previous week's Sunday, so the range covers all of last
                        ' week plus this week through today.
                        dtmBeginDate = DateAdd("d", 0 - Today.DayOfWeek, Date.Today)
                        dtmBeginDate = dtmBeginDate.AddDays(-7)

                        strNewDateCondition = strDateField & ">=#" & Format(dtmBeginDate, strDateFormat) _
                            & "# AND " & strDateField & "<=#" & strNewDate & "#"


                    Case "Last Month"
                        ' AddMonths moves the 1st of this month back one month and rolls over the
                        ' year, so in month 1 the start is the 1st of month 12 of last year.
                        Dim dtmBeginDate As DateTime = (New DateTime(Today.Year, Today.Month, 1)).AddMonths(-1)
                        ' The day before the 1st of this month is the last day of last month,
                        ' whatever its length.
                        Dim dtmEndDate As DateTime = (New DateTime(Today.Year, Today.Month, 1)).AddDays(-1)

                        strNewDateCondition = strDateField & ">=#" & Format(dtmBeginDate, strDateFormat) _
                            & "# AND " & strDateField & "<=#" & Format(dtmEndDate, strDateFormat) & "#"


                    Case "Last 30 Days"
                        ' Thirty days back through today, which is 31 days counted inclusively.
                        dtmNewDate = DateAdd("D", -30, Date.Today)
                        strNewDateCondition = strDateField & ">=#" & Format(dtmNewDate, strDateFormat) & _
                            "# AND " & strDateField & "<=#" & strNewDate & "#"

                    Case "Last 30 to Next 30 Days"
                        dtmNewDate = DateAdd("D", -30, Date.Today)
                        ' Thirty days on each side of today, 61 days inclusive.
                        Dim dtmEndNextRequestDate As Date = DateAdd("D", 30, Date.Today)
                        strNewDateCondition = strDateField & ">=#" & Format(dtmNewDate, strDateFormat) & _
                            "# AND " & strDateField & "<=#" & Format(dtmEndNextRequestDate, strDateFormat) & "#"


                    Case "Last Month to Date"
                        ' Runs from the 1st of last month through today, covering last month plus
                        ' the current month so far.
                        Dim dtmBeginDate As DateTime = (New DateTime(Today.Year, Today.Month, 1)).AddMonths(-1)

                        strNewDateCondition = strDateField & ">=#" & Format(dtmBeginDate, strDateFormat) _
                            & "# AND " & strDateField & "<=#" & strNewDate & "#"


                    Case "Last Quarter"
                        Dim intQuarter As Integer
                        intQuarter = DatePart(DateInterval.Quarter, System.DateTime.Now)

                        ' The current quarter's first month is moved back three months, and
                        ' AddMonths rolls quarter 1 back to month 10 of last year. The begin month
                        ' is therefore 1, 4, 7 or 10, so adding 2 below never passes month 12.
                        Dim dtmBeginDate As DateTime = (New DateTime(Date.Today.Year, 3 * intQuarter - 2, 1)).AddMonths(-3)
                        Dim dtmEndDate As DateTime = ((DateAdd("m", 1, New DateTime(dtmBeginDate.Year, dtmBeginDate.Month + 2, 1))).AddDays(-1))
                        strNewDateCondition = strDateField & ">=#" & Format(dtmBeginDate, strDateFormat) _
                            & "# AND " & strDateField & "<=#" & Format(dtmEndDate, strDateFormat) & "#"


                    Case "Last Quarter to Date"
                        Dim intQuarter As Integer
                        intQuarter = DatePart(DateInterval.Quarter, System.DateTime.Now)

                        ' Same start as Last Quarter, but it runs through today, spanning last
                        ' quarter and the current one so far.
                        Dim dtmBeginDate As DateTime = (New DateTime(Date.Today.Year, 3 * intQuarter - 2, 1)).AddMonths(-3)

                        strNewDateCondition = strDateField & ">=#" & Format(dtmBeginDate, strDateFormat) _
                            & "# AND " & strDateField & "<=#" & strNewDate & "#"


                    Case "Last Year"
                        ' The fiscal year before intFiscalYear. The date is built from its parts,
                        ' so no culture parsing is involved.
                        dtmNewDate = New Date(intFiscalYear - 1, intFiscalYearMonth, intFiscalYearDay)
                        ' The year ends the day before the next fiscal start, so leap years are handled.
                        Dim dtmEndDate As Date = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Year, 1, dtmNewDate))
                        strNewDateCondition = strDateField & ">=#" & Format(dtmNewDate, strDateFormat) & "# AND " _
                          & strDateField & "<=#" & Format(dtmEndDate, strDateFormat) & "#"


                    Case "Last Year to Date"
                        ' Starts at the previous fiscal year's start and runs through today,
                        ' spanning all of last fiscal year plus the current one so far.
                        dtmNewDate = New Date(intFiscalYear - 1, intFiscalYearMonth, intFiscalYearDay)
                        Dim strBeginDate As String = Format(dtmNewDate, strDateFormat)
                        strNewDateCondition = strDateField & ">=#" & strBeginDate & "# AND " _
                          & strDateField & "<=#" & strNewDate & "#"


                End Select


            End If

            Return strNewDateCondition


        Catch MyEx As Exception
            ' Only the message is logged. The caller gets Nothing and must check for it before
            ' using the result.
            UpdateLog(MyEx.Message, "")
            Return Nothing

        End Try

    End Function

End Module
