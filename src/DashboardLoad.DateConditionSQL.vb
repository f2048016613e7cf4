' Turns a dashboard period label, or a literal pair of dates, into a SQL WHERE fragment that
' bounds one date column. GetDateConditionSQL picks a date-literal format from the connection
' type. It then works out the period's start and end from today's date and the fiscal year start,
' and writes either a ">= ... AND <=" range or an "=" comparison. EscapeDateLiteral only serves
' the literal-pair path, quoting the pasted dates before they enter the SQL. An unrecognised label
' yields an empty string, while any exception is logged and yields Nothing.
Partial Module DashboardLoad

    ''' <summary>
    ''' The result is a bare condition with no leading WHERE or AND, and strDateField is pasted in
    ''' verbatim as the column expression on both sides of each comparison.
    ''' </summary>
    Public Function GetDateConditionSQL(ByVal strDateCondition As String, ByVal strDateField As String, ByVal strConnectionType As String) As String
        'this function replaces prior dashboard period parameters in the where clause with proper date range statements based on
        'the temp working date in the AddToWhere function (dtFrom & dtTo)

        Try

            Dim strNewWhere, strNewID, strEndID As String
            Dim dtStartDate, dtEndDate As Date
            Dim intMonth, intDay, intYear As Integer
            'default to SQL Server date format
            Dim sqlDateFormat As String = "MM-dd-yyyy"
            Dim strNow As String
            strNewWhere = ""
            'get needed settings
            intMonth = FiscalYearMonth
            intDay = FiscalYearDay
            intYear = Today.Year
            'set the date format according to the type of connection
            If strConnectionType = "SQL Server" Or strConnectionType = "SQL Server 6.5" Then

                sqlDateFormat = "MM-dd-yyyy"

            ElseIf strConnectionType = "MySQL" Or strConnectionType = "DB2" Then

                sqlDateFormat = "yyyy-MM-dd"

            ElseIf strConnectionType = "Oracle" Then

                ' "MMM" writes an abbreviated month name, so the Oracle literal reads like
                ' 05-Mar-2024 rather than a numeric month.
                sqlDateFormat = "dd-MMM-yyyy"

            Else

                sqlDateFormat = "MM-dd-yyyy"

            End If

            'today defaults to last calendar year automatically if it is in the 1st month of the new year
            strNow = Format(Date.Today, sqlDateFormat)

            ' The fiscal year began last calendar year if this month is before the fiscal start
            ' month. For example, with a fiscal start of July 1 and today in March 2024, intYear
            ' is 2023 and "This Year" runs 07-01-2023 to 06-30-2024. The month and day are
            ' compared.
            If Today.Month < intMonth OrElse (Today.Month = intMonth AndAlso Today.Day < intDay) Then intYear = Today.Year - 1
            ' These 1900 and 2100 bounds serve only "All Dates". Because day and month are both 1,
            ' the strings parse to the same date whichever order the culture reads them in.
            dtStartDate = CDate("01-01-1900")
            strNewID = Format(dtStartDate, sqlDateFormat)
            dtEndDate = CDate("01-01-2100")
            strEndID = Format(dtEndDate, sqlDateFormat)
            'look for dates already in the where clause and update them with a correct date condition
            If IsNumeric(Left(strDateCondition, 1)) And strDateCondition <> "2 Days Ago" Then
                ' The first and last ten characters are used as the from and to dates exactly as
                ' written, with no reformatting for the connection type, so the pair must already
                ' be in the format the database expects.
                strNewWhere = strDateField & ">='" & EscapeDateLiteral(Left(strDateCondition, 10), strConnectionType) & "' AND " & strDateField & "<='" & EscapeDateLiteral(Right(strDateCondition, 10), strConnectionType) & "'"

                'It's not a date value from a prior where condition
            Else
                Select Case strDateCondition

                    Case "All Dates"

                        strNewWhere = strDateField & ">='" & strNewID & "' AND " & strDateField & "<='" & strEndID & "'"
                        Return strNewWhere


                    ' "Custom" gets the same single-day filter on today as "Today".
                    Case "Custom"

                        strNewWhere = strDateField & "='" & strNow & "'"
                        Return strNewWhere


                    Case "Today"

                        strNewWhere = strDateField & "='" & strNow & "'"
                        Return strNewWhere


                    Case "This Week"

                        ' DayOfWeek counts Sunday as 0, so the week runs Sunday to Saturday. On a
                        ' Wednesday the 17th this gives the 14th to the 20th.
                        dtStartDate = DateAdd("d", 0 - Today.DayOfWeek, Today)
                        dtEndDate = DateAdd("d", 6 - Today.DayOfWeek, Today)

                        strNewWhere = strDateField & ">='" & Format(dtStartDate, sqlDateFormat) & "' AND " & strDateField & "<='" & Format(dtEndDate, sqlDateFormat) & "'"
                        Return strNewWhere


                    Case "This Week to Date"

                        dtStartDate = DateAdd("d", 0 - Today.DayOfWeek, Today)
                        dtEndDate = DateAdd("d", 6 - Today.DayOfWeek, Today)


                        strNewWhere = strDateField & ">='" & Format(dtStartDate, sqlDateFormat) & "' AND " & strDateField & "<='" & strNow & "'"
                        Return strNewWhere

                    Case "This Month"
                        ' DaysInMonth supplies the last day, so February ends on the 28th or 29th
                        ' as the year requires.
                        dtStartDate = New Date(Today.Year, Today.Month, 1)
                        dtEndDate = New Date(Today.Year, Today.Month, Date.DaysInMonth(Today.Year, Today.Month))
                        strNewWhere = strDateField & ">='" & Format(dtStartDate, sqlDateFormat) & "' AND " & strDateField & "<='" & Format(dtEndDate, sqlDateFormat) & "'"
                        Return strNewWhere


                    Case "This Month to Date"

                        dtStartDate = New Date(Today.Year, Today.Month, 1)
                        dtEndDate = New Date(Today.Year, Today.Month, Date.DaysInMonth(Today.Year, Today.Month))

                        strNewWhere = strDateField & ">='" & Format(dtStartDate, sqlDateFormat) & "' AND " & strDateField & "<='" & strNow & "'"
                        Return strNewWhere


                    Case "This Quarter"
                        Dim dtStartFQ As Date
                        Dim intFQ As Integer
                        ' The quarter number is 1 to 4, and 3*q-2 gives its first month. For
                        ' quarter 2 that is April 1. The end takes June 1, adds one month to reach
                        ' July 1, and steps back a day to June 30.
                        intFQ = DatePart(DateInterval.Quarter, Date.Now)
                        dtStartFQ = New Date(Today.Year, (3 * intFQ) - 2, 1)
                        dtEndDate = New Date(dtStartFQ.Year, (dtStartFQ.Month + 2), 1).AddMonths(1).AddDays(-1)

                        strNewWhere = strDateField & ">='" & Format(dtStartFQ, sqlDateFormat) & "' AND " & strDateField & "<='" & Format(dtEndDate, sqlDateFormat) & "'"
                        Return strNewWhere


                    Case "This Quarter to Date"
                        Dim dtStartFQ As Date
                        Dim intFQ As Integer
                        intFQ = DatePart(DateInterval.Quarter, Date.Now)
                        dtStartFQ = New Date(Today.Year, (3 * intFQ) - 2, 1)
                        dtEndDate = New Date(dtStartFQ.Year, (dtStartFQ.Month + 2), 1).AddMonths(1).AddDays(-1)

                        strNewWhere = strDateField & ">='" & Format(dtStartFQ, sqlDateFormat) & "' AND " & strDateField & "<='" & strNow & "'"
                        Return strNewWhere


                    ' With a fiscal start of January 1, intYear is never moved back, and this
                    ' range is simply the calendar year.
                    Case "This Year"

                        ' A fiscal start such as February 29 makes New Date throw, so these fiscal
                        ' cases then fall to the Catch and return Nothing.
                        dtStartDate = New Date(intYear, intMonth, intDay)
                        dtEndDate = New Date(intYear + 1, intMonth, intDay).AddDays(-1)
                        strNewWhere = strDateField & ">='" & Format(dtStartDate, sqlDateFormat) & "' AND " & strDateField & "<='" & Format(dtEndDate, sqlDateFormat) & "'"
                        Return strNewWhere


                    Case "This Year to Date"


                        dtStartDate = New Date(intYear, intMonth, intDay)
                        dtEndDate = New Date(intYear + 1, intMonth, intDay).AddDays(-1)

                        strNewWhere = strDateField & ">='" & Format(dtStartDate, sqlDateFormat) & "' AND " & strDateField & "<='" & strNow & "'"
                        Return strNewWhere


                    Case "Yesterday"
                        strNewWhere = strDateField & "='" & Format(Today.AddDays(-1), sqlDateFormat) & "'"
                        Return strNewWhere


                    Case "2 Days Ago"
                        strNewWhere = strDateField & "='" & Format(Today.AddDays(-2), sqlDateFormat) & "'"
                        Return strNewWhere


                    Case "Last Week"

                        ' This is "This Week" moved back seven days. On Wednesday the 17th it
                        ' gives Sunday the 7th to Saturday the 13th. The earlier date lands in
                        ' dtEndDate, and it is written as the lower bound.
                        dtEndDate = DateAdd("d", 0 - Today.DayOfWeek, Today).AddDays(-7)
                        dtStartDate = DateAdd("d", 6 - Today.DayOfWeek, Today).AddDays(-7)

                        strNewWhere = strDateField & ">='" & Format(dtEndDate, sqlDateFormat) & "' AND " & strDateField & "<='" & Format(dtStartDate, sqlDateFormat) & "'"
                        Return strNewWhere

                    Case "Last Week Sat to Fri"

                        ' Shifting by eight days gives a Saturday-to-Friday week instead. From
                        ' Wednesday the 17th that is Saturday the 6th to Friday the 12th.
                        dtEndDate = DateAdd("d", 0 - Today.DayOfWeek, Today).AddDays(-8)
                        dtStartDate = DateAdd("d", 6 - Today.DayOfWeek, Today).AddDays(-8)

                        strNewWhere = strDateField & ">='" & Format(dtEndDate, sqlDateFormat) & "' AND " & strDateField & "<='" & Format(dtStartDate, sqlDateFormat) & "'"
                        Return strNewWhere

                    Case "Last 7 Days"
                        ' Going back six days keeps the count inclusive: today plus the six days
                        ' before it make seven days.
                        dtStartDate = DateAdd("d", -6, Date.Today)
                        strNewWhere = strDateField & ">='" & Format(dtStartDate, sqlDateFormat) & "' AND " & strDateField & "<='" & strNow & "'"
                        Return strNewWhere


                    Case "Last 7 to Next 7 Days"
                        dtStartDate = DateAdd("d", -6, Date.Today)
                        dtEndDate = DateAdd("d", 6, Date.Today)
                        strNewWhere = strDateField & ">='" & Format(dtStartDate, sqlDateFormat) & "' AND " & strDateField & "<='" & Format(dtEndDate, sqlDateFormat) & "'"
                        Return strNewWhere

                    Case "Last Week to Date"

                        ' The range starts at last week's Sunday and runs through today, so it
                        ' covers all of last week plus this week so far.
                        dtStartDate = DateAdd("d", 0 - Today.DayOfWeek, Today).AddDays(-7)

                        strNewWhere = strDateField & ">='" & Format(dtStartDate, sqlDateFormat) & "' AND " & strDateField & "<='" & strNow & "'"
                        Return strNewWhere

                    Case "Last Month"

                        ' From March 15 this gives February 1 to the last day of February. In
                        ' January, AddMonths rolls back into December of the previous year.
                        dtStartDate = New Date(Today.Year, Today.Month, 1).AddMonths(-1)
                        dtEndDate = New Date(Today.Year, Today.Month, 1).AddDays(-1)
                        strNewWhere = strDateField & ">='" & Format(dtStartDate, sqlDateFormat) & "' AND " & strDateField & "<='" & Format(dtEndDate, sqlDateFormat) & "'"
                        Return strNewWhere


                    Case "Last 30 Days"
                        ' Going back thirty days with both ends inclusive spans 31 days. Today the
                        ' 31st starts from the 1st of the same month.
                        dtStartDate = DateAdd("D", -30, Date.Today)
                        strNewWhere = strDateField & ">='" & Format(dtStartDate, sqlDateFormat) & "' AND " & strDateField & "<='" & strNow & "'"
                        Return strNewWhere


                    Case "Last 30 to Next 30 Days"
                        dtStartDate = DateAdd("D", -30, Date.Today)
                        dtEndDate = DateAdd("D", 30, Date.Today)
                        strNewWhere = strDateField & ">='" & Format(dtStartDate, sqlDateFormat) & "' AND " & strDateField & "<='" & Format(dtEndDate, sqlDateFormat) & "'"
                        Return strNewWhere

                    Case "Last Month to Date"

                        ' The range runs from the first day of the previous month through today,
                        ' so it spans more than one month.
                        dtStartDate = New Date(Today.Year, Today.Month, 1).AddMonths(-1)

                        strNewWhere = strDateField & ">='" & Format(dtStartDate, sqlDateFormat) & "' AND " & strDateField & "<='" & strNow & "'"
                        Return strNewWhere


                    Case "Last Quarter"

                        'last quarter
                        Dim dtStartFQ As Date
                        Dim intFQ As Integer
                        intFQ = DatePart(DateInterval.Quarter, Date.Now)
                        ' In quarter 1, AddMonths(-3) moves from January 1 to October 1 of the
                        ' prior year, and the end works out as December 31.
                        dtStartFQ = New Date(Date.Today.Year, (3 * intFQ) - 2, 1).AddMonths(-3)
                        dtEndDate = New Date(dtStartFQ.Year, (dtStartFQ.Month + 2), 1).AddMonths(1).AddDays(-1)
                        strNewWhere = strDateField & ">='" & Format(dtStartFQ, sqlDateFormat) & "' AND " & strDateField & "<='" & Format(dtEndDate, sqlDateFormat) & "'"
                        Return strNewWhere

                    Case "Last Quarter to Date"

                        'last quarter to date
                        Dim dtStartFQ As Date
                        Dim intFQ As Integer
                        intFQ = DatePart(DateInterval.Quarter, Date.Now)
                        ' The range starts at the previous quarter's first day and runs through
                        ' today, covering that quarter plus the current one so far.
                        dtStartFQ = New Date(Date.Today.Year, (3 * intFQ) - 2, 1).AddMonths(-3)

                        strNewWhere = strDateField & ">='" & Format(dtStartFQ, sqlDateFormat) & "' AND " & strDateField & "<='" & strNow & "'"
                        Return strNewWhere

                    Case "Last Year"
                        ' This takes the fiscal year before the current one, so it starts one year
                        ' before "This Year".
                        dtStartDate = New Date(intYear - 1, intMonth, intDay)

                        ' One year after the start, less one day, gives the inclusive end. For example,
                        ' 07-01-2022 runs to 06-30-2023. A leap year keeps its extra day.
                        dtEndDate = dtStartDate.AddYears(1).AddDays(-1)
                        strNewWhere = strDateField & ">='" & Format(dtStartDate, sqlDateFormat) & "' AND " & strDateField & "<='" & Format(dtEndDate, sqlDateFormat) & "'"
                        Return strNewWhere


                    Case "Last Year to Date"

                        ' As in "Last Year", this starts at the previous fiscal year's start.
                        dtStartDate = New Date(intYear - 1, intMonth, intDay)
                        ' Reusing strNewID overwrites the 1900 default, which is safe here because
                        ' this case returns at once.
                        strNewID = Format(dtStartDate, sqlDateFormat)
                        strNewWhere = strDateField & ">='" & strNewID & "' AND " & strDateField & "<='" & strNow & "'"
                        Return strNewWhere

                End Select

            End If

            ' Only the literal date-pair path and unmatched labels reach this point, since every
            ' matched Case returns earlier.
            Return strNewWhere

        Catch ex As Exception
            ' Callers see two different failure values: Nothing after an exception, and an empty
            ' string for an unknown label.
            UpdateLog(ex.Message, "")
            Return Nothing
        End Try


    End Function

    ''' <summary>
    ''' A Nothing input becomes an empty string. Single quotes are doubled so the value stays inside
    ''' its quoted literal. MySQL also reads a backslash as an escape inside string literals, so
    ''' backslashes are doubled for that connection only.
    ''' </summary>
    Private Function EscapeDateLiteral(ByVal strValue As String, ByVal strConnectionType As String) As String
        If strValue Is Nothing Then Return ""
        If strConnectionType = "MySQL" Then
            strValue = strValue.Replace("\", "\\")
        End If
        Return strValue.Replace("'", "''")
    End Function

End Module
