''' <summary>
''' Builds SQL filter fragments and moves single dashboard reports into and out of standalone report
''' files. BuildWhereClause turns one saved filter row into a parenthesised predicate followed by
''' its join keyword. FilterConditionList supplies, per data type, the condition names that
''' BuildWhereClause recognises. ExportReport copies the current user's report row and its filter
''' rows from the dataset returned by DashboardData.ReportDatabaseOpen into a new Jet database file
''' with the .drp extension. ImportReport reads such a file back into that dataset under a new name,
''' group and connection, then passes it to DashboardData.ReportDatabaseSave. Failures are written
''' with UpdateLog and turned into Nothing, or into "Error" for ImportReport.
''' </summary>
Module Reports

    Public _gblnAddNewReport As Boolean
    Public _gstrReport As String = ""
    Public _gstrSelectedReport As String = ""

    ''' <summary>
    ''' Returns one fragment shaped like "(column OP value) JOIN " with a trailing join word and
    ''' space, so a caller that concatenates fragments must trim the last join itself. For example,
    ''' column Name, condition "Starts With", criteria O'Brien and join "and" give "(Name LIKE
    ''' 'O''Brien%') AND ". Single quotes in criteria are doubled in every branch that quotes them.
    ''' </summary>
    Public Function BuildWhereClause(ByVal strConnectionType As String, ByVal strColumnName As String, ByVal strDataType As String, _
                                     ByVal strCondition As String, ByVal strCriteria1 As String, ByVal strCriteria2 As String, _
                                     ByVal strJoin As String) As String
        Dim strSQL As String = ""

        ' Evaluate for Standard SQL 
        Dim strWildCard As String = "%"
        ' strJoin must not be Nothing, because this call runs before the Try block and an
        ' exception here reaches the caller instead of being logged.
        strJoin = strJoin.ToUpper()

        Try
            ' Get the data and build the where clause by DataType, ReportType(XDBC or Other), then by Condition
            ' Text fields
            If strCondition = "Like" Or strCondition = "Not Like" Then ''<-- Evaluate criteria for LIKE condition, then string is build to Pass to AccessData Class
                strCondition = strCondition.ToUpper()
                ' Like and Not Like wrap the criteria in the wildcard on both sides, so "ab" with
                ' join "OR" becomes "(Col LIKE '%ab%') OR ".
                strSQL = strSQL & "(" & strColumnName & " " & strCondition & " '" & strWildCard & Replace(strCriteria1, "'", "''") & strWildCard & "') " & strJoin & " "
            ElseIf strCondition = "Starts With" Then ''<-- Evaluate criteria for STARTS WITH condition, then string is build to Pass to AccessData Class
                strCondition = strCondition.ToUpper()
                strSQL = strSQL & "(" & strColumnName & " LIKE '" & Replace(strCriteria1, "'", "''") & strWildCard & "') " & strJoin & " "
            ElseIf strCondition = "Ends With" Then ''<-- Evaluate criteria for ENDS WITH condition, then string is build to Pass to AccessData Class
                strCondition = strCondition.ToUpper()
                strSQL = strSQL & "(" & strColumnName & " LIKE '" & strWildCard & Replace(strCriteria1, "'", "''") & "') " & strJoin & " "
            ElseIf strCondition = "Between" Then ''<-- Evaluate criteria for BETWEEN condition, then string is build to Pass to AccessData Class
                strCondition = strCondition.ToUpper()
                ' Both bounds are quoted as string literals whatever strDataType says, and
                ' strCriteria2 is only read in this branch and in the Custom date branches.
                strSQL = strSQL & "(" & strColumnName & " " & strCondition & " '" & Replace(strCriteria1, "'", "''") & "' AND '" & Replace(strCriteria2, "'", "''") & "') " & strJoin & " "
            ElseIf strCondition = "=" Or strCondition = ">" Or strCondition = ">=" Or strCondition = "<" Or strCondition = "<=" Or strCondition = "<>" Then
                ''<-- Evaluate criteria for numeric operators condition, then string is build to Pass to AccessData Class
                strCondition = strCondition.ToUpper()
                If strDataType = "Boolean" Then ''<-- If DataType is Boolean, then criteria is evaluated always as a 1 for True and 0 for False
                    strCriteria1 = strCriteria1.ToUpper()
                    ' Any upper-cased criteria containing YES, TRUE, 1 or ON compares against 1
                    ' and anything else against 0. For example, "Yes" with "=" gives "(Col = 1)",
                    ' and "Off" gives "(Col = 0)".
                    If strCriteria1.Contains("YES") Or strCriteria1.Contains("TRUE") Or strCriteria1.Contains("1") Or strCriteria1.Contains("ON") Then
                        strSQL = strSQL & "(" & strColumnName & " " & strCondition & " 1) " & strJoin & " "
                    Else
                        strSQL = strSQL & "(" & strColumnName & " " & strCondition & " 0) " & strJoin & " "
                    End If
                Else
                    ' Non-Boolean comparisons always quote the criteria, including numeric
                    ' columns.
                    strSQL = strSQL & "(" & strColumnName & " " & strCondition & " '" & Replace(strCriteria1, "'", "''") & "') " & strJoin & " "
                End If
            ElseIf strConnectionType = "XDBC" Then
                If strCondition = "Custom" Then
                    ' Custom ranges are passed on as the single string "criteria1 to criteria2".
                    ' The returned expression is wrapped in parentheses like the other branches.
                    strSQL = strSQL & "(" & DashboardLoad.GetDateConditionXDBC(strCriteria1 & " to " & strCriteria2, strColumnName, strConnectionType) & ") " & strJoin & " "
                Else
                    strSQL = strSQL & "(" & DashboardLoad.GetDateConditionXDBC(strCondition, strColumnName, strConnectionType) & ") " & strJoin & " "
                End If
            Else
                'DATE FIELD
                If strCondition = "Custom" Then
                    strSQL = strSQL & "(" & DashboardLoad.BuildDateCondition(strCriteria1 & " to " & strCriteria2, strColumnName, strConnectionType) & ") " & strJoin & " "
                Else
                    strSQL = strSQL & "(" & DashboardLoad.BuildDateCondition(strCondition, strColumnName, strConnectionType) & ") " & strJoin & " "
                End If
            End If

            Return strSQL

        Catch ex As Exception
            UpdateLog(ex.Message, "")
            ' Callers get Nothing rather than an empty string on failure and must check for it
            ' before concatenating.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Maps a type name, either a .NET type name or a friendly name such as "Text" or "Number", to
    ''' the condition names offered for filtering. Each name returned has a matching branch in
    ''' BuildWhereClause or, for dates, is handed to the DashboardLoad date helpers. A type matched
    ''' by no case yields an empty list, not Nothing.
    ''' </summary>
    Public Function FilterConditionList(ByVal strType As String) As List(Of String)

        Dim strList As New List(Of String)
        Try
            Select Case strType
                Case "Text", "String", "Char"
                    ' Text types get the comparison operators plus the LIKE-based conditions,
                    ' which BuildWhereClause wraps with "%".
                    strList.AddRange(New String() {"=", ">", ">=", "<", "<=", "<>", _
                                                   "Like", "Not Like", "Starts With", "Ends With", "Between"})
                Case "Number", "Int16", "Int32", "Int64", "Integer", "Decimal", "Double", "Single", "Byte"
                    strList.AddRange(New String() {"=", ">", ">=", "<", "<=", "<>", "Between"})
                Case "Boolean"
                    ' Boolean only offers = and <>, matching BuildWhereClause's 1/0 translation.
                    strList.AddRange(New String() {"=", "<>"})
                Case Else
                    ' Date types sit under Case Else, so any other unmatched type falls through
                    ' with the list still empty.
                    If strType = "Date" OrElse strType = "DateTime" Then
                        strList.AddRange(New String() {"All Dates", "Custom", "Today", "This Week", "This Week to Date", _
                                                       "This Month", "This Month to Date", "This Quarter", "This Quarter to Date", _
                                                       "This Year", "This Year to Date", "Yesterday", "2 Days Ago", "Last Week", _
                                                       "Last Week Sat to Fri", "Last 7 Days", "Last 7 to Next 7 Days", "Last Week to Date", _
                                                       "Last Month", "Last 30 Days", "Last 30 to Next 30 Days", "Last Month to Date", _
                                                       "Last Quarter", "Last Quarter to Date", "Last Year", "Last Year to Date"})
                    End If
            End Select

            Return strList

        Catch ex As Exception
            UpdateLog(ex.Message, "")
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns the full path of the written .drp file. It returns Nothing when the dialog is
    ''' cancelled, when an existing file cannot be deleted, when table creation fails, or on any
    ''' logged exception. The steps run in a fixed order: pick the path, remove any old file, create
    ''' the database and both tables, copy the report row, then copy the filter rows.
    ''' </summary>
    Public Function ExportReport(ByVal strReportName As String, Optional ByVal ShowDialog As Boolean = True) As String
        Try

            Dim strImportFile As String = ""

            ' Without the dialog, the file goes straight into the application folder as the report
            ' name plus ".drp", replacing any file already there.
            If ShowDialog = True Then
                Dim FileDlg As New SaveFileDialog

                FileDlg.Title = "Export Dashboard Report"
                FileDlg.Filter = "iGuide Report (*.drp)|*.drp|All files (*.*)|*.*"
                FileDlg.FilterIndex = 1
                FileDlg.RestoreDirectory = True
                FileDlg.InitialDirectory = My.Application.Info.DirectoryPath
                FileDlg.FileName = strReportName

                If FileDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    strImportFile = FileDlg.FileName
                Else
                    ' Exit Function in a String function returns Nothing, which is how a cancelled
                    ' dialog is signalled.
                    Exit Function
                End If
            Else
                strImportFile = My.Application.Info.DirectoryPath & "\" & strReportName & ".drp"
            End If

            ' The old file is deleted first so that DashboardDatabaseCreate starts from an empty
            ' file. A delete failure, such as a locked file, stops the export with a message.
            If IO.File.Exists(strImportFile) Then
                Try
                    IO.File.Delete(strImportFile)
                Catch ex As Exception
                    Beep()
                    MsgBox("A file already exists with this name.  Please delete this file or give the export a different filename.", MsgBoxStyle.Information, "Duplicate Filename")
                    Exit Function
                End Try

            End If

            Dim brdsDashboarddb As New System.Data.DataSet
            Dim brdsNewDatabase As New System.Data.DataSet
            Dim brdsWorkSpace As New System.Data.DataSet

            Dim brdtReport As New System.Data.DataTable
            Dim brdtFilters As New System.Data.DataTable
            Dim brdtColumns As New System.Data.DataTable
            Dim brdtNewFilters As New System.Data.DataTable

            Dim objOleConnection As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strImportFile)
            Dim objOleCommand As OleDbCommand = objOleConnection.CreateCommand
            Dim builder As New System.Text.StringBuilder

            ' The two tables are only created when DashboardDatabaseCreate reports success. The
            ' SELECTs below rely on these tables existing in the file.
            If AccessData.DashboardDatabaseCreate(strImportFile) = True Then
                objOleConnection.Open()
                Try
                    'Create the Report Definition data table
                    builder.Length = 0
                    ' The report table has no strUserName column, so an exported file carries no
                    ' owner, and ImportReport stamps the importing user instead. strReportName is
                    ' the primary key, so the file can hold each name once.
                    builder.Append("CREATE TABLE tblSMReport (")
                    builder.Append("strReportName NVARCHAR(50), ")
                    builder.Append("strDescription NVARCHAR(255), ")
                    builder.Append("strReportType NVARCHAR(25), ")
                    builder.Append("strGroup NVARCHAR(35), ")
                    builder.Append("strConnectionName NVARCHAR(25), ")
                    builder.Append("strDataSource TEXT, ")
                    builder.Append("oleReport OLEOBJECT, ")
                    builder.Append("dtmDateModified DATETIME, ")
                    builder.Append("strSize NVARCHAR(20), ")
                    builder.Append("intSort SMALLINT, ")
                    builder.Append("intID COUNTER, ")
                    builder.Append("CONSTRAINT [pk_strReportName] PRIMARY KEY (strReportName))")

                    objOleCommand.CommandText = builder.ToString()
                    objOleCommand.ExecuteNonQuery()

                    'Create the Report Filter data table
                    builder.Length = 0
                    ' Filter rows are keyed by the autonumber intID, because one report can own
                    ' many filter rows with the same strReportName.
                    builder.Append("CREATE TABLE tblSMReportFilter (")
                    builder.Append("strReportName NVARCHAR(50), ")
                    builder.Append("strColumn NVARCHAR(50), ")
                    builder.Append("strDataType NVARCHAR(20), ")
                    builder.Append("strCondition NVARCHAR(40), ")
                    builder.Append("strCriteria NVARCHAR(150), ")
                    builder.Append("strCriteria2 NVARCHAR(150), ")
                    builder.Append("strJoin NVARCHAR(5), ")
                    builder.Append("intSort SMALLINT, ")
                    builder.Append("intID COUNTER, ")
                    builder.Append("CONSTRAINT [pk_intID] PRIMARY KEY (intID))")

                    objOleCommand.CommandText = builder.ToString()
                    objOleCommand.ExecuteNonQuery()


                Catch ex As Exception
                    UpdateLog(ex.Message, "")
                    Exit Function
                End Try

                'Close the connection
                objOleConnection.Close()
            End If

            Dim oleConnectDb As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strImportFile)
            ' Filling from the empty table gives the DataSet the file's schema, so NewRow below
            ' has the right columns.
            Dim oleDaAllRpt As New OleDbDataAdapter("SELECT * FROM tblSMReport", oleConnectDb)
            oleDaAllRpt.Fill(brdsNewDatabase)
            'Set the command for the above DataAdapter
            Dim oleCbAllRpt As New OleDbCommandBuilder(oleDaAllRpt)

            brdsDashboarddb = DashboardData.ReportDatabaseOpen("ALL")

            Dim drReport As System.Data.DataRow = Nothing
            Dim bytReport() As Byte = Nothing

            ' The first pass only captures the oleReport bytes of the first row matching both the
            ' report name and the current user. TryCast leaves Nothing when the column is not a
            ' byte array, for example DBNull. Quotes are doubled for DataTable.Select expression
            ' syntax.
            For Each drReport In brdsDashboarddb.Tables("tblSMReport").Select("strReportName = '" & Replace(strReportName, "'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'")
                'Report record and binary object
                bytReport = TryCast(drReport("oleReport"), Byte())
                Exit For
            Next

            drReport = Nothing
            ' The second pass repeats the same filter and copies the remaining columns of that
            ' same first match. intSort is fixed at 1 because the file holds a single report, and
            ' intID is left for the autonumber.
            For Each drReport In brdsDashboarddb.Tables("tblSMReport").Select("strReportName = '" & Replace(strReportName, "'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'")

                Dim drNew As DataRow = brdsNewDatabase.Tables(0).NewRow()
                drNew("strReportName") = strReportName
                drNew("strDescription") = Misc.GetColumnValue(drReport, "strDescription", "")
                drNew("strReportType") = Misc.GetColumnValue(drReport, "strReportType", "")
                drNew("strGroup") = Misc.GetColumnValue(drReport, "strGroup", "")
                drNew("strConnectionName") = Misc.GetColumnValue(drReport, "strConnectionName", "")
                drNew("strDataSource") = Misc.GetColumnValue(drReport, "strDataSource", "")
                drNew("oleReport") = bytReport
                drNew("dtmDateModified") = Misc.GetColumnValue(drReport, "dtmDateModified", "")
                drNew("strSize") = Misc.GetColumnValue(drReport, "strSize", "")
                drNew("intSort") = 1
                brdsNewDatabase.Tables(0).Rows.Add(drNew)
                Exit For ' only one report is Being exported 
            Next

            'Update the Database file
            oleDaAllRpt.Update(brdsNewDatabase.GetChanges)
            brdsNewDatabase.AcceptChanges()

            'Set up an oleDB data set for working with the database
            Dim brdsNewFilterDatabase As New System.Data.DataSet

            Dim oleDaAllRptFilters As New OleDbDataAdapter("SELECT * FROM tblSMReportFilter", oleConnectDb)
            oleDaAllRptFilters.Fill(brdsNewFilterDatabase)
            'Set the command for the above DataAdapter
            Dim oleCbAllFilters As New OleDbCommandBuilder(oleDaAllRptFilters)

            Dim intCount As Integer = 0
            Dim drNewFilter As DataRow = Nothing

            ' Every filter row for this report and user is copied with its original sort order.
            ' intCount records whether any were added.
            For Each drFilter As DataRow In brdsDashboarddb.Tables("tblSMReportFilter").Select("strReportName = '" & Replace(strReportName, "'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'")
                drNewFilter = brdsNewFilterDatabase.Tables(0).NewRow()
                drNewFilter("strReportName") = strReportName
                drNewFilter("strColumn") = Misc.GetColumnValue(drFilter, "strColumn", "")
                drNewFilter("strDataType") = Misc.GetColumnValue(drFilter, "strDataType", "")
                drNewFilter("strCondition") = Misc.GetColumnValue(drFilter, "strCondition", "")
                drNewFilter("strCriteria") = Misc.GetColumnValue(drFilter, "strCriteria", "")
                drNewFilter("strCriteria2") = Misc.GetColumnValue(drFilter, "strCriteria2", "")
                drNewFilter("strJoin") = Misc.GetColumnValue(drFilter, "strJoin", "")
                drNewFilter("intSort") = Misc.GetColumnValue(drFilter, "intSort", "")
                brdsNewFilterDatabase.Tables(0).Rows.Add(drNewFilter)
                intCount += 1
            Next

            ' This guard matters because GetChanges returns Nothing when no rows were added, so
            ' Update is skipped for a report without filters.
            If intCount > 0 Then
                'Update the database with any new filter records
                oleDaAllRptFilters.Update(brdsNewFilterDatabase.GetChanges)
                brdsNewFilterDatabase.AcceptChanges()

            End If

            Beep()
            MsgBox("Report Export completed successfully.", MsgBoxStyle.OkOnly, "Report Export Successful")

            ' The success message above is shown in both dialog and silent mode before the path is
            ' returned.
            Return strImportFile

        Catch ex As Exception
            UpdateLog(ex.Message, "")
            Return Nothing
        End Try

    End Function


    ''' <summary>
    ''' Returns "Duplicate" when the new name is already taken, "Imported" on success, and "Error"
    ''' after logging any exception. The imported report takes the caller's name, group and
    ''' connection. It also gets the current user, a fresh modification time and the next sort
    ''' position in its group.
    ''' </summary>
    Public Function ImportReport(ByVal strNewReportName As String, ByVal strGroup As String, _
                                 ByVal strConnectionName As String, ByVal strReportFile As String) As String
        Try

            Dim drNew As DataRow

            Dim brdsDashboarddb As New System.Data.DataSet
            Dim brdsWorkSpace As New System.Data.DataSet
            Dim brdsNewDatabase As New System.Data.DataSet
            Dim brdsNewFilterDatabase As New System.Data.DataSet
            Dim brdtReport As New System.Data.DataTable

            brdsDashboarddb = DashboardData.ReportDatabaseOpen("ALL")

            Dim dtrReport As System.Data.DataRow = Nothing
            Dim strReportName As String = ""
            ' Every row loaded with "ALL" is checked regardless of owner, case-insensitively, so
            ' importing "Sales" when any user has "SALES" returns "Duplicate" before the file is
            ' opened.
            For Each dtrReport In brdsDashboarddb.Tables("tblSMReport").Rows
                strReportName = dtrReport("strReportName")
                If strReportName.ToLower = strNewReportName.ToLower Then
                    Return "Duplicate" '<-- This name already exists, need to exit status "Duplicate"
                End If
            Next

            ' strReportFile is opened as a Jet database, and a file without tblSMReport or
            ' tblSMReportFilter fails into the Catch with "Error".
            Dim oleConnect As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strReportFile)
            Dim oleDaAllRpt As New OleDbDataAdapter("SELECT * FROM tblSMReport", oleConnect)
            oleDaAllRpt.Fill(brdsWorkSpace)
            'Set the command for the above DataAdapter
            Dim oleCbAllRpt As New OleDbCommandBuilder(oleDaAllRpt)

            Dim bytReport() As Byte = Nothing
            Dim drReport As System.Data.DataRow = Nothing

            ' Only the first report row's binary object is taken, matching ExportReport, which
            ' writes one row.
            For Each drReport In brdsWorkSpace.Tables(0).Rows
                'Report record and binary object
                bytReport = TryCast(drReport("oleReport"), Byte())
                Exit For
            Next

            Dim intSort As Integer
            For Each drReport In brdsWorkSpace.Tables(0).Rows
                drNew = brdsDashboarddb.Tables("tblSMReport").NewRow()

                'Standard Fields
                drNew("strReportName") = strNewReportName
                drNew("strDescription") = Misc.GetColumnValue(drReport, "strDescription", "")
                drNew("strReportType") = Misc.GetColumnValue(drReport, "strReportType", "")
                drNew("strGroup") = strGroup
                drNew("strConnectionName") = strConnectionName
                drNew("strDataSource") = Misc.GetColumnValue(drReport, "strDataSource", "")
                drNew("oleReport") = bytReport
                ' The import time replaces the exported modification date.
                drNew("dtmDateModified") = Date.Now
                drNew("strSize") = Misc.GetColumnValue(drReport, "strSize", "")

                ' The report goes after the highest sort value already in the target group; for
                ' example, a maximum of 4 gives intSort 5. Double quotes in the group name are
                ' doubled because the literal is delimited with double quotes.
                intSort = CInt(AccessData.GetDefaultValue("SELECT Max(intSort) AS intMax FROM tblSMReport WHERE strGroup = """ & Replace(strGroup, """", """""") & """"))
                drNew("intSort") = intSort + 1
                'Public fields
                drNew("strUserName") = DashboardData._gstrUserName
                brdsDashboarddb.Tables("tblSMReport").Rows.Add(drNew)

                Exit For ' Only one report is being imported
            Next

            Dim oleDaAllRptFilters As New OleDbDataAdapter("SELECT * FROM tblSMReportFilter", oleConnect)
            oleDaAllRptFilters.Fill(brdsNewDatabase)
            'Set the command for the above DataAdapter
            Dim oleCbAllFilters As New OleDbCommandBuilder(oleDaAllRptFilters)

            Dim drNewFilter As DataRow = Nothing

            ' All filter rows in the file are taken without filtering by name, because the file is
            ' expected to hold one report. Each row is renamed to the new report name.
            For Each drFilter As DataRow In brdsNewDatabase.Tables(0).Rows
                drNewFilter = brdsDashboarddb.Tables("tblSMReportFilter").NewRow()
                drNewFilter("strReportName") = strNewReportName
                drNewFilter("strColumn") = Misc.GetColumnValue(drFilter, "strColumn", "")
                drNewFilter("strDataType") = Misc.GetColumnValue(drFilter, "strDataType", "")
                drNewFilter("strCondition") = Misc.GetColumnValue(drFilter, "strCondition", "")
                drNewFilter("strCriteria") = Misc.GetColumnValue(drFilter, "strCriteria", "")
                drNewFilter("strCriteria2") = Misc.GetColumnValue(drFilter, "strCriteria2", "")
                drNewFilter("strJoin") = Misc.GetColumnValue(drFilter, "strJoin", "")
                drNewFilter("intSort") = Misc.GetColumnValue(drFilter, "intSort", "")

                drNewFilter("strUserName") = DashboardData._gstrUserName
                brdsDashboarddb.Tables("tblSMReportFilter").Rows.Add(drNewFilter)
            Next

            ' Both the report row and the filter rows were added only to the DataSet from
            ' ReportDatabaseOpen. This call hands that DataSet back to DashboardData to be saved.
            DashboardData.ReportDatabaseSave(brdsDashboarddb, "ALL")

            'Provide specific status
            Return "Imported"

        Catch ex As Exception
            UpdateLog(ex.Message, "")
            ' Unlike the other functions here, failure is reported with the status string "Error"
            ' rather than Nothing.
            Return "Error"
        End Try

    End Function

End Module
