' Helpers for the dashboard: they turn a named date-range choice into one from/to pair based on
' today and the configured fiscal year start, list the columns of a dashboard data source, space
' out run-together column names, show or close forms by name, pick a MAC address, and restore the
' Dashboard window's bounds from the registry. Every method catches its own exceptions and writes
' the message to Log.UpdateLog; the functions then return Nothing or False. GetColumnNameList is
' the only method here that writes shared module state, appending to _ColumnList on each call.
Imports System.Collections.Generic
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports System.Data

Partial Module DashboardLoad

    ''' <summary>
    ''' Returns a one-element list; on any exception it returns Nothing, so callers must check for
    ''' it. An unrecognised condition leaves both ends at today, the same result as "Custom" and
    ''' "Today".
    ''' </summary>
    Public Function GetCustomDateRange(ByVal strDateCondition As String) As List(Of CustomDateRange)
        Try
            Dim lstDateRange As New List(Of CustomDateRange)
            Dim DateTo As DateTime
            Dim DateFrom As DateTime
            Dim dTempDate As DateTime
            Dim date2 As DateTime
            Dim date1 As DateTime
            ' Each bound is formatted to this pattern and assigned back into a DateTime, which
            ' drops the time of day so every bound falls at midnight.
            Dim strFormat As String = "MM-dd-yyyy"
            Dim strDateOld As String
            Dim strDateNew As String
            Dim strDateEnd As String
            Dim intMonth As Integer = iGuide.Configuration.FiscalYearMonth
            Dim intDay As Integer = iGuide.Configuration.FiscalYearDay
            Dim intYear As Integer = Today.Year


            DateFrom = Today
            DateTo = Today
            strFormat = "MM-dd-yyyy"
            strDateNew = Format(System.DateTime.Today, strFormat)
            ' The fiscal year that contains today began last calendar year when today is before
            ' the fiscal start month and day. With fiscal month 7 and today in month 3, intYear is
            ' last year.
            If Today.Month < intMonth OrElse (Today.Month = intMonth AndAlso Today.Day < intDay) Then intYear = Today.Year - 1


            ' The "All Dates" range runs from 01-01-1900 to 01-01-2100.
            dTempDate = CDate("01-01-1900")
            strDateOld = Format(dTempDate, strFormat)

            dTempDate = CDate("01-01-2100")
            strDateEnd = Format(dTempDate, strFormat)

            Select Case strDateCondition

                Case "All Dates"
                    DateFrom = strDateOld
                    DateTo = strDateEnd

                Case "Custom"
                    DateTo = strDateNew
                    DateFrom = strDateNew


                Case "Today"
                    DateFrom = strDateNew
                    DateTo = strDateNew

                Case "Yesterday"
                    DateFrom = Format(Today.AddDays(-1), strFormat)
                    DateTo = Format(Today.AddDays(-1), strFormat)


                Case "2 Days Ago"
                    DateFrom = Format(Today.AddDays(-2), strFormat)
                    DateTo = Format(Today.AddDays(-2), strFormat)

                Case "This Week"
                    ' DayOfWeek counts Sunday as 0, so weeks run Sunday to Saturday; on a
                    ' Wednesday (3), date1 is today minus 3 and date2 is today plus 3.
                    date1 = DateAdd("d", 0 - Today.DayOfWeek, Today)
                    date2 = DateAdd("d", 6 - Today.DayOfWeek, Today)
                    DateFrom = Format(date1, strFormat)
                    DateTo = Format(date2, strFormat)

                Case "This Month"
                    date1 = New DateTime(Today.Year, Today.Month, 1)
                    date2 = New DateTime(Today.Year, Today.Month, DateTime.DaysInMonth(Today.Year, Today.Month))
                    DateFrom = Format(date1, strFormat)
                    DateTo = Format(date2, strFormat)

                Case "This Quarter"
                    Dim intQuarter As Integer
                    intQuarter = DatePart(DateInterval.Quarter, System.DateTime.Now)
                    ' A quarter q starts in month 3q-2, so quarter 2 runs from 04-01 to 06-30, the
                    ' last day being one day before the month after the quarter's third month.
                    dTempDate = New DateTime(Today.Year, 3 * intQuarter - 2, 1)
                    date1 = New DateTime(dTempDate.Year, dTempDate.Month + 2, 1)
                    date2 = date1.AddMonths(1).AddDays(-1)
                    DateFrom = Format(dTempDate, strFormat)
                    DateTo = Format(date2, strFormat)



                Case "This Year"
                    ' Spans the fiscal year that contains today: with fiscal start 7/1 and today
                    ' 03-15-2024, intYear is 2023 and the range is 07-01-2023 to 06-30-2024.
                    DateFrom = New DateTime(intYear, intMonth, intDay)
                    dTempDate = New DateTime(intYear + 1, intMonth, intDay)
                    DateTo = dTempDate.AddDays(-1)
                    DateFrom = Format(DateFrom, strFormat)
                    DateTo = Format(DateTo, strFormat)

                Case "Last Week"
                    ' Steps this week's Sunday and Saturday back 7 days to get the previous
                    ' Sunday-to-Saturday week.
                    date2 = DateAdd("d", 0 - Today.DayOfWeek, Today)
                    date1 = date2.AddDays(-7)
                    date2 = DateAdd("d", 6 - Today.DayOfWeek, Today)
                    dTempDate = date2.AddDays(-7)
                    DateFrom = Format(date1, strFormat)
                    DateTo = Format(dTempDate, strFormat)

                Case "Last Week Sat to Fri"
                    date2 = DateAdd("d", 0 - Today.DayOfWeek, Today)
                    ' Stepping back 8 days instead of 7 turns this Sunday into the Saturday nine
                    ' days before this Saturday, and this Saturday into the Friday before this
                    ' Sunday, giving a Saturday-to-Friday week.
                    date1 = date2.AddDays(-8)
                    date2 = DateAdd("d", 6 - Today.DayOfWeek, Today)
                    dTempDate = date2.AddDays(-8)
                    DateFrom = Format(date1, strFormat)
                    DateTo = Format(dTempDate, strFormat)

                Case "Last 7 Days"
                    ' Seven days counting today: today minus 6 through today.
                    dTempDate = DateAdd("d", -6, System.DateTime.Today)
                    DateFrom = Format(dTempDate, strFormat)
                    DateTo = strDateNew

                Case "Last 7 to Next 7 Days"
                    dTempDate = DateAdd("d", -6, System.DateTime.Today)
                    date1 = DateAdd("d", 6, System.DateTime.Today)
                    DateFrom = Format(dTempDate, strFormat)
                    DateTo = Format(date1, strFormat)


                Case "Last Week to Date"
                    ' Starts at the Sunday of the previous week and ends today.
                    date2 = DateAdd("d", 0 - Today.DayOfWeek, Today)
                    date1 = date2.AddDays(-7)
                    DateFrom = Format(date1, strFormat)
                    DateTo = strDateNew

                Case "Last Month"
                    date2 = New DateTime(Today.Year, Today.Month, 1)
                    ' AddMonths carries across the year, so in January the range is December 1
                    ' through December 31 of the previous year.
                    date1 = date2.AddMonths(-1)
                    date2 = New DateTime(Today.Year, Today.Month, 1)
                    dTempDate = date2.AddDays(-1)
                    DateFrom = Format(date1, strFormat)
                    DateTo = Format(dTempDate, strFormat)

                Case "Last 30 Days"
                    ' Today minus 30 through today, which is 31 days counting both ends.
                    dTempDate = DateAdd("D", -30, System.DateTime.Today)
                    DateFrom = Format(dTempDate, strFormat)
                    DateTo = strDateNew

                Case "Last 30 to Next 30 Days"
                    dTempDate = DateAdd("D", -30, System.DateTime.Today)
                    date1 = DateAdd("D", 30, System.DateTime.Today)
                    DateFrom = Format(dTempDate, strFormat)
                    DateTo = Format(date1, strFormat)

                Case "Last Month to Date"
                    date2 = New DateTime(Today.Year, Today.Month, 1)
                    ' Starts on the first of the previous month and ends today.
                    date1 = date2.AddMonths(-1)
                    DateFrom = Format(date1, strFormat)
                    DateTo = strDateNew


                Case "Last Quarter"
                    Dim intQuarter As Integer
                    intQuarter = DatePart(DateInterval.Quarter, System.DateTime.Now)
                    Dim dtQuarterEndDate As DateTime
                    Dim dtQuarterNewDate As DateTime

                    ' Subtracting 3 months from the current quarter's start crosses the year
                    ' boundary, so in quarter 1 the range is 10-01 through 12-31 of the previous
                    ' year.
                    dtQuarterNewDate = New DateTime(System.DateTime.Today.Year, 3 * intQuarter - 2, 1).AddMonths(-3)
                    ' The start month is 1, 4, 7 or 10, so adding 2 never passes 12.
                    dtQuarterEndDate = New DateTime(dtQuarterNewDate.Year, dtQuarterNewDate.Month + 2, 1).AddMonths(1).AddDays(-1)
                    DateFrom = Format(dtQuarterNewDate, strFormat)
                    DateTo = Format(dtQuarterEndDate, strFormat)

                Case "Last Quarter to Date"
                    Dim intQuarter As Integer
                    intQuarter = DatePart(DateInterval.Quarter, System.DateTime.Now)
                    Dim dtQuarterNewDate As DateTime

                    dtQuarterNewDate = New DateTime(System.DateTime.Today.Year, 3 * intQuarter - 2, 1).AddMonths(-3)
                    DateFrom = Format(dtQuarterNewDate, strFormat)
                    DateTo = strDateNew

                Case "Last Year"
                    ' The fiscal year before the one that contains today.
                    dTempDate = New Date(intYear - 1, intMonth, intDay)
                    ' The end is the day before the next fiscal start, so from 7-1 it is 6-30.
                    date1 = dTempDate.AddYears(1).AddDays(-1)
                    DateFrom = Format(dTempDate, strFormat)
                    DateTo = Format(date1, strFormat)

                Case "Last Year to Date"
                    Dim strDateStart As String
                    ' As in "Last Year", the start is the previous fiscal year's start.
                    dTempDate = New Date(intYear - 1, intMonth, intDay)
                    strDateStart = Format(dTempDate, strFormat)
                    DateFrom = strDateStart
                    DateTo = strDateNew

            End Select

            ' Both bounds reach CustomDateRange as strings made by CStr from the DateTime values.
            lstDateRange.Add(New CustomDateRange(CStr(DateFrom), CStr(DateTo)))
            Return lstDateRange

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the ToString text of each column of the data the source returns, in column order;
    ''' Nothing if anything fails.
    ''' </summary>
    Public Function GetColumns(ByVal strDataSource As String, _
                                ByVal strConnection As String) As List(Of String)
        Try
            Dim sqlcndatabase As New DataSet
            Dim tblrow As Object
            Dim dtbData As New DataTable
            Dim lstColumn As New List(Of String)
            ' Opens the connection data from "tblSMDashboardConnection", which GetDashboardData
            ' uses to reach the source named by strDataSource and strConnection.
            sqlcndatabase = DashboardData.DashboardDatabaseOpen("tblSMDashboardConnection", "")
            dtbData = DashboardData.GetDashboardData(sqlcndatabase, strDataSource, strConnection, 1, "", True)
            For Each tblrow In dtbData.Columns
                lstColumn.Add(tblrow.ToString)
            Next
            Return lstColumn
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Like GetColumns but passes "XDBC" and pairs each column's text with its data type's full
    ''' name, such as "System.String".
    ''' </summary>
    Public Function GetColumnNameList(ByVal strDataSource As String, _
                                    ByVal strConnection As String) As List(Of ColumnList)
        Try
            Dim sqlcndatabase As New DataSet
            Dim tblrow As Object
            Dim dtbData As New DataTable
            Dim strColumnDataType As String
            Dim lstColumnList As New List(Of ColumnList)
            sqlcndatabase = DashboardData.DashboardDatabaseOpen("tblSMDashboardConnection", "")
            dtbData = DashboardData.GetDashboardData(sqlcndatabase, strDataSource, strConnection, 1, "XDBC", True)
            ' tblrow is Object, so DataType is reached by late binding.
            For Each tblrow In dtbData.Columns
                strColumnDataType = tblrow.DataType.ToString
                lstColumnList.Add(New ColumnList(tblrow.ToString, tblrow.DataType.ToString))
                ' Each pair also goes into the module-level _ColumnList, so repeated calls keep
                ' adding entries there, while the returned list holds only this call's columns.
                _ColumnList.Add(New ColumnList(tblrow.ToString, tblrow.DataType.ToString))
            Next
            Return lstColumnList
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Puts a space before an uppercase A to Z that follows any character other than an uppercase
    ''' letter or a space: "orderDate" gives "order Date" and "OrderID" gives "Order ID". With
    ''' intRemoveLeading 3, "cswFirstName" becomes "First Name".
    ''' </summary>
    Public Function cswParseColumnName(ByVal strField As String, Optional ByVal intRemoveLeading As Integer = 0) As String
        Dim i As Integer = 0
        Dim strCharacter As String = ""
        Dim strNewFieldName As String = ""
        Dim intSpace As Boolean = False
        Try
            'Handle Column Name
            strField = strField.Remove(0, intRemoveLeading)
            ' An empty name skips the loop and returns "". A count larger than the name makes
            ' Remove throw, so the Catch returns Nothing.
            For i = 1 To Len(strField)
                strCharacter = Mid(strField, i, 1)
                ' ASCII codes 65 to 90 are the letters A to Z.
                If Asc(strCharacter) > 64 And Asc(strCharacter) < 91 Then
                    If intSpace = True Then
                        strNewFieldName = strNewFieldName & " " & strCharacter
                        intSpace = False
                    Else
                        strNewFieldName = strNewFieldName & strCharacter
                    End If
                ElseIf strCharacter = " " Then
                    strNewFieldName = strNewFieldName & strCharacter
                    intSpace = False
                Else
                    strNewFieldName = strNewFieldName & strCharacter
                    ' Digits, lowercase letters and punctuation all arm the space flag for the
                    ' next uppercase letter.
                    intSpace = True
                End If
            Next i

            Return strNewFieldName
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Forms are matched by Name, not by instance. A match is brought to the front and frm itself
    ''' is not shown. With blnCloseForm True, the first match is closed and True is returned; with
    ''' no match, frm is shown even when blnCloseForm is True.
    ''' </summary>
    Public Function OpenForm(ByVal frm As Form, _
                            Optional ByVal blnCloseForm As Boolean = False, _
                            Optional ByVal blnTopMost As Boolean = False) As Boolean
        Try
            Dim blnFormOpen As Boolean = False
            blnTopMost = False
            For Each frmOpen As Form In My.Application.OpenForms
                If frmOpen.Name = frm.Name Then
                    If blnCloseForm = False Then
                        blnFormOpen = True
                        frmOpen.BringToFront()
                    Else
                        frmOpen.Close()
                        ' Returning right away stops the loop after Close, so it does not go on
                        ' walking OpenForms once a form has left it.
                        Return True
                    End If
                End If
            Next

            If blnFormOpen = False Then
                frm.Show()
                frm.TopMost = blnTopMost
            End If
            Return False
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the first interface, in the order GetAllNetworkInterfaces gives them, whose physical
    ''' address string is not empty, for example twelve hex digits with no separators. It returns
    ''' Nothing when there is no such interface or on error.
    ''' </summary>
    Public Function GetMacAddress() As String
        Try
            Dim n As System.Net.NetworkInformation.NetworkInterface = Nothing
            Dim strMacAddress As String = ""
            Dim i As Integer
            Dim ary() As System.Net.NetworkInformation.NetworkInterface = _
                System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
            For i = 0 To ary.Length - 1
                n = ary(i)
                strMacAddress = n.GetPhysicalAddress.ToString
                If strMacAddress <> "" Then
                    n = Nothing
                    Return strMacAddress
                End If
            Next
            Return Nothing
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sets the Dashboard window's size and position from HKCU values, so the window keeps its
    ''' bounds between runs.
    ''' </summary>
    Public Sub DashboardSizeGet()
        Try
            Dim dbkeyDash As Microsoft.Win32.RegistryKey
            Dim intTop As Integer
            Dim intLeft As Integer
            Dim intWidth As Integer
            Dim intHeight As Integer
            dbkeyDash = My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE\VB and VBA Program Settings\SDB Trial", True)
            If dbkeyDash Is Nothing = True Then
                ' On first run the key is created and seeded with the Dashboard's current bounds,
                ' so reading them back below leaves the window as it is.
                My.Computer.Registry.CurrentUser.CreateSubKey("SOFTWARE\VB and VBA Program Settings\SDB Trial")
                dbkeyDash = My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE\VB and VBA Program Settings\SDB Trial", True)
                ' SetValue stores these Integer bounds as DWORD values, which CInt reads back
                ' unchanged.
                dbkeyDash.SetValue("DashboardWidth", Dashboard.Width)
                dbkeyDash.SetValue("DashboardHeight", Dashboard.Height)
                dbkeyDash.SetValue("DashboardLeft", Dashboard.Left)
                dbkeyDash.SetValue("DashboardTop", Dashboard.Top)
                intWidth = CInt(dbkeyDash.GetValue("DashboardWidth"))
                intHeight = CInt(dbkeyDash.GetValue("DashboardHeight"))
                intLeft = CInt(dbkeyDash.GetValue("DashboardLeft"))
                intTop = CInt(dbkeyDash.GetValue("DashboardTop"))
                Dashboard.Size = New Size(intWidth, intHeight)
                Dashboard.Left = intLeft
                Dashboard.Top = intTop
            Else
                intWidth = CInt(dbkeyDash.GetValue("DashboardWidth"))
                intHeight = CInt(dbkeyDash.GetValue("DashboardHeight"))
                intLeft = CInt(dbkeyDash.GetValue("DashboardLeft"))
                intTop = CInt(dbkeyDash.GetValue("DashboardTop"))
                Dashboard.Size = New Size(intWidth, intHeight)
                Dashboard.Left = intLeft
                Dashboard.Top = intTop
            End If
            ' Close is reached on both branches; an exception before it skips the Close and goes
            ' straight to the Catch.
            dbkeyDash.Close()
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

End Module
