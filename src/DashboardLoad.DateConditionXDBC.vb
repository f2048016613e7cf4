' Turns a named reporting period, or a literal eight-digit start and end pair, into a filter
' expression on a date field. The field is compared against unquoted yyyyMMdd numbers built from
' today's date. Year-based periods start from a fiscal year start that is read from
' FiscalYearMonth and FiscalYearDay. The result has the form "field>=A AND field<=B" or "field=A".
' On an exception the message is logged and Nothing is returned.
Imports System.data 'used for datasets
Imports System.data.sqlclient 'used for sql transactions

Imports DevExpress.XtraCharts
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraReports.UI

Partial Module DashboardLoad

#Region "Create Date Filter"

    ''' <summary>
    ''' strDateField is placed verbatim on both sides of each comparison, so it must already be a
    ''' valid column expression. A condition name that matches no case returns the empty string, and
    ''' so does an empty condition.
    ''' </summary>
    Public Function GetDateConditionXDBC(ByVal strDateCondition As String _
                                       , ByVal strDateField As String _
                                       , Optional ByVal strConnectionType As String = "") As String
        Try
            'create filter
            Dim strCurrentDateFilter As String
            ' Stays empty unless a branch below assigns it, which is how unrecognised names
            ' produce "".
            strCurrentDateFilter = ""

            'Get today date (converted for query)
            Dim strSqlToday As String
            ' Builds the upper bound that most periods end on, for example 5 March 2024 becomes
            ' 20240305. Some branches overwrite it with their own end date.
            strSqlToday = System.DateTime.Today.Year & Format(System.DateTime.Today.Month, "00") & Format(System.DateTime.Today.Day, "00")

            'initialize date range
            Dim dateA As Date
            Dim dateB As Date
            Dim intDayA As Integer
            Dim intMonthA As Integer

            'Fiscal Year Start
            Dim intFY_Day As Integer
            Dim intFY_Month As Integer
            Dim strFY_Day As String
            Dim strFY_Month As String
            Dim strFY_Year As String
            ' Kept as integers for building Date values below; the string copies are padded
            ' separately for concatenation.
            intFY_Month = FiscalYearMonth
            intFY_Day = FiscalYearDay
            strFY_Month = intFY_Month
            strFY_Day = intFY_Day
            strFY_Year = System.DateTime.Today.Year
            ' Pads to two digits so the fiscal start is always eight characters, for example month
            ' 7 becomes "07".
            If intFY_Month < 10 Then strFY_Month = "0" & intFY_Month
            If intFY_Day < 10 Then strFY_Day = "0" & intFY_Day
            'if current date is less than fiscal year start then use last year
            If System.DateTime.Today.Month < intFY_Month OrElse (System.DateTime.Today.Month = intFY_Month AndAlso System.DateTime.Today.Day < intFY_Day) Then
                ' Today is before this year's fiscal start, so the current fiscal year began last
                ' calendar year. With a 0701 start and today 5 March 2024, the fiscal year began
                ' 20230701.
                strFY_Year = System.DateTime.Today.Year - 1
            End If

            'set custom date filter
            If IsNumeric(Left(strDateCondition, 1)) And strDateCondition <> "2 Days Ago" Then
                ' A condition starting with a digit is read as a literal range: its first and last
                ' eight characters become the bounds. For example "20240101-20240131" gives
                ' field>=20240101 AND field<=20240131. "2 Days Ago" is excluded because it also
                ' starts with a digit.
                strCurrentDateFilter = strDateField & ">=" & Left(strDateCondition, 8) & " AND " & strDateField & "<=" & Right(strDateCondition, 8) & ""
            Else
                Select Case strDateCondition
                    Case "All Dates"
                        ' 19000101 serves as an open lower bound, so every date up to today
                        ' matches.
                        strCurrentDateFilter = strDateField & ">=19000101 AND " & strDateField & "<=" & strSqlToday
                    Case "Custom"
                        ' "Custom" without a literal range falls back to today only.
                        strCurrentDateFilter = strDateField & "=" & strSqlToday

                    'Specified Range
                    Case "Today"
                        strCurrentDateFilter = strDateField & "=" & strSqlToday
                    Case "This Week"
                        ' Weekday is 1 for Sunday with default settings, so this steps back to the
                        ' current week's Sunday. Wednesday 6 March 2024 has Weekday 4 and steps
                        ' back 3 days to 20240303.
                        dateA = DateAdd("D", Weekday(System.DateTime.Today) * -1 + 1, System.DateTime.Today)
                        strCurrentDateFilter = dateA.Year & Format(dateA.Month, "00") & Format(dateA.Day, "00")
                        strCurrentDateFilter = strDateField & ">=" & strCurrentDateFilter & " AND " & strDateField & "<=" & strSqlToday
                    Case "This Week to Date"
                        dateA = DateAdd("D", Weekday(System.DateTime.Today) * -1 + 1, System.DateTime.Today)
                        strCurrentDateFilter = dateA.Year & Format(dateA.Month, "00") & Format(dateA.Day, "00")
                        strCurrentDateFilter = strDateField & ">=" & strCurrentDateFilter & " AND " & strDateField & "<=" & strSqlToday
                    Case "This Month"
                        strCurrentDateFilter = strDateField & ">=" & System.DateTime.Today.Year & Format(System.DateTime.Today.Month, "00") & "01 AND " & strDateField & "<=" & strSqlToday
                    Case "This Month to Date"
                        strCurrentDateFilter = strDateField & ">=" & System.DateTime.Today.Year & Format(System.DateTime.Today.Month, "00") & "01 AND " & strDateField & "<=" & strSqlToday
                    Case "This Quarter"
                        ' Quarter number from the month, for example May gives (4\3)+1 = 2. The
                        ' quarter's first month is then 3*2-2 = 4, so the start is 1 April.
                        intDayA = (System.DateTime.Today.Month - 1) \ 3 + 1
                        dateA = New Date(System.DateTime.Today.Year, (3 * intDayA) - 2, 1)
                        strCurrentDateFilter = strDateField & ">=" & dateA.Year & Format(dateA.Month, "00") & Format(dateA.Day, "00") & " AND " & strDateField & "<=" & strSqlToday
                    Case "This Quarter to Date"
                        intDayA = (System.DateTime.Today.Month - 1) \ 3 + 1
                        dateA = New Date(System.DateTime.Today.Year, (3 * intDayA) - 2, 1)
                        strCurrentDateFilter = strDateField & ">=" & dateA.Year & Format(dateA.Month, "00") & Format(dateA.Day, "00") & " AND " & strDateField & "<=" & strSqlToday
                    Case "This Year"
                        ' Runs from the fiscal year start, not 1 January, up to today.
                        strCurrentDateFilter = strDateField & ">=" & strFY_Year & strFY_Month & strFY_Day & " AND " & strDateField & "<=" & strSqlToday
                    Case "This Year to Date"
                        strCurrentDateFilter = strDateField & ">=" & strFY_Year & strFY_Month & strFY_Day & " AND " & strDateField & "<=" & strSqlToday

                    Case "Yesterday"
                        dateA = System.DateTime.Today.AddDays(-1)
                        strCurrentDateFilter = strDateField & "=" & dateA.Year & Format(dateA.Month, "00") & Format(dateA.Day, "00")
                    Case "2 Days Ago"
                        dateA = System.DateTime.Today.AddDays(-2)
                        strCurrentDateFilter = strDateField & "=" & dateA.Year & Format(dateA.Month, "00") & Format(dateA.Day, "00")
                    Case "Last Week"
                        ' Subtracting the day-of-week number from today lands on the previous
                        ' Saturday. Wednesday 6 March 2024 (day 4) gives 2 March. The range then
                        ' runs from six days earlier, Sunday 25 February, to that Saturday.
                        dateA = DateAdd("w", -1 * DatePart("w", Today), Today)
                        strCurrentDateFilter = dateA.Year & Format(dateA.Month, "00") & Format(dateA.Day, "00")
                        strCurrentDateFilter = strDateField & ">=" & DateAdd("D", -6, dateA).Year & Format(DateAdd("D", -6, dateA).Month, "00") & Format(DateAdd("D", -6, dateA).Day, "00") & " AND " & strDateField & "<=" & strCurrentDateFilter
                    Case "Last Week Sat to Fri"
                        dateA = DateAdd("w", -1 * DatePart("w", Today), Today)
                        ' Shifts the week back one day: it ends on Friday 1 March (the Saturday
                        ' minus one) and starts on Saturday 24 February (the Saturday minus
                        ' seven).
                        strCurrentDateFilter = dateA.AddDays(-1).Year & Format(dateA.AddDays(-1).Month, "00") & Format(dateA.AddDays(-1).Day, "00")
                        strCurrentDateFilter = strDateField & ">=" & DateAdd("D", -7, dateA).Year & Format(DateAdd("D", -7, dateA).Month, "00") & Format(DateAdd("D", -7, dateA).Day, "00") & " AND " & strDateField & "<=" & strCurrentDateFilter
                    Case "Last 7 Days"
                        dateA = DateAdd("D", -7, System.DateTime.Today)
                        strCurrentDateFilter = dateA.Year & Format(dateA.Month, "00") & Format(dateA.Day, "00")
                        strCurrentDateFilter = strDateField & ">=" & strCurrentDateFilter & " AND " & strDateField & "<=" & strSqlToday
                    Case "Last 7 to Next 7 Days"
                        dateA = DateAdd("D", -7, System.DateTime.Today)
                        dateB = DateAdd("D", 7, System.DateTime.Today)
                        strCurrentDateFilter = dateA.Year & Format(dateA.Month, "00") & Format(dateA.Day, "00")
                        ' strSqlToday is reused here as the upper bound, seven days ahead, so the
                        ' shared range line below ends in the future.
                        strSqlToday = dateB.Year & Format(dateB.Month, "00") & Format(dateB.Day, "00")
                        strCurrentDateFilter = strDateField & ">=" & strCurrentDateFilter & " AND " & strDateField & "<=" & strSqlToday
                    Case "Last Week to Date"
                        dateA = DateAdd("w", -1 * DatePart("w", Today), Today)
                        strCurrentDateFilter = dateA.Year & Format(dateA.Month, "00") & Format(dateA.Day, "00")
                        ' Starts at the previous week's Sunday, as in "Last Week", but ends today
                        ' instead of on that Saturday.
                        strCurrentDateFilter = strDateField & ">=" & DateAdd("D", -6, dateA).Year & Format(DateAdd("D", -6, dateA).Month, "00") & Format(DateAdd("D", -6, dateA).Day, "00") & " AND " & strDateField & "<=" & strSqlToday
                    Case "Last Month"
                        ' Subtracting the day of the month gives the last day of the previous
                        ' month. 6 March 2024 becomes 29 February 2024, so the range is 20240201
                        ' to 20240229.
                        dateA = DateAdd("d", -1 * DatePart("d", Today), Today)
                        strCurrentDateFilter = dateA.Year & Format(dateA.Month, "00") & Format(dateA.Day, "00")
                        strCurrentDateFilter = strDateField & ">=" & dateA.Year & Format(dateA.Month, "00") & "01 AND " & strDateField & "<=" & strCurrentDateFilter
                    Case "Last 30 Days"
                        dateA = DateAdd("D", -30, System.DateTime.Today)
                        strCurrentDateFilter = dateA.Year & Format(dateA.Month, "00") & Format(dateA.Day, "00")
                        strCurrentDateFilter = strDateField & ">=" & strCurrentDateFilter & " AND " & strDateField & "<=" & strSqlToday
                    Case "Last 30 to Next 30 Days"
                        dateA = DateAdd("D", -30, System.DateTime.Today)
                        dateB = DateAdd("D", 30, System.DateTime.Today)
                        strCurrentDateFilter = dateA.Year & Format(dateA.Month, "00") & Format(dateA.Day, "00")
                        ' As in "Last 7 to Next 7 Days", the upper bound is moved thirty days
                        ' ahead.
                        strSqlToday = dateB.Year & Format(dateB.Month, "00") & Format(dateB.Day, "00")
                        strCurrentDateFilter = strDateField & ">=" & strCurrentDateFilter & " AND " & strDateField & "<=" & strSqlToday
                    Case "Last Month to Date"
                        ' Only the year and month of this date are used; the day is forced to 01.
                        ' 31 March 2024 gives 29 February, so the start is 20240201.
                        dateA = DateAdd("m", -1, System.DateTime.Today)
                        strCurrentDateFilter = strDateField & ">=" & dateA.Year & Format(dateA.Month, "00") & "01 AND " & strDateField & "<=" & strSqlToday
                    Case "Last Quarter"
                        ' Index of the previous quarter, which is 0 when today is in the first
                        ' quarter.
                        intDayA = ((System.DateTime.Today.Month - 1) \ 3 + 1) - 1
                        ' Adding 3*q-3 months to 1 January gives the previous quarter's first day.
                        ' In May q is 1, giving 1 January. In February q is 0, so -3 months gives
                        ' 1 October of last year.
                        dateA = New Date(System.DateTime.Today.Year, 1, 1).AddMonths((3 * intDayA) - 3)
                        dateB = New Date(dateA.Year, dateA.Month + 2, 1)
                        dateB = dateB.AddMonths(1)
                        ' The end date is the month two after the start, moved forward one month
                        ' and back one day. A start of 1 October gives 1 December, then 1 January,
                        ' then 31 December.
                        dateB = dateB.AddDays(-1)
                        strCurrentDateFilter = strDateField & ">=" & dateA.Year & Format(dateA.Month, "00") & Format(dateA.Day, "00") & " AND " & strDateField & "<=" & dateB.Year & Format(dateB.Month, "00") & Format(dateB.Day, "00")
                    Case "Last Quarter to Date"
                        intDayA = ((System.DateTime.Today.Month - 1) \ 3 + 1) - 1
                        dateA = New Date(System.DateTime.Today.Year, 1, 1).AddMonths((3 * intDayA) - 3)
                        ' Same previous-quarter start as above, but the range ends today.
                        strCurrentDateFilter = strDateField & ">=" & dateA.Year & Format(dateA.Month, "00") & Format(dateA.Day, "00") & " AND " & strDateField & "<=" & strSqlToday
                    Case "Last Year"
                        ' The fiscal year before the current one, which began in strFY_Year.
                        dateA = New Date(CInt(strFY_Year) - 1, intFY_Month, intFY_Day)
                        ' Adding one year and subtracting one day gives the day before the next
                        ' fiscal start; a start of 0701 ends at 0630 the next year.
                        dateB = dateA.AddYears(1).AddDays(-1)
                        strSqlToday = dateB.Year & Format(dateB.Month, "00") & Format(dateB.Day, "00")
                        ' The start uses the computed year with the padded fiscal month and day.
                        ' For example, with strFY_Year 2023 the range starts at 20220701.
                        strCurrentDateFilter = strDateField & ">=" & dateA.Year & strFY_Month & strFY_Day & " AND " & strDateField & "<=" & strSqlToday
                    Case "Last Year to Date"
                        dateA = New Date(CInt(strFY_Year) - 1, intFY_Month, intFY_Day)
                        ' Starts at the previous fiscal year's start and runs through today, so it
                        ' spans more than one fiscal year.
                        strCurrentDateFilter = strDateField & ">=" & dateA.Year & strFY_Month & strFY_Day & " AND " & strDateField & "<=" & strSqlToday
                End Select
            End If

            Return strCurrentDateFilter

        Catch ex As Exception
            ' Callers receive Nothing rather than "" on failure and must tell the two apart.
            Call UpdateLog(ex.Message, "")
            Return Nothing
        End Try
    End Function

#End Region

End Module
