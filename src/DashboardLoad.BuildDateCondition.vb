' Turns a named relative period, or an explicit pair of dates, into a SQL condition that bounds
' one date column, with the date pattern and literal delimiter chosen for the database type.
' BuildDateCondition first picks the format pattern and delimiter from the connection type and
' reads the fiscal start month and day from Configuration. It then works out the low and high
' dates from today's date and formats both with that pattern. Periods ending "to Date" use today
' as the upper bound, and the others use the period's last day. Year periods follow the fiscal
' year, weeks run Sunday to Saturday and quarters follow the calendar.
Option Strict Off
Option Explicit On

Partial Module DashboardLoad


#Region "Date Condition Processing"

    ''' <summary>
    ''' Returns either "field&gt;=low AND field&lt;=high" or "field=day", with strDateField inserted
    ''' verbatim as the left operand of each comparison.
    ''' </summary>
    Public Function BuildDateCondition(ByVal strDateCondition As String, _
                                       ByVal strDateField As String, _
                                       ByVal strConnectionType As String) As String

        Try

            ' Stays empty when strDateCondition matches no Case, so an unrecognised name yields ""
            ' rather than Nothing.
            Dim strCondition As String = ""
            ' These defaults (month-first pattern, single-quote delimiter) apply to any connection
            ' type not named in the If chain below.
            Dim strDateSQL As String = "MM-dd-yyyy"
            Dim strWildcard As String = "%"
            Dim strDateIsolator As String = "'"
            Dim intYear As Integer
            Dim intFiscalYearMonth As Integer
            Dim intFiscalYearDay As Integer

            ' The fiscal start is used only by the year cases, through intYear and the New Date
            ' calls that build fiscal-year bounds.
            intFiscalYearMonth = Configuration.FiscalYearMonth
            intFiscalYearDay = Configuration.FiscalYearDay

            intYear = Today.Year

            If strConnectionType = "SQL Server" Or strConnectionType = "SQL Server 6.5" Or strConnectionType = "MySQL" Or strConnectionType = "Oracle" Or strConnectionType = "DB2" Then
                If strConnectionType = "SQL Server" Or strConnectionType = "SQL Server 6.5" Then
                    strDateSQL = "MM-dd-yyyy"
                ElseIf strConnectionType = "MySQL" Or strConnectionType = "DB2" Then
                    strDateSQL = "yyyy-MM-dd"
                ElseIf strConnectionType = "Oracle" Then
                    ' In Format, "MMM" produces an abbreviated month name rather than a month
                    ' number.
                    strDateSQL = "dd-MMM-yyyy"
                Else
                    strDateSQL = "MM-dd-yyyy"
                End If
                strWildcard = "%"
                strDateIsolator = "'"
            ElseIf strConnectionType = "MS Access" Or strConnectionType = "Sample" Then
                strDateSQL = "MM-dd-yyyy"
                strWildcard = "%"
                strDateIsolator = "#"
            ElseIf strConnectionType = "XDBC" Or strConnectionType = "Acu4GL SQL" Then
                strWildcard = "%"
                strDateIsolator = "'"
            End If

            Dim dtmDate As Date
            Dim strLowDate, strHighDate, strToday As String

            ' The day and month are both 01, so this parses to the same date whether the culture
            ' reads month or day first. These two bounds are used only by "All Dates".
            dtmDate = CDate("01-01-1900")
            strLowDate = Format(dtmDate, strDateSQL)

            dtmDate = CDate("01-01-2100")
            strHighDate = Format(dtmDate, strDateSQL)

            strToday = Format(Date.Today, strDateSQL)

            ' The month and day are compared with the fiscal start month and day. intYear feeds
            ' the This Year, Last Year and Last Year to Date cases.
            If Today.Month < intFiscalYearMonth Or (Today.Month = intFiscalYearMonth And Today.Day < intFiscalYearDay) Then
                ' Example: with a fiscal start of month 7, day 1 and today in month 3, intYear
                ' becomes the previous calendar year, so This Year runs from 1 July of last year
                ' to 30 June of this year. On 1 July itself neither test holds and intYear stays
                ' the current year.
                intYear = Today.Year - 1 ' Fiscal Year has not begun yet, so start with last years date.
            End If

            ' A value starting with a digit, other than "2 Days Ago", is taken as an explicit
            ' range. Its first ten
            ' characters are the low bound and its last ten the high bound. They are inserted as
            ' given, not reformatted to strDateSQL, so the caller must already supply the
            ' database's date format. Single quotes are doubled.
            If IsNumeric(Left(strDateCondition, 1)) = True And strDateCondition <> "2 Days Ago" Then
                ' If the value is ten characters or shorter, Left and Right both return the whole
                ' string, so a single date gives equal low and high bounds and matches that day
                ' only.
                strCondition = strDateField & ">=" & strDateIsolator & Replace(Left(strDateCondition, 10), "'", "''") & strDateIsolator & " AND " & strDateField & "<=" & strDateIsolator & Replace(Right(strDateCondition, 10), "'", "''") & strDateIsolator
            Else
                Select Case strDateCondition
                    Case "All Dates"
                        strCondition = strDateField & ">=" & strDateIsolator & strLowDate & strDateIsolator & " AND " & strDateField & "<=" & strDateIsolator & strHighDate & strDateIsolator

                        'Specific Date Conditions
                    Case "Custom"
                        ' Custom produces the same single-day condition as Today.
                        strCondition = strDateField & "=" & strDateIsolator & strToday & strDateIsolator

                    Case "Today"
                        strCondition = strDateField & "=" & strDateIsolator & strToday & strDateIsolator

                        '-----------------------------------

                    Case "This Week"
                        Dim dteSunday As Date
                        Dim dteSaturday As Date

                        ' DayOfWeek counts Sunday as 0. Example: on a Wednesday (3), Sunday is
                        ' three days back and Saturday three days ahead.
                        dteSunday = DateAdd("d", 0 - Today.DayOfWeek, Today)
                        dteSaturday = DateAdd("d", 6 - Today.DayOfWeek, Today)
                        strCondition = strDateField & ">=" & strDateIsolator & Format(dteSunday, strDateSQL) & strDateIsolator & " AND " & strDateField & "<=" & strDateIsolator & Format(dteSaturday, strDateSQL) & strDateIsolator

                    Case "This Week to Date"
                        Dim dteSunday As Date
                        Dim dteSaturday As Date

                        dteSunday = DateAdd("d", 0 - Today.DayOfWeek, Today)
                        dteSaturday = DateAdd("d", 6 - Today.DayOfWeek, Today)
                        ' Same week start as This Week, but the upper bound is today.
                        strCondition = strDateField & ">=" & strDateIsolator & Format(dteSunday, strDateSQL) & strDateIsolator & " AND " & strDateField & "<=" & strDateIsolator & strToday & strDateIsolator

                        '-----------------------------------

                    Case "This Month"
                        Dim dteThisMonthFirst, dteThisMonthLast As Date

                        dteThisMonthFirst = New Date(Today.Year, Today.Month, 1)
                        ' DaysInMonth supplies the last day, e.g. 29 for February in a leap year,
                        ' so no month-length table is needed.
                        dteThisMonthLast = New Date(Today.Year, Today.Month, Date.DaysInMonth(Today.Year, Today.Month))
                        strCondition = strDateField & ">=" & strDateIsolator & Format(dteThisMonthFirst, strDateSQL) & strDateIsolator & " AND " & strDateField & "<=" & strDateIsolator & Format(dteThisMonthLast, strDateSQL) & strDateIsolator

                    Case "This Month to Date"
                        Dim dteThisMonthFirst, dteThisMonthLast As Date

                        dteThisMonthFirst = New Date(Today.Year, Today.Month, 1)
                        dteThisMonthLast = New Date(Today.Year, Today.Month, Date.DaysInMonth(Today.Year, Today.Month))
                        strCondition = strDateField & ">=" & strDateIsolator & Format(dteThisMonthFirst, strDateSQL) & strDateIsolator & " AND " & strDateField & "<=" & strDateIsolator & strToday & strDateIsolator

                        '-----------------------------------

                    Case "This Quarter"
                        Dim intQuarter As Integer
                        Dim dteThisQuarter, dteThisQuarterLast As Date

                        ' Quarter 1 to 4 of the calendar year, independent of the fiscal start.
                        intQuarter = DateAndTime.DatePart(DateInterval.Quarter, Date.Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

                        ' 3 * quarter - 2 maps quarters 1, 2, 3 and 4 to first months 1, 4, 7 and
                        ' 10.
                        dteThisQuarter = New Date(Today.Year, (3 * intQuarter) - 2, 1)

                        ' Moves to the quarter's third month, then to the first of the following
                        ' month, then back one day. Example: quarter 4 gives 1 December, then 1
                        ' January of next year, then 31 December, so the year rollover is handled
                        ' by AddMonths.
                        dteThisQuarterLast = New Date(dteThisQuarter.Year, dteThisQuarter.Month + 2, 1).AddMonths(1).AddDays(-1)

                        strCondition = strDateField & ">=" & strDateIsolator & Format(dteThisQuarter, strDateSQL) & strDateIsolator & " AND " & strDateField & "<=" & strDateIsolator & Format(dteThisQuarterLast, strDateSQL) & strDateIsolator

                    Case "This Quarter to Date"
                        Dim intQuarter As Integer
                        Dim dteThisQuarter, dteThisQuarterLast As Date

                        intQuarter = DateAndTime.DatePart(DateInterval.Quarter, Date.Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

                        dteThisQuarter = New Date(Today.Year, (3 * intQuarter) - 2, 1)

                        dteThisQuarterLast = New Date(dteThisQuarter.Year, dteThisQuarter.Month + 2, 1).AddMonths(1).AddDays(-1)

                        strCondition = strDateField & ">=" & strDateIsolator & Format(dteThisQuarter, strDateSQL) & strDateIsolator & " AND " & strDateField & "<=" & strDateIsolator & strToday & strDateIsolator

                        '-----------------------------------

                    Case "This Year"
                        Dim dtmThisYearFirst, dtmThisYearLast As Date

                        ' If the fiscal day does not exist in that month and year (day 29 of month
                        ' 2 in a non-leap year), the Date constructor throws and the Catch returns
                        ' Nothing.
                        dtmThisYearFirst = New Date(intYear, intFiscalYearMonth, intFiscalYearDay)
                        ' Ends the day before the next fiscal start, built with a second
                        ' constructor call, unlike Last Year, which uses AddYears on the start
                        ' date.
                        dtmThisYearLast = New Date(intYear + 1, intFiscalYearMonth, intFiscalYearDay).AddDays(-1)
                        strCondition = strDateField & ">=" & strDateIsolator & Format(dtmThisYearFirst, strDateSQL) & strDateIsolator & " AND " & strDateField & "<=" & strDateIsolator & Format(dtmThisYearLast, strDateSQL) & strDateIsolator

                    Case "This Year to Date"
                        Dim dtmThisYearFirst, dtmThisYearLast As Date

                        dtmThisYearFirst = New Date(intYear, intFiscalYearMonth, intFiscalYearDay)
                        dtmThisYearLast = New Date(intYear + 1, intFiscalYearMonth, intFiscalYearDay).AddDays(-1)
                        ' Same fiscal start as This Year, capped at today.
                        strCondition = strDateField & ">=" & strDateIsolator & Format(dtmThisYearFirst, strDateSQL) & strDateIsolator & " AND " & strDateField & "<=" & strDateIsolator & strToday & strDateIsolator

                        '------------------------------------

                    Case "Yesterday"
                        ' Matches yesterday alone.
                        strCondition = strDateField & "=" & strDateIsolator & Format(Today.AddDays(-1), strDateSQL) & strDateIsolator

                    ' This name starts with a digit, which is why the explicit-range test above
                    ' excludes it by name. Any other condition string beginning with a digit would
                    ' be read as a range.
                    Case "2 Days Ago"
                        strCondition = strDateField & "=" & strDateIsolator & Format(Today.AddDays(-2), strDateSQL) & strDateIsolator

                        'Previous Specific Conditions
                    Case "Last Week"
                        Dim dteSunday, dteSaturday As Date

                        ' Both of this week's bounds are shifted back seven days, giving the
                        ' previous Sunday-to-Saturday week.
                        dteSunday = DateAdd("d", 0 - Today.DayOfWeek, Today).AddDays(-7)
                        dteSaturday = DateAdd("d", 6 - Today.DayOfWeek, Today).AddDays(-7)
                        strCondition = strDateField & ">=" & strDateIsolator & Format(dteSunday, strDateSQL) & strDateIsolator & " AND " & strDateField & "<=" & strDateIsolator & Format(dteSaturday, strDateSQL) & strDateIsolator

                    Case "Last Week Sat to Fri"
                        Dim dteSaturday, dteFriday As Date

                        ' Shifting this week's Sunday and Saturday back eight days gives a
                        ' Saturday and a Friday. Example: on a Wednesday, the range runs from 11
                        ' days ago (Saturday) to 5 days ago (Friday), seven days in all.
                        dteSaturday = DateAdd("d", 0 - Today.DayOfWeek, Today).AddDays(-8)
                        dteFriday = DateAdd("d", 6 - Today.DayOfWeek, Today).AddDays(-8)
                        strCondition = strDateField & ">=" & strDateIsolator & Format(dteSaturday, strDateSQL) & strDateIsolator & " AND " & strDateField & "<=" & strDateIsolator & Format(dteFriday, strDateSQL) & strDateIsolator

                    Case "Last 7 Days"
                        ' Going back 6 days and including today makes 7 days inclusive.
                        dtmDate = DateAdd("d", -6, Date.Today)
                        strCondition = strDateField & ">=" & strDateIsolator & Format(dtmDate, strDateSQL) & strDateIsolator & _
                                                                " AND " & strDateField & "<=" & strDateIsolator & strToday & strDateIsolator

                    Case "Last 7 to Next 7 Days"
                        Dim dtmAfter As Date

                        dtmDate = DateAdd("d", -6, Date.Today)
                        ' From 6 days back to 6 days ahead, 13 days inclusive.
                        dtmAfter = DateAdd("d", 6, Date.Today)
                        strCondition = strDateField & ">=" & strDateIsolator & Format(dtmDate, strDateSQL) & strDateIsolator & _
                                                        " AND " & strDateField & "<=" & strDateIsolator & Format(dtmAfter, strDateSQL) & strDateIsolator

                    Case "Last Week to Date"
                        Dim dteSunday As Date

                        ' Starts at the previous week's Sunday and ends today, so the range covers
                        ' between 8 and 14 days.
                        dteSunday = DateAdd("d", 0 - Today.DayOfWeek, Today).AddDays(-7)
                        strCondition = strDateField & ">=" & strDateIsolator & Format(dteSunday, strDateSQL) & strDateIsolator & _
                                                        " AND " & strDateField & "<=" & strDateIsolator & strToday & strDateIsolator

                    Case "Last Month"
                        Dim dteLastMonthFirst, dteLastMonthLast As Date

                        ' AddMonths handles the year boundary: in January this gives 1 December of
                        ' the previous year.
                        dteLastMonthFirst = New Date(Today.Year, Today.Month, 1).AddMonths(-1)
                        ' The day before the first of this month is the last day of the previous
                        ' month, whatever its length.
                        dteLastMonthLast = New Date(Today.Year, Today.Month, 1).AddDays(-1)
                        strCondition = strDateField & ">=" & strDateIsolator & Format(dteLastMonthFirst, strDateSQL) & strDateIsolator & " AND " & strDateField & "<=" & strDateIsolator & Format(dteLastMonthLast, strDateSQL) & strDateIsolator

                    Case "Last 30 Days"
                        ' Going back 30 days and including today makes 31 days inclusive.
                        dtmDate = DateAdd("D", -30, Date.Today)
                        strCondition = strDateField & ">=" & strDateIsolator & Format(dtmDate, strDateSQL) & strDateIsolator & " AND " & strDateField & "<=" & strDateIsolator & strToday & strDateIsolator

                    Case "Last 30 to Next 30 Days"
                        Dim dtmAfter As Date

                        ' Thirty days on each side of today, 61 days inclusive.
                        dtmDate = DateAdd("D", -30, Date.Today)
                        dtmAfter = DateAdd("D", 30, Date.Today)
                        strCondition = strDateField & ">=" & strDateIsolator & Format(dtmDate, strDateSQL) & strDateIsolator & _
                                                        " AND " & strDateField & "<=" & strDateIsolator & Format(dtmAfter, strDateSQL) & strDateIsolator

                    Case "Last Month to Date"
                        Dim dteLastMonthFirst As Date

                        ' Same start as Last Month, but the bound runs through today, so it spans
                        ' the previous month and the current one.
                        dteLastMonthFirst = New Date(Today.Year, Today.Month, 1).AddMonths(-1)
                        strCondition = strDateField & ">=" & strDateIsolator & Format(dteLastMonthFirst, strDateSQL) & strDateIsolator & " AND " & strDateField & "<=" & strDateIsolator & strToday & strDateIsolator

                    Case "Last Quarter"
                        Dim intQuarter As Integer
                        Dim dteLastQuarterLast As Date
                        Dim dteLastQuarterFirst As Date

                        intQuarter = DateAndTime.DatePart(DateInterval.Quarter, Date.Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

                        ' Goes back three months from this quarter's first day. In quarter 1 this
                        ' gives 1 October of the previous year.
                        dteLastQuarterFirst = New Date(Date.Today.Year, (3 * intQuarter) - 2, 1).AddMonths(-3)

                        ' Same last-day method as This Quarter, applied to the previous quarter's
                        ' start month.
                        dteLastQuarterLast = New Date(dteLastQuarterFirst.Year, dteLastQuarterFirst.Month + 2, 1).AddMonths(1).AddDays(-1)

                        strCondition = strDateField & ">=" & strDateIsolator & Format(dteLastQuarterFirst, strDateSQL) & strDateIsolator & " AND " & strDateField & "<=" & strDateIsolator & Format(dteLastQuarterLast, strDateSQL) & strDateIsolator

                    Case "Last Quarter to Date"
                        Dim intQuarter As Integer
                        Dim dteLastQuarterFirst As Date

                        intQuarter = DateAndTime.DatePart(DateInterval.Quarter, Date.Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                        ' The previous quarter's start with today as the upper bound, so the range
                        ' spans that quarter and the current one so far.
                        dteLastQuarterFirst = New Date(Date.Today.Year, (3 * intQuarter) - 2, 1).AddMonths(-3)

                        strCondition = strDateField & ">=" & strDateIsolator & Format(dteLastQuarterFirst, strDateSQL) & strDateIsolator & " AND " & strDateField & "<=" & strDateIsolator & strToday & strDateIsolator

                    Case "Last Year"
                        Dim dtmLast As Date

                        ' The fiscal year before the current one, built from its parts, so it does
                        ' not depend on the culture. An invalid day for the month throws and is
                        ' caught below.
                        dtmDate = New Date(intYear - 1, intFiscalYearMonth, intFiscalYearDay)

                        ' The last day is the day before the same date a year later.
                        dtmLast = dtmDate.AddYears(1).AddDays(-1)

                        strCondition = strDateField & ">=" & strDateIsolator & Format(dtmDate, strDateSQL) & strDateIsolator & " AND " & strDateField & "<=" & strDateIsolator & Format(dtmLast, strDateSQL) & strDateIsolator

                    Case "Last Year to Date"
                        Dim strFirstLastYear As String

                        ' As in Last Year, this starts at the previous fiscal year's start.
                        dtmDate = New Date(intYear - 1, intFiscalYearMonth, intFiscalYearDay)
                        strFirstLastYear = Format(dtmDate, strDateSQL)

                        ' Because the upper bound is today, this range covers the whole previous
                        ' fiscal year plus the current one so far.
                        strCondition = strDateField & ">=" & strDateIsolator & strFirstLastYear & strDateIsolator & " AND " & strDateField & "<=" & strDateIsolator & strToday & strDateIsolator

                End Select
            End If

            ' An unmatched condition name reaches here with strCondition still "", so callers can
            ' receive "" or, from the Catch, Nothing.
            BuildDateCondition = strCondition

        Catch ex As Exception
            ' Any exception, such as an invalid fiscal date, is logged by message only, and the
            ' function returns Nothing instead of rethrowing.
            Log.UpdateLog(ex.Message, "")
            Return Nothing
        End Try

    End Function

#End Region


End Module
