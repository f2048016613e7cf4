' Links a local per-user Jet file of stored settings to the external databases those settings
' describe. The file under |DataDirectory| holds connection definitions, panels, settings and
' reports. DashboardDatabaseOpen and ReportDatabaseOpen load those tables filtered by
' _gstrUserName, and the matching Save methods write an edited DataSet back through command
' builders. GetDashboardData looks up a connection's type and timeout, gets a provider-specific
' string from GetConnectionString (which also sets _gblnWinAuth), stores it in _gstrConnString and
' fills a DataTable, capped to a top count for most providers. GetDataTable and TableFieldList
' reuse _gstrConnString over ODBC, so they depend on that string having been set first; the rest
' are date, top-row, maximum and SELECT-parsing helpers.
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.OracleClient
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions

Public Module DashboardData
    Public _gblnNewPanel As Boolean
    Public _gblnNewReport As Boolean
    Public _gblnAddNewPanel As Boolean
    Public _gblnSystemPanel As Boolean
    Public _gblnSystemReport As Boolean
    Public _gblnNewConnection As Boolean
    ''' <summary>
    ''' Every load and save against the dashboard file binds this value as the strUserName
    ''' parameter, and the DataTable.Select filters below test it again, so changing it switches
    ''' every method to another user's connections, panels and reports. The loaders and savers send
    ''' an empty string when it is Nothing.
    ''' </summary>
    Public _gstrUserName As String = "Admin"
    Public _gstrLicenseKey As String = ""

    ''' <summary>
    ''' GetConnectionString overwrites this on every call from the stored authentication text, so
    ''' after any lookup it reflects the last connection resolved, not this initial True.
    ''' </summary>
    Public _gblnWinAuth As Boolean = True   'Variable to determine if using Windows/Integrated Security to connect to SQL Server database.
    Public _gblnNewDatabase As Boolean = False

    ''' <summary>
    ''' Each external branch of GetDashboardData sets this to the string GetConnectionString
    ''' returned; GetDataTable opens it with the ODBC provider, so it needs an ODBC-compatible
    ''' string when that method runs.
    ''' </summary>
    Public _gstrConnString As String = ""
    Public _gstrPanel As String = ""

    Public _gblnClearLayoutEdit As Boolean = False

    'Release notes
    Public _gstrReleaseNotes As String = ""
    Public _gstPreviousRelease As String = ""

    'Condition Filter
    Public _gstrConditionFilter As String = ""
    ''' <summary>
    ''' Gets the connection string for the database connection selected.
    ''' </summary>
    ''' <param name="strConnectionName">Database connection name from the dashboard database.</param>
    ''' <returns>String that contains the connection string for the database connection.</returns>
    ''' <remarks></remarks>
    Public Function GetConnectionString(ByVal strConnectionName As String) As String

        ' Every part starts as empty text so that a missing row, or a read that fails partway,
        ' still leaves defined values; with no matching row the empty strDataType reaches Case
        ' Else and the function returns "".
        Dim strConnString As String = ""
        Dim strAuthentication As String = ""
        Dim strUSER As String = ""
        Dim strPWD As String = ""
        Dim strDataType As String = ""
        Dim strDSN As String = ""
        Dim strDatabase As String = ""

        Dim dr As DataRow
        Dim ds As DataSet = New DataSet

        Try

            'Get database connection record.
            ds = DashboardDatabaseOpen("tblSMDashboardConnection", "")
            ' The loaded table already holds only the current user's rows; the Select repeats the
            ' user test and doubles single quotes so names containing an apostrophe still form a
            ' well-formed filter literal. Exit For means only the first matching row is read.
            With ds.Tables("tblSMDashboardConnection")
                For Each dr In .Select("strConnectionName = '" & Replace(strConnectionName, "'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                    strDSN = GetColumnValue(dr, "strDSN", "")
                    strAuthentication = GetColumnValue(dr, "strAuthentication", "")
                    ' User ID and password are stored encrypted and go through Crypto.Decrypt with
                    ' the same second argument that TestConnection passes, so a change to that
                    ' argument has to be made in both methods.
                    strUSER = Crypto.Decrypt(GetColumnValue(dr, "strUserID", ""), 13231)
                    strPWD = Crypto.Decrypt(GetColumnValue(dr, "strPassword", ""), 13231)
                    strDataType = GetColumnValue(dr, "strDataType", "")
                    strDatabase = GetColumnValue(dr, "strDatabase", "")
                    Exit For
                Next
            End With

        Catch ex As Exception
            ' A failed load, for example when DashboardDatabaseOpen returned Nothing and .Tables
            ' throws, is only logged; execution continues with the blank values, which later fall
            ' into Case Else.
            UpdateLog(ex.Message, "")
        End Try

        'check integrated security value
        If strAuthentication = "Windows Authentication" Then
            ' Side effect on the module-wide flag: only the exact text "Windows Authentication"
            ' sets it True; any other value, including blank from a missing row, sets it False.
            _gblnWinAuth = True
        Else
            _gblnWinAuth = False
        End If

        Try

            ' Each type has its own key format. strDSN serves as ODBC DSN, server name or Oracle
            ' data source depending on type, while "MS Access" uses strDatabase as the file path
            ' and ignores the stored credentials.
            Select Case strDataType
                'XDBC
                Case "XDBC"
                    strConnString = "DSN=" & strDSN & ";UID=" & strUSER & ";PWD=" & strPWD & ";"
                    'MySql
                Case "MySQL"
                    ' The MySQL string adds Allow Zero Datetime=True, which the MySQL string built
                    ' in TestConnection omits.
                    strConnString = "server=" & strDSN & ";uid=" & strUSER & ";pwd=" & strPWD & ";database=" & strDatabase & ";Allow Zero Datetime=True;"
                    'DB2
                Case "DB2"
                    strConnString = "Server=" & strDSN & ";Database=" & strDatabase & ";UID=" & strUSER & ";PWD=" & strPWD & ""
                    'SQL Server
                Case "SQL Server", "SQL Server 6.5", "Acu4GL SQL"
                    ' The flag just set chooses between integrated security and the decrypted user
                    ' name and password; three type labels share this SqlClient format.
                    If _gblnWinAuth = True Then
                        strConnString = "Server=" & strDSN & ";Database=" & strDatabase & ";Integrated Security=True"
                    Else
                        strConnString = "Server=" & strDSN & ";Database=" & strDatabase & ";UID=" & strUSER & ";PWD=" & strPWD & ";Integrated Security=False"
                    End If
                Case "Oracle"
                    strConnString = "Data Source=" & strDSN & ";User ID=" & strUSER & ";Password=" & strPWD & ";Integrated Security=no"
                Case "MS Access"
                    strConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDatabase & ""
                Case Else
                    ' An unknown or empty type is thrown into the catch below, which logs it, so
                    ' the caller receives "" rather than an exception.
                    Throw New Exception("Invalid database connection.")
            End Select

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try

        Return strConnString

    End Function
    ''' <summary>
    ''' Gets the SQL query results and format them in DataTable format.
    ''' </summary>
    ''' <param name="ds">Dataset that contains the SQL query.</param>
    ''' <param name="strCommandText">SQL query command text that contains a read only instruction.</param>
    ''' <param name="strConnectionName">SQL query's connection name from the dashboard database.</param>
    ''' <param name="intTop">Optional integer value indicates the top rows to return.  A value of 0 indicates to return all records, else the results are return up to the value specified for the top records.  Default value is 0.</param>
    ''' <returns>DataTable that contains the query results.</returns>
    ''' <remarks></remarks>
    Public Function GetDashboardData(ByVal ds As DataSet, _
                                     ByVal strCommandText As String, _
                                     ByVal strConnectionName As String, _
                                     Optional ByVal intTop As Integer = 0, _
                                     Optional ByVal strPanelName As String = "", _
                                     Optional ByVal blnConvertDate As Boolean = True) As DataTable

        Dim ds1 As DataSet
        Dim dt1 As DataTable
        Dim intTimeout As Integer
        ' Starts as "Sample" so that a connection name with no row in ds falls through to the
        ' bundled sample database instead of raising an error.
        Dim strDataType As String = "Sample"
        Dim dr As DataRow

        Try
            'to load demo dashboard
            dt1 = New DataTable
            ds1 = New DataSet

            'get datatype
            intTimeout = 30
            ' ds comes from the caller and must contain tblSMDashboardConnection; if it does not,
            ' the member access fails and the outer catch returns Nothing. A null strDataType or
            ' intTimeout in the matched row fails its conversion and ends the same way; otherwise
            ' the row's timeout replaces the 30-second default.
            With ds.Tables("tblSMDashboardConnection")
                For Each dr In .Select("strConnectionName = '" & Replace(strConnectionName, "'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                    strDataType = dr.Item("strDataType")
                    intTimeout = dr.Item("intTimeout")
                    Exit For
                Next
            End With
            'Get database connection string.

            Select Case strDataType
                Case "XDBC"
                    ' Each external branch resolves the connection string again from the dashboard
                    ' file rather than from ds, and publishes it in _gstrConnString for
                    ' GetDataTable and other readers.
                    _gstrConnString = GetConnectionString(strConnectionName)
                    Using Connection As New OdbcConnection(_gstrConnString)
                        ' The ODBC branch is the only one that also bounds how long opening the
                        ' connection may take; the SQL Server, Access, MySQL, DB2 and sample
                        ' branches set only the command timeout.
                        Connection.ConnectionTimeout = intTimeout
                        Using Command As New OdbcCommand()
                            Using Adapter As New OdbcDataAdapter()
                                Adapter.SelectCommand = New OdbcCommand
                                Adapter.SelectCommand.Connection = Connection
                                Command.Connection = Connection


                                'Assign the SQL command to the command oject.
                                Command.CommandText = strCommandText
                                Command.CommandTimeout = intTimeout

                                Try

                                    ' The adapter opens and closes the connection itself during
                                    ' Fill, which is why no Open call appears; the Using blocks
                                    ' dispose the objects when Return leaves them.
                                    Adapter.SelectCommand = Command
                                    'Fill the dataset with the results.
                                    If intTop = 0 Then
                                        Adapter.Fill(dt1)
                                    Else
                                        ' Here the cap is applied by the adapter instead of by
                                        ' rewriting the SQL: Fill(0, intTop, ...) starts at the
                                        ' first record and stops after intTop rows, so a query
                                        ' with ORDER BY still yields its first intTop rows in that
                                        ' order.
                                        Adapter.Fill(0, intTop, New DataTable() {dt1})
                                    End If

                                    ' Only results from this branch pass through UpdateDateFormat,
                                    ' which replaces eight-digit yyyyMMdd columns with DateTime
                                    ' columns in the same table.
                                    Call UpdateDateFormat(dt1)

                                    Return dt1

                                Catch ex As Exception
                                    Call Beep()
                                    ' A failure in this branch is shown to the user with the
                                    ' connection and panel names rather than logged, and the
                                    ' method returns Nothing; callers such as TestConnection may
                                    ' then show their own message as well.
                                    MsgBox("The '" & strConnectionName & "' connection or query is invalid for Panel '" & strPanelName & "'." & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Connection or Query Error")
                                    Return Nothing
                                End Try
                            End Using 'Adapter
                        End Using 'Command
                    End Using 'Connection
                Case "SQL Server", "SQL Server 6.5", "Acu4GL SQL"
                    '************************************
                    _gstrConnString = GetConnectionString(strConnectionName)
                    Using Connection As New SqlConnection(_gstrConnString)
                        Using Command As New SqlCommand()
                            Using Adapter As New SqlDataAdapter()
                                Adapter.SelectCommand = New SqlCommand
                                Adapter.SelectCommand.Connection = Connection

                                ' SqlClient gets no connect timeout here; the stored intTimeout
                                ' bounds only the command's run time.
                                Command.CommandTimeout = intTimeout
                                ''''''''''''''''''''''''''''''
                                Command.Connection = Connection

                                'Assign the SQL command to the command oject.
                                If strDataType = "SQL Server 6.5" Then
                                    ' For the "SQL Server 6.5" label the text is sent unchanged,
                                    ' so intTop does not cap rows for that label.
                                    Command.CommandText = strCommandText
                                Else
                                    If intTop = 0 Then
                                        Command.CommandText = strCommandText
                                    Else
                                        ' Assumes the text starts with the seven characters
                                        ' "SELECT ". Mid is one-based, so positions 8-10 are
                                        ' zero-based indexes 7-9; if they read TOP, the loop finds
                                        ' the first space at or after index 11 and Remove(7, i -
                                        ' 6) deletes indexes 7 through i, the old TOP clause with
                                        ' its trailing space. Example: "SELECT TOP 10 * FROM t"
                                        ' finds i = 13 and becomes "SELECT * FROM t".
                                        If Mid(strCommandText, 8, 3) = "TOP" Then
                                            For i As Integer = 11 To strCommandText.Length - 1
                                                If strCommandText.Chars(i) = " "c Then
                                                    strCommandText = strCommandText.Remove(7, i - 6)
                                                    Exit For
                                                End If
                                            Next
                                        End If
                                        ' The new clause goes in at index 6, just before the space
                                        ' that follows SELECT, so with intTop = 5 the example
                                        ' becomes "SELECT TOP 5 * FROM t"; this placement relies
                                        ' on the same seven-character prefix.
                                        strCommandText = strCommandText.Insert(6, " TOP " & intTop)
                                        Command.CommandText = strCommandText
                                    End If
                                End If

                                Adapter.SelectCommand = Command
                                'Fill the dataset with the results.
                                Adapter.Fill(dt1)

                                Return dt1
                            End Using 'Adapter
                        End Using 'Command
                    End Using 'Connection
                Case Is = "MS Access"
                    _gstrConnString = GetConnectionString(strConnectionName)
                    Using Connection As New OleDbConnection(_gstrConnString)
                        Using Command As New OleDbCommand()
                            Using Adapter As New OleDbDataAdapter()
                                Adapter.SelectCommand = New OleDbCommand
                                Adapter.SelectCommand.Connection = Connection
                                Command.Connection = Connection

                                Command.CommandTimeout = intTimeout
                                ''''''''''''''''''''''''''''''
                                'Assign the SQL command to the command oject.
                                If intTop = 0 Then
                                    Command.CommandText = strCommandText
                                Else
                                    ' Same TOP rewrite as the SQL Server branch, since Jet also
                                    ' accepts SELECT TOP n; stripping an existing TOP first keeps
                                    ' the statement to a single TOP clause.
                                    If Mid(strCommandText, 8, 3) = "TOP" Then
                                        For i As Integer = 11 To strCommandText.Length - 1
                                            If strCommandText.Chars(i) = " "c Then
                                                strCommandText = strCommandText.Remove(7, i - 6)
                                                Exit For
                                            End If
                                        Next
                                    End If
                                    strCommandText = strCommandText.Insert(6, " TOP " & intTop)
                                    Command.CommandText = strCommandText
                                End If

                                Adapter.SelectCommand = Command

                                Adapter.Fill(dt1)

                                Return dt1
                            End Using 'Adapter
                        End Using 'Command
                    End Using 'Connection
                Case Is = "MySQL"
                    _gstrConnString = GetConnectionString(strConnectionName)
                    Using Connection As New MySql.Data.MySqlClient.MySqlConnection(_gstrConnString)
                        Using Command As New MySql.Data.MySqlClient.MySqlCommand()

                            Using Adapter As New MySql.Data.MySqlClient.MySqlDataAdapter()
                                Adapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand
                                Adapter.SelectCommand.Connection = Connection

                                Command.Connection = Connection

                                Command.CommandTimeout = intTimeout

                                'Assign the SQL command to the command oject.
                                If intTop = 0 Then
                                    Command.CommandText = strCommandText
                                Else
                                    ' Every semicolon is removed, not only a trailing one, so the
                                    ' appended LIMIT ends up inside the statement: "SELECT a FROM
                                    ' t;" with intTop = 10 becomes "SELECT a FROM t LIMIT 10".
                                    strCommandText = strCommandText.Replace(";", "")
                                    strCommandText = strCommandText & " LIMIT " & intTop
                                    Command.CommandText = strCommandText
                                End If

                                Adapter.SelectCommand = Command
                                'Fill the dataset with the results.
                                Adapter.Fill(dt1)

                                Return dt1
                            End Using 'Adapter
                        End Using 'Command
                    End Using 'Connection
                Case "Oracle"
                    _gstrConnString = GetConnectionString(strConnectionName)
                    Using Connection As New Data.OracleClient.OracleConnection(_gstrConnString)
                        Using Command As New Data.OracleClient.OracleCommand()
                            Using Adapter As New Data.OracleClient.OracleDataAdapter()
                                Adapter.SelectCommand = New Data.OracleClient.OracleCommand
                                Adapter.SelectCommand.Connection = Connection
                                Command.Connection = Connection

                                'Assign the SQL command to the command oject.
                                If intTop = 0 Then
                                    Command.CommandText = strCommandText
                                Else
                                    Command.CommandText = strCommandText
                                End If

                                Adapter.SelectCommand = Command
                                'Fill the dataset with the results.
                                Adapter.Fill(dt1)

                                Return dt1
                            End Using 'Adapter
                        End Using 'Command
                    End Using 'Connection
                Case Is = "DB2"

                    _gstrConnString = GetConnectionString(strConnectionName)
                    Using Connection As New IBM.Data.DB2.DB2Connection(_gstrConnString)
                        Using Command As New IBM.Data.DB2.DB2Command()

                            Using Adapter As New IBM.Data.DB2.DB2DataAdapter()
                                Adapter.SelectCommand = New IBM.Data.DB2.DB2Command
                                Adapter.SelectCommand.Connection = Connection

                                Command.Connection = Connection

                                Command.CommandTimeout = intTimeout

                                'Assign the SQL command to the command oject.
                                If intTop = 0 Then
                                    Command.CommandText = strCommandText
                                Else
                                    ' Same semicolon stripping and LIMIT suffix as the MySQL
                                    ' branch.
                                    strCommandText = strCommandText.Replace(";", "")
                                    strCommandText = strCommandText & " LIMIT " & intTop
                                    Command.CommandText = strCommandText
                                End If

                                Adapter.SelectCommand = Command
                                'Fill the dataset with the results.
                                Adapter.Fill(dt1)

                                Return dt1
                            End Using 'Adapter
                        End Using 'Command
                    End Using 'Connection

                Case Is = "Sample"
                    'sample data (used for demo purpose only)
                    Try
                        ' The demo source is the fixed Jet file SampleData.ddb resolved through
                        ' the |DataDirectory| token; no stored credentials are read, and the same
                        ' TOP rewrite as the Access branch applies.
                        Using Connection As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\SampleData.ddb")
                            Using Command As New OleDbCommand()
                                Using Adapter As New OleDbDataAdapter()
                                    Adapter.SelectCommand = New OleDbCommand
                                    Adapter.SelectCommand.Connection = Connection

                                    Command.Connection = Connection
                                    Command.CommandTimeout = intTimeout

                                    'Assign the SQL command to the command object.
                                    If intTop = 0 Then
                                        Command.CommandText = strCommandText
                                    Else
                                        If Mid(strCommandText, 8, 3) = "TOP" Then
                                            For i As Integer = 11 To strCommandText.Length - 1
                                                If strCommandText.Chars(i) = " "c Then
                                                    strCommandText = strCommandText.Remove(7, i - 6)
                                                    Exit For
                                                End If
                                            Next
                                        End If
                                        strCommandText = strCommandText.Insert(6, " TOP " & intTop)
                                        Command.CommandText = strCommandText
                                    End If

                                    Adapter.SelectCommand = Command

                                    'Fill the dataset with the results.
                                    Adapter.Fill(dt1)

                                    Return dt1
                                End Using 'Adapter
                            End Using 'Command
                        End Using 'Connection
                    Catch ex As Exception

                        ' Failures against the sample file are logged here and return Nothing
                        ' without reaching the outer catch.
                        UpdateLog(ex.Message, "")
                        Return Nothing
                    End Try


                Case Else
                    ' Reached only when a stored row carries a type this method does not handle;
                    ' the outer catch logs it and returns Nothing.
                    Throw New Exception("Invalid database type.")

            End Select

        Catch ex As Exception
            ' All other failures, including provider errors during Fill in the non-ODBC branches,
            ' are logged here, and the caller gets Nothing instead of an exception.
            UpdateLog(ex.Message, "")
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Loads one named table, or with "ALL" all seven stored tables plus the joined
    ''' qrySMDashboardUser, each filled into the returned DataSet under its own name; an unmatched
    ''' name gives an empty DataSet and any failure gives Nothing, so callers indexing ds.Tables
    ''' must handle both.
    ''' </summary>
    Public Function DashboardDatabaseOpen(Optional ByVal strTableName As String = "ALL", _
                                          Optional ByVal strCommand As String = "") As DataSet


        Dim ds As DataSet = New DataSet

        Try

            ' The dashboard file is opened through Jet with the |DataDirectory| token; each Fill
            ' opens and closes the connection on its own, so the Using only guarantees disposal.
            Using accessConnection As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\Dashboard.ddb")

                If strTableName = "tblSMDashboardConnection" Or strTableName = "ALL" Then

                    Dim dscSMDashboardConnection As New OleDbDataAdapter("SELECT * FROM tblSMDashboardConnection WHERE strUserName = ?", accessConnection)
                    ' OLE DB parameters are positional, so the parameter name is only a label; the
                    ' value binds to the single ? and limits rows to the current user.
                    dscSMDashboardConnection.SelectCommand.Parameters.AddWithValue("strUserName", If(_gstrUserName, ""))
                    dscSMDashboardConnection.Fill(ds, "tblSMDashboardConnection")

                End If

                If strTableName = "tblSMDashboardPanel" Or strTableName = "ALL" Then

                    Dim dscSMDashboardPanel As New OleDbDataAdapter("SELECT * FROM tblSMDashboardPanel WHERE strUserName = ?", accessConnection)
                    dscSMDashboardPanel.SelectCommand.Parameters.AddWithValue("strUserName", If(_gstrUserName, ""))
                    dscSMDashboardPanel.Fill(ds, "tblSMDashboardPanel")

                End If

                If strTableName = "tblSMDashboardSetting" Or strTableName = "ALL" Then

                    Dim dscSMDashboardSetting As New OleDbDataAdapter("SELECT * FROM tblSMDashboardSetting WHERE strUserName = ?", accessConnection)
                    dscSMDashboardSetting.SelectCommand.Parameters.AddWithValue("strUserName", If(_gstrUserName, ""))
                    dscSMDashboardSetting.Fill(ds, "tblSMDashboardSetting")

                End If

                If strTableName = "tblSMDashboardPanelUser" Or strTableName = "ALL" Then

                    Dim dscSMDashboardPanelUser As New OleDbDataAdapter("SELECT * FROM tblSMDashboardPanelUser WHERE strUserName = ?", accessConnection)
                    dscSMDashboardPanelUser.SelectCommand.Parameters.AddWithValue("strUserName", If(_gstrUserName, ""))
                    dscSMDashboardPanelUser.Fill(ds, "tblSMDashboardPanelUser")

                End If

                If strTableName = "tblSMDashboardPanelTab" Or strTableName = "ALL" Then

                    Dim dscSMDashboardPanelTab As New OleDbDataAdapter("SELECT * FROM tblSMDashboardPanelTab WHERE strUserName = ?", accessConnection)
                    dscSMDashboardPanelTab.SelectCommand.Parameters.AddWithValue("strUserName", If(_gstrUserName, ""))
                    dscSMDashboardPanelTab.Fill(ds, "tblSMDashboardPanelTab")

                End If

                If strTableName = "tblSMDashboardPanelColumn" Or strTableName = "ALL" Then

                    Dim dscSMDashboardPanelColumn As New OleDbDataAdapter("SELECT * FROM tblSMDashboardPanelColumn WHERE strUserName = ?", accessConnection)
                    dscSMDashboardPanelColumn.SelectCommand.Parameters.AddWithValue("strUserName", If(_gstrUserName, ""))
                    dscSMDashboardPanelColumn.Fill(ds, "tblSMDashboardPanelColumn")

                End If

                If strTableName = "tblSMDashboardPanelFormat" Or strTableName = "ALL" Then

                    Dim dscSMDashboardPanelFormat As New OleDbDataAdapter("SELECT * FROM tblSMDashboardPanelFormat WHERE strUserName = ?", accessConnection)
                    dscSMDashboardPanelFormat.SelectCommand.Parameters.AddWithValue("strUserName", If(_gstrUserName, ""))
                    dscSMDashboardPanelFormat.Fill(ds, "tblSMDashboardPanelFormat")

                End If

                ' The joined view is built only for "ALL". It pairs each panel-user entry with its
                ' panel definition on both user and panel name, so a placed panel with no row in
                ' tblSMDashboardPanel produces no row in qrySMDashboardUser.
                If strTableName = "ALL" Then

                    Dim dscSMDashboardUser As New OleDbDataAdapter("SELECT tblSMDashboardPanelUser.strUserName, " & _
                                                                   "tblSMDashboardPanelUser.strTabName, " & _
                                                                   "tblSMDashboardPanelUser.strPanelName, " & _
                                                                   "tblSMDashboardPanelUser.intColumn, " & _
                                                                   "tblSMDashboardPanelUser.intSort, " & _
                                                                   "tblSMDashboardPanel.strPanelType, " & _
                                                                   "tblSMDashboardPanel.strCaption, " & _
                                                                   "tblSMDashboardPanel.strDatasource, " & _
                                                                   "tblSMDashboardPanel.strDatasource2, " & _
                                                                   "tblSMDashboardPanel.strDateVariable, " & _
                                                                   "tblSMDashboardPanel.strDateVariable2, " & _
                                                                   "tblSMDashboardPanel.strDateFieldName, " & _
                                                                   "tblSMDashboardPanel.strDateFieldName2, " & _
                                                                   "tblSMDashboardPanel.strDateCondition, " & _
                                                                   "tblSMDashboardPanel.strDescription, " & _
                                                                   "tblSMDashboardPanel.strConnectionName, " & _
                                                                   "tblSMDashboardPanel.strStyle, " & _
                                                                   "tblSMDashboardPanel.intRowsReturned, " & _
                                                                   "tblSMDashboardPanel.intRowsVisible, " & _
                                                                   "tblSMDashboardPanel.strChart, " & _
                                                                   "tblSMDashboardPanel.strChartPosition, " & _
                                                                   "tblSMDashboardPanel.strChartColor, " & _
                                                                   "tblSMDashboardPanel.intChartZoom, " & _
                                                                   "tblSMDashboardPanel.intChartHeight, " & _
                                                                   "tblSMDashboardPanel.ysnChartLegend, " & _
                                                                   "tblSMDashboardPanel.strDrillDownPanel, " & _
                                                                   "tblSMDashboardPanel.imgLayoutGrid, " & _
                                                                   "tblSMDashboardPanel.imgLayoutPivotGrid " & _
                                                                   "FROM tblSMDashboardPanel INNER JOIN " & _
                                                                   "tblSMDashboardPanelUser ON " & _
                                                                   "(tblSMDashboardPanelUser.strUserName = tblSMDashboardPanel.strUserName) " & _
                                                                   "AND (tblSMDashboardPanel.strPanelName = tblSMDashboardPanelUser.strPanelName) " & _
                                                                   "WHERE tblSMDashboardPanelUser.strUserName = ?", accessConnection)
                    dscSMDashboardUser.SelectCommand.Parameters.AddWithValue("strUserName", If(_gstrUserName, ""))
                    dscSMDashboardUser.Fill(ds, "qrySMDashboardUser")

                End If

                ' "Command" runs strCommand as given against the dashboard file with no user
                ' filter and stores the result as table "Command"; it is not included in "ALL".
                If strTableName = "Command" Then

                    Dim dscQry As New OleDbDataAdapter(strCommand, accessConnection)
                    dscQry.Fill(ds, "Command")

                End If

                Return ds
            End Using 'Using accessConnection

        Catch ex As Exception
            UpdateLog(ex.Message, "")
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Writes back the pending changes in ds for one named table or all seven stored tables.
    ''' Changes are applied by row state (added, modified, deleted), so rows the caller did not
    ''' touch are left as they are in the file.
    ''' </summary>
    Public Sub DashboardDatabaseSave(ByVal ds As DataSet, Optional ByVal strTableName As String = "ALL")

        Try
            Using accessConnection As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\Dashboard.ddb")

                If strTableName = "tblSMDashboardConnection" Or strTableName = "ALL" Then

                    Try
                        ' This SELECT matches the one used when loading, so the command builder
                        ' derives INSERT, UPDATE and DELETE from the same columns; deriving UPDATE
                        ' and DELETE also needs the table's primary key, and without one Update
                        ' throws into this catch.
                        Dim dscConnection As OleDbDataAdapter = New OleDbDataAdapter("SELECT * FROM tblSMDashboardConnection WHERE strUserName = ?", accessConnection)
                        dscConnection.SelectCommand.Parameters.AddWithValue("strUserName", If(_gstrUserName, ""))
                        ' The builder is never read again, but creating it attaches it to the
                        ' adapter, which is what lets Update generate the change commands.
                        Dim cbrConnection As OleDbCommandBuilder = New OleDbCommandBuilder(dscConnection)
                        ' Update looks for a table of exactly this name in ds; if the caller
                        ' loaded only a different table, this call throws and the failure is only
                        ' logged.
                        dscConnection.Update(ds, "tblSMDashboardConnection")
                        dscConnection.Dispose()
                    Catch ex As Exception
                        ' Each table has its own catch, so a failing table is logged and the
                        ' tables after it in the list are still saved.
                        UpdateLog(ex.Message, "")
                    End Try

                End If

                If strTableName = "tblSMDashboardPanel" Or strTableName = "ALL" Then

                    Try
                        Dim dscPanel As OleDbDataAdapter = New OleDbDataAdapter("SELECT * FROM tblSMDashboardPanel WHERE strUserName = ?", accessConnection)
                        dscPanel.SelectCommand.Parameters.AddWithValue("strUserName", If(_gstrUserName, ""))
                        Dim cbrPanel As OleDbCommandBuilder = New OleDbCommandBuilder(dscPanel)
                        dscPanel.Update(ds, "tblSMDashboardPanel")
                        dscPanel.Dispose()
                    Catch ex As Exception
                        UpdateLog(ex.Message, "")
                    End Try

                End If

                If strTableName = "tblSMDashboardSetting" Or strTableName = "ALL" Then

                    Try
                        Dim dscSetting As OleDbDataAdapter = New OleDbDataAdapter("SELECT * FROM tblSMDashboardSetting WHERE strUserName = ?", accessConnection)
                        dscSetting.SelectCommand.Parameters.AddWithValue("strUserName", If(_gstrUserName, ""))
                        Dim cbrSetting As OleDbCommandBuilder = New OleDbCommandBuilder(dscSetting)
                        dscSetting.Update(ds, "tblSMDashboardSetting")
                        dscSetting.Dispose()
                    Catch ex As Exception
                        UpdateLog(ex.Message, "")
                    End Try

                End If

                If strTableName = "tblSMDashboardPanelUser" Or strTableName = "ALL" Then

                    Try
                        Dim dscPanelUser As OleDbDataAdapter = New OleDbDataAdapter("SELECT * FROM tblSMDashboardPanelUser WHERE strUserName = ?", accessConnection)
                        dscPanelUser.SelectCommand.Parameters.AddWithValue("strUserName", If(_gstrUserName, ""))
                        Dim cbrPanelUser As OleDbCommandBuilder = New OleDbCommandBuilder(dscPanelUser)
                        dscPanelUser.Update(ds, "tblSMDashboardPanelUser")
                        dscPanelUser.Dispose()
                    Catch ex As Exception
                        UpdateLog(ex.Message, "")
                    End Try

                End If

                If strTableName = "tblSMDashboardPanelTab" Or strTableName = "ALL" Then

                    Try
                        Dim dscPanelTab As OleDbDataAdapter = New OleDbDataAdapter("SELECT * FROM tblSMDashboardPanelTab WHERE strUserName = ?", accessConnection)
                        dscPanelTab.SelectCommand.Parameters.AddWithValue("strUserName", If(_gstrUserName, ""))
                        Dim cbrPanelTab As OleDbCommandBuilder = New OleDbCommandBuilder(dscPanelTab)
                        dscPanelTab.Update(ds, "tblSMDashboardPanelTab")
                        dscPanelTab.Dispose()
                    Catch ex As Exception
                        UpdateLog(ex.Message, "")
                    End Try

                End If

                If strTableName = "tblSMDashboardPanelColumn" Or strTableName = "ALL" Then

                    Try
                        Dim dscPanelColumn As OleDbDataAdapter = New OleDbDataAdapter("SELECT * FROM tblSMDashboardPanelColumn WHERE strUserName = ?", accessConnection)
                        dscPanelColumn.SelectCommand.Parameters.AddWithValue("strUserName", If(_gstrUserName, ""))
                        Dim cbrPanelColumn As OleDbCommandBuilder = New OleDbCommandBuilder(dscPanelColumn)
                        dscPanelColumn.Update(ds, "tblSMDashboardPanelColumn")
                        dscPanelColumn.Dispose()
                    Catch ex As Exception
                        UpdateLog(ex.Message, "")
                    End Try

                End If

                If strTableName = "tblSMDashboardPanelFormat" Or strTableName = "ALL" Then

                    Try
                        Dim dscPanelFormat As OleDbDataAdapter = New OleDbDataAdapter("SELECT * FROM tblSMDashboardPanelFormat WHERE strUserName = ?", accessConnection)
                        dscPanelFormat.SelectCommand.Parameters.AddWithValue("strUserName", If(_gstrUserName, ""))
                        Dim cbrPanelFormat As OleDbCommandBuilder = New OleDbCommandBuilder(dscPanelFormat)
                        dscPanelFormat.Update(ds, "tblSMDashboardPanelFormat")
                        dscPanelFormat.Dispose()
                    Catch ex As Exception
                        UpdateLog(ex.Message, "")
                    End Try

                End If

            End Using 'Using accessConnection

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try

    End Sub
    ''' <summary>
    ''' Loads the three report tables for the current user, or one of them by name; unlike the
    ''' dashboard loader, a failure is also shown in a message box before Nothing is returned.
    ''' </summary>
    Public Function ReportDatabaseOpen(Optional ByVal strTableName As String = "ALL") As DataSet

        Dim ds As DataSet = New DataSet

        Try

            Using accessConnection As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\Dashboard.ddb")

                If strTableName = "tblSMReport" Or strTableName = "ALL" Then

                    Dim dscReport As New OleDbDataAdapter("SELECT * FROM tblSMReport WHERE strUserName = ?", accessConnection)
                    dscReport.SelectCommand.Parameters.AddWithValue("strUserName", If(_gstrUserName, ""))
                    dscReport.Fill(ds, "tblSMReport")

                End If

                If strTableName = "tblSMReportFilter" Or strTableName = "ALL" Then

                    Dim dscReportFilter As New OleDbDataAdapter("SELECT * FROM tblSMReportFilter WHERE strUserName = ?", accessConnection)
                    dscReportFilter.SelectCommand.Parameters.AddWithValue("strUserName", If(_gstrUserName, ""))
                    dscReportFilter.Fill(ds, "tblSMReportFilter")

                End If

                If strTableName = "tblSMReportGroup" Or strTableName = "ALL" Then

                    Dim dscReportGroup As New OleDbDataAdapter("SELECT * FROM tblSMReportGroup WHERE strUserName = ?", accessConnection)
                    dscReportGroup.SelectCommand.Parameters.AddWithValue("strUserName", If(_gstrUserName, ""))
                    dscReportGroup.Fill(ds, "tblSMReportGroup")

                End If

                Return ds
            End Using 'Using accessConnection

        Catch ex As Exception
            MsgBox(ex.Message)
            UpdateLog(ex.Message, "")
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Counterpart of DashboardDatabaseSave for the report tables: per-table command builders over
    ''' the same user-filtered SELECTs, each table in its own catch so that one failure does not
    ''' stop the others.
    ''' </summary>
    Public Sub ReportDatabaseSave(ByVal ds As DataSet, Optional ByVal strTableName As String = "ALL")


        Try
            Using accessConnection As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\Dashboard.ddb")

                If strTableName = "tblSMReport" Or strTableName = "ALL" Then

                    Try
                        Dim dscReport As OleDbDataAdapter = New OleDbDataAdapter("SELECT * FROM tblSMReport WHERE strUserName = ?", accessConnection)
                        dscReport.SelectCommand.Parameters.AddWithValue("strUserName", If(_gstrUserName, ""))
                        Dim cbrReport As OleDbCommandBuilder = New OleDbCommandBuilder(dscReport)
                        dscReport.Update(ds, "tblSMReport")
                        dscReport.Dispose()
                    Catch ex As Exception
                        UpdateLog(ex.Message, "")
                    End Try

                End If

                If strTableName = "tblSMReportFilter" Or strTableName = "ALL" Then

                    Try
                        Dim dscReportFilter As OleDbDataAdapter = New OleDbDataAdapter("SELECT * FROM tblSMReportFilter WHERE strUserName = ?", accessConnection)
                        dscReportFilter.SelectCommand.Parameters.AddWithValue("strUserName", If(_gstrUserName, ""))
                        Dim cbrReportFilter As OleDbCommandBuilder = New OleDbCommandBuilder(dscReportFilter)
                        dscReportFilter.Update(ds, "tblSMReportFilter")
                        dscReportFilter.Dispose()
                    Catch ex As Exception
                        UpdateLog(ex.Message, "")
                    End Try

                End If

                If strTableName = "tblSMReportGroup" Or strTableName = "ALL" Then

                    Try
                        Dim dscReportGroup As OleDbDataAdapter = New OleDbDataAdapter("SELECT * FROM tblSMReportGroup WHERE strUserName = ?", accessConnection)
                        dscReportGroup.SelectCommand.Parameters.AddWithValue("strUserName", If(_gstrUserName, ""))
                        Dim cbrReportGroup As OleDbCommandBuilder = New OleDbCommandBuilder(dscReportGroup)
                        dscReportGroup.Update(ds, "tblSMReportGroup")
                        dscReportGroup.Dispose()
                    Catch ex As Exception
                        UpdateLog(ex.Message, "")
                    End Try

                End If

            End Using 'Using accessConnection

        Catch ex As Exception
            ' Only a failure outside the per-table blocks, such as creating the connection,
            ' reaches here, where it is shown as well as logged.
            MsgBox(ex.Message)
            UpdateLog(ex.Message, "")
        End Try

    End Sub
    ''' <summary>
    ''' Test the database connection and/or SQL query command text.
    ''' </summary>
    ''' <param name="strConnectionName">Database connection name from the dashboard database.</param>
    ''' <param name="strDataSource">SQL query to run.  If using the Connection tab to test the connection, this will be blank.  If using the Panel tab to test the SQL query command text, you must pass in the value.</param>
    ''' <returns>String that contains the connection string for the database connection.</returns>
    ''' <remarks></remarks>
    Public Function TestConnection(ByVal strConnectionName As String, Optional ByVal strDataSource As String = "", Optional ByVal blnDisplaySuccess As Boolean = True) As Boolean

        Dim strConnString As String = ""
        Dim strAuthentication As String = ""
        Dim strUSER As String = ""
        Dim strPWD As String = ""
        Dim strDataType As String = ""
        Dim strDSN As String = ""
        Dim strDatabase As String = ""

        Dim dr As DataRow
        Dim ds As DataSet = New DataSet

        Dim blnIsValidConnectionString As Boolean = False

        'Get database connection record.
        ds = DashboardDatabaseOpen("tblSMDashboardConnection", "")
        ' No Try surrounds this lookup: if DashboardDatabaseOpen returns Nothing, or the matched
        ' row holds a null in strDataType, strAuthentication, strDSN or strDatabase, the exception
        ' reaches the caller.
        With ds.Tables("tblSMDashboardConnection")
            For Each dr In .Select("strConnectionName = '" & Replace(strConnectionName, "'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                strDataType = dr.Item("strDataType")
                strAuthentication = dr.Item("strAuthentication")
                strDSN = dr.Item("strDSN")
                strDatabase = dr.Item("strDatabase")
                strUSER = Crypto.Decrypt(GetColumnValue(dr, "strUserID", ""), 13231)
                strPWD = Crypto.Decrypt(GetColumnValue(dr, "strPassword", ""), 13231)
                Exit For
            Next
        End With

        ' With no query text only the connection is opened, using strings built here rather than
        ' by GetConnectionString. A type outside the listed cases, including "" when no row
        ' matched, opens nothing and returns False without any message.
        If strDataSource.Length = 0 Then
            Select Case strDataType
                Case "SQL Server", "SQL Server 6.5", "Acu4GL SQL"
                    ' Reads the stored authentication text directly rather than _gblnWinAuth, so
                    ' this test neither depends on nor changes that flag.
                    If strAuthentication = "Windows Authentication" Then
                        strConnString = "Server=" & strDSN & ";Database=" & strDatabase & ";Integrated Security=True"
                    Else
                        strConnString = "Server=" & strDSN & ";Database=" & strDatabase & ";UID=" & strUSER & ";PWD=" & strPWD & ";Integrated Security=False"
                    End If
                    Try
                        Using sqlConnection As New SqlConnection(strConnString)
                            ' Open throws on a bad server, credentials or database, which lands in
                            ' the catch with the same failure text; success messages depend on
                            ' blnDisplaySuccess, but failure messages are always shown.
                            sqlConnection.Open()
                            If sqlConnection.State = ConnectionState.Open Then
                                'test connection success
                                If blnDisplaySuccess = True Then
                                    Call Beep()
                                    MessageBox.Show("Connection to SQL Server was successful.", "SQL Server Connection Successful", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                                End If
                                blnIsValidConnectionString = True
                            Else
                                MessageBox.Show("Connection to SQL Server failed." & vbCrLf & vbCrLf & _
                                "Please verify the SQL Server Name, Authentication, User Name, Password, Database Name and try again.", "SQL Server Connection Failed", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                blnIsValidConnectionString = False
                            End If
                            sqlConnection.Close()
                        End Using

                    Catch ex As Exception
                        Call Beep()
                        MessageBox.Show("Connection to SQL Server failed." & vbCrLf & vbCrLf & _
                        "Please verify the SQL Server Name, Authentication, User Name, Password, Database Name and try again.", "SQL Server Connection Failed", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                        blnIsValidConnectionString = False
                    End Try
                Case "MySQL"
                    strConnString = "server=" & strDSN & ";uid=" & strUSER & ";pwd=" & strPWD & ";database=" & strDatabase & ";"
                    Try
                        Using mySQLConnection As New MySql.Data.MySqlClient.MySqlConnection(strConnString)
                            mySQLConnection.Open()
                            If mySQLConnection.State = ConnectionState.Open Then
                                'test connection success
                                If blnDisplaySuccess = True Then
                                    Call Beep()
                                    MessageBox.Show("Connection to MySQL Server was successful.", "MySQL Connection Successful", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                                End If
                                blnIsValidConnectionString = True
                            Else
                                MessageBox.Show("Connection to MySQL Server failed." & vbCrLf & vbCrLf & _
                                "Please verify the Server, User ID, Password, Database Name and try again.", "MySQL Connection Failed", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                blnIsValidConnectionString = False
                            End If
                            mySQLConnection.Close()
                        End Using
                    Catch ex As Exception
                        Call Beep()
                        MessageBox.Show("Connection to MySQL failed." & vbCrLf & vbCrLf & _
                        "Please verify the Server, User ID, Password, Database Name and try again.", "MySQL Connection Failed", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                        blnIsValidConnectionString = False
                    End Try
                Case "XDBC"
                    strConnString = "DSN=" & strDSN & ";UID=" & strUSER & ";PWD=" & strPWD & ";"
                    Try
                        Using xdbcConnection As OdbcConnection = New OdbcConnection(strConnString)
                            ' The ODBC test bounds opening the connection at 15 seconds.
                            xdbcConnection.ConnectionTimeout = 15
                            xdbcConnection.Open()
                            If xdbcConnection.State = ConnectionState.Open Then
                                'test connection success
                                If blnDisplaySuccess = True Then
                                    Call Beep()
                                    MessageBox.Show("Connection to XDBC server was successful.", "XDBC Connection Successful", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                                End If
                                blnIsValidConnectionString = True
                            Else
                                MessageBox.Show("Connection to XDBC Server failed." & vbCrLf & vbCrLf & _
                                "Please verify the DSN, User ID, Password and try again.", "XDBC Connection Failed", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                blnIsValidConnectionString = False
                            End If
                            xdbcConnection.Close()
                        End Using
                    Catch ex As Exception
                        Call Beep()
                        MessageBox.Show("Connection to XDBC failed." & vbCrLf & vbCrLf & _
                        "Please verify the DSN, User ID, Password and try again.", "XDBC Connection Failed", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                        blnIsValidConnectionString = False
                    End Try
                Case "Oracle"
                    strConnString = "Data Source=" & strDSN & ";User ID=" & strUSER & ";Password=" & strPWD & ";Integrated Security=no"
                    Try
                        Using oracleConnection As New OracleConnection(strConnString)
                            oracleConnection.Open()
                            If oracleConnection.State = ConnectionState.Open Then
                                'test connection success
                                If blnDisplaySuccess = True Then
                                    Call Beep()
                                    MessageBox.Show("Connection to Oracle was successful.", "Oracle Connection Successful", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                                End If
                                blnIsValidConnectionString = True
                            Else
                                MessageBox.Show("Connection to Oracle failed." & vbCrLf & vbCrLf & _
                                "Please verify the Oracle Data Source, User Name, Password and try again.", "Oracle Connection Failed", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                blnIsValidConnectionString = False
                            End If
                            oracleConnection.Close()
                        End Using
                    Catch ex As Exception
                        Call Beep()
                        MessageBox.Show("Connection to Oracle failed." & vbCrLf & vbCrLf & _
                        "Please verify the Oracle Data Source, User Name, Password and try again.", "Oracle Connection Failed", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                        blnIsValidConnectionString = False
                    End Try
                Case "DB2"
                    strConnString = "Server=" & strDSN & ";Database=" & strDatabase & ";UID=" & strUSER & ";PWD=" & strPWD & ""
                    Try
                        Using db2Connection As New IBM.Data.DB2.DB2Connection(strConnString)
                            db2Connection.Open()
                            If db2Connection.State = ConnectionState.Open Then
                                'test connection success
                                If blnDisplaySuccess = True Then
                                    Call Beep()
                                    MessageBox.Show("Connection to DB2 Server was successful.", "DB2 Connection Successful", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                                End If
                                blnIsValidConnectionString = True
                            Else
                                MessageBox.Show("Connection to DB2 Server failed." & vbCrLf & vbCrLf & _
                                "Please verify the Server, User ID, Password, Database Name and try again.", "DB2 Connection Failed", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                blnIsValidConnectionString = False
                            End If
                            db2Connection.Close()
                        End Using
                    Catch ex As Exception
                        Call Beep()
                        MessageBox.Show("Connection to DB2 failed." & vbCrLf & vbCrLf & _
                        "Please verify the Server, User ID, Password, Database Name and try again.", "DB2 Connection Failed", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                        blnIsValidConnectionString = False
                    End Try
                Case "MS Access"
                    ' As in GetConnectionString, the stored strDatabase is the file path and no
                    ' user name or password goes into this string.
                    strConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDatabase & ""
                    Try
                        Using msAccessConnection As New OleDbConnection(strConnString)
                            msAccessConnection.Open()
                            If msAccessConnection.State = ConnectionState.Open Then
                                'test connection success
                                If blnDisplaySuccess = True Then
                                    Call Beep()
                                    MessageBox.Show("Connection to MS Access was successful.", "MS Access Connection Successful", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                                End If
                                blnIsValidConnectionString = True
                            Else
                                MessageBox.Show("Connection to MS Access failed." & vbCrLf & vbCrLf & _
                                "Please verify the User ID, Password, Database Name and try again.", "MS Access Connection Failed", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                                blnIsValidConnectionString = False
                            End If
                            msAccessConnection.Close()
                        End Using
                    Catch ex As Exception
                        Call Beep()
                        MessageBox.Show("Connection to MS Access failed." & vbCrLf & vbCrLf & _
                        "Please verify the User ID, Password, Database Name and try again.", "MS Access Connection Failed", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                        blnIsValidConnectionString = False
                    End Try
            End Select
        Else
            ' With query text, the query runs through GetDashboardData capped at one row under the
            ' panel name "Test", passing the ds that holds only the connection table. Any
            ' non-Nothing table, even an empty one, counts as success.
            Dim tblGetTopQuery As New DataTable
            tblGetTopQuery = GetDashboardData(ds, strDataSource, strConnectionName, 1, "Test")
            ' If the name has no row in ds, GetDashboardData falls back to the sample database, so
            ' the result then describes the sample file instead.
            If Not tblGetTopQuery Is Nothing Then
                If blnDisplaySuccess = True Then
                    Call Beep()
                    MessageBox.Show("Query executed successfully.", "Query Executed Successfully", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                End If
                blnIsValidConnectionString = True
            Else
                Call Beep()
                MessageBox.Show("Query failed to execute." & vbCrLf & vbCrLf & _
                "Please verify the Connection Name & Query and try again.", "Query Failed", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                blnIsValidConnectionString = False
            End If
        End If

        Return blnIsValidConnectionString

    End Function
    ''' <summary>
    ''' Gets the data type of an existing database connection.
    ''' </summary>
    ''' <param name="strConnectionName">Database connection name from the dashboard database.</param>
    ''' <returns>String that contains the data type of the database connection.</returns>
    ''' <remarks></remarks>
    Public Function GetConnectionDataType(Optional ByVal strConnectionName As String = "") As String

        Dim ds As DataSet = New DataSet
        Dim strDataType As String = ""
        Dim dr As Object
        Dim dr1 As DataRow

        Try
            'Get database connection record.
            ds = DashboardDatabaseOpen("tblSMDashboardConnection", "")
            If strConnectionName = "" Then
                'Get the first connection name defined in the tblSMDashboardConnection table.
                For Each dr In ds.Tables("tblSMDashboardConnection").Rows
                    strDataType = dr("strConnectionName")
                    Exit For
                Next
            Else
                'Get the connection name passed in to this function.
                With ds.Tables("tblSMDashboardConnection")
                    ' Returns the strDataType of the first row matching the name and current user,
                    ' or "" when none matches.
                    For Each dr1 In .Select("strConnectionName = '" & Replace(strConnectionName, "'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                        strDataType = dr1.Item("strDataType")
                        Exit For
                    Next
                End With
            End If

            Return strDataType
        Catch ex As Exception
            ' Any failure, such as the load returning Nothing, gives Nothing instead of "", so
            ' callers comparing the result with "" need to allow for it.
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Gets a SQL query results and display in the DataTable passed in.
    ''' </summary>
    ''' <param name="strSQL">SQL query statement.</param>
    ''' <param name="objDT">DataTable that is passed in to display the query results.</param>
    ''' <returns>Boolean value indicating a true or false of the function results.</returns>
    ''' <remarks></remarks>
    Public Function GetDataTable(ByVal strSQL As String, ByRef objDT As DataTable) As Boolean

        ' Holds the command timeout chosen below from the connection's own timeout.
        Dim intTimeout As Integer = 0
        Try
            ' The connection string comes from the shared _gstrConnString, so this runs against
            ' whichever connection was resolved last, and always through the ODBC provider.
            Dim cnn As New OdbcConnection(_gstrConnString)
            Dim adoDataAdapter As New OdbcDataAdapter(strSQL, cnn)
            Try
                ' ByRef lets a Nothing argument come back as a new table. An existing table keeps
                ' its rows and Fill adds to them, or refreshes rows whose primary key already
                ' exists, since key information is loaded.
                If IsNothing(objDT) Then objDT = New DataTable
                ' The table is renamed "Table" on every call, replacing any name the caller gave
                ' it.
                objDT.TableName = "Table"
                ' AddWithKey loads primary key information from the source along with the columns,
                ' which lets later Fill calls refresh existing rows by key.
                adoDataAdapter.MissingSchemaAction = MissingSchemaAction.AddWithKey
                cnn.Open()
                ' The command timeout is at least 30 seconds: a connection timeout of 15 gives 30,
                ' and one of 60 gives 60.
                If cnn.ConnectionTimeout < 30 Then
                    intTimeout = 30
                Else
                    intTimeout = cnn.ConnectionTimeout
                End If
                adoDataAdapter.SelectCommand.CommandTimeout = intTimeout
                adoDataAdapter.Fill(objDT)
                Return True
            Catch ex As Exception
                UpdateLog(ex.Message, "")
                Return False
            Finally
                ' Cleanup runs whether Fill succeeded or not, closing the connection before
                ' disposing the adapter and the connection.
                If cnn.State <> ConnectionState.Closed Then cnn.Close()
                If Not IsNothing(adoDataAdapter) Then adoDataAdapter.Dispose()
                If Not IsNothing(cnn) Then cnn.Dispose()
            End Try
        Catch ex As Exception
            ' This outer catch covers failures before the inner Try starts, such as the connection
            ' or adapter constructor rejecting its arguments.
            UpdateLog(ex.Message, "")
            Return False

        End Try
    End Function
    ''' <summary>
    ''' Gets the query results for a table's field definition and display in the DataTable passed in.
    ''' </summary>
    ''' <param name="objDT">DataTable that is passed in to display the query results.</param>
    ''' <param name="strTableName">Table name.</param>
    ''' <returns>Boolean value indicating a true or false of the function results.</returns>
    ''' <remarks></remarks>
    Public Function TableFieldList(ByRef objDT As DataTable, ByVal strTableName As String) As Boolean
        Try

            ' Reads one table's field list from the genesis_columns catalog. The name is
            ' upper-cased and its quotes doubled before it goes into the literal, and rows come
            ' back in position order under aliased column names.
            Dim strSQL As String = "SELECT C_POSITION FieldPosition, " & _
                                   "     C_NAME FieldName, " & _
                                   "     C_TYPE FieldTypeID, " & _
                                   "     C_LENGTH FieldLength, " & _
                                   "     C_PRECISION FieldPrecision, " & _
                                   "     C_SCALE FieldScale " & _
                                   " FROM  genesis_columns" & _
                                   " WHERE C_TABLE = '" & strTableName.ToUpper.Replace("'", "''") & "'" & _
                                   " ORDER BY C_POSITION "

            ' The empty If branch leaves success alone; a False from GetDataTable, which has
            ' already logged the cause, becomes an exception so the catch below logs again and
            ' returns False.
            If GetDataTable(strSQL, objDT) Then
            Else
                Throw New Exception
            End If

            Return True
        Catch ex As Exception
            UpdateLog(ex.Message, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Gets the number of rows specified to display after sorting the dataset.
    ''' </summary>
    ''' <param name="ds">Dataset.</param>
    ''' <param name="intRows">Integer value indicating the number of rows to get after sorting the number of rows in the dataset.</param>
    ''' <returns>Dataset that contains the top rows in all columns.</returns>
    ''' <remarks></remarks>
    Public Function GetTopQuery(ByVal ds As DataSet, ByVal intRows As Integer) As DataTable
        ' Sorting the DefaultView also changes the sort the caller sees on ds.Tables(0). The sort
        ' column is fixed, so the first table needs AGCUS_YTD_SLS; this line runs outside the Try,
        ' so a missing column or an empty DataSet throws to the caller.
        Dim dv As DataView = ds.Tables(0).DefaultView
        dv.Sort = "AGCUS_YTD_SLS DESC"
        'Create a results dataset
        Dim ds2 As DataSet = New DataSet
        ' Clone copies the columns and constraints but no rows, so the result keeps the source
        ' schema.
        Dim dt2 As DataTable = dv.Table.Clone()
        Try
            ds2.Tables.Add(dt2)

            'Now transfer the contents from the dataview's table to the results table at the correct row index 
            Dim intNumRows As Integer = 0
            ' intNumRows is the smaller of the row count and intRows: 12 rows with intRows = 5
            ' gives 5, and 3 rows gives 3. A negative intRows leaves the loop empty and returns a
            ' table with no rows.
            If dv.Count > intRows Then intNumRows = intRows
            If dv.Count <= intRows Then intNumRows = dv.Count
            For counter As Integer = 0 To intNumRows - 1
                ' Rows are read through the view, so counter follows the descending sort;
                ' ImportRow keeps each row's original row state, which the AcceptChanges below
                ' resets.
                Dim dr As DataRow = dv.Item(counter).Row
                ds2.Tables(0).ImportRow(dr)
            Next
            'We've finished adding rows to the table, so finalize rowstate    
            ds2.AcceptChanges()

            'Use the results table 
            Dim table As DataTable = ds2.Tables(0)

            Return table
        Catch ex As Exception
            UpdateLog(ex.Message, "")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Gets the maximum value of a set of values.
    ''' </summary>
    ''' <param name="Values">Array object that contains the set of values.</param>
    ''' <returns>Object that contains the maximum value.</returns>
    ''' <remarks></remarks>
    Public Function Max(ByVal ParamArray Values() As Object) As Object
        Dim I As Integer
        Dim objTemp As Object

        Try
            ' The first element seeds the maximum, so an empty argument list throws here and the
            ' catch returns Nothing. Comparison is late-bound, so mixed types are converted by
            ' Visual Basic rules, and a failed conversion also ends in Nothing.
            objTemp = Values(LBound(Values))

            For I = LBound(Values) + 1 To UBound(Values)

                ' Strictly greater means ties keep the earlier element: Max(3, 9, 4, 9) returns
                ' the 9 at index 1.
                If Values(I) > objTemp Then

                    objTemp = Values(I)

                End If

            Next

            Return objTemp
        Catch ex As Exception
            UpdateLog(ex.Message, "")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Gets the maximum value in an array.
    ''' </summary>
    ''' <param name="TheArray">Object array.</param>
    ''' <returns>Integer value of the maximum value in the array.</returns>
    ''' <remarks></remarks>
    Public Function MaxValOfIntArray(ByRef TheArray As Object) As Integer
        ' Assumes index 0 is the first element and tracks the position of the largest value rather
        ' than the value itself. Example {4, 7, 2}: index 1 wins and 7 is returned.
        Dim intMaxIndex As Integer = 0

        ' This scan runs outside the Try, so a comparison that cannot be made throws to the
        ' caller. An empty array skips the loop, and reading index 0 then fails inside the Try,
        ' which gives 0.
        For i As Integer = 1 To UBound(TheArray)
            If TheArray(i) > TheArray(intMaxIndex) Then intMaxIndex = i
        Next i
        Try
            ' CInt rounds a non-integer maximum to the nearest integer, sending halves to the even
            ' neighbour, and a value that cannot be converted returns 0.
            Return CInt(TheArray(intMaxIndex))
        Catch
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Updates date data type column values into proper system default short date format field.
    ''' </summary>
    ''' <param name="dt">DataTable with data rows.</param>
    ''' <returns>DataTable</returns>
    ''' <remarks>No changes are made to date values contained in ICT nor Work Order programs.</remarks>
    Public Function UpdateDateFormat(dt As DataTable) As DataTable

        Dim dat As DateTime
        Dim rw As Object
        Dim strField As String = ""

        Try
            ' The columns are copied into a list first because qualifying columns are added and
            ' removed during the loop; enumerating dt.Columns directly would fail after the first
            ' change.
            For Each col As DataColumn In dt.Columns.Cast(Of DataColumn)().ToList()
                Dim value As String = ""
                Try
                    ' Only the first row decides the column's type; numeric columns qualify as
                    ' well, since the value is turned into text. An empty table or a null first
                    ' value cannot become a String, so the exception is swallowed, value stays ""
                    ' and the column is skipped.
                    value = dt.Rows(0)(col)
                Catch ex As Exception
                End Try
                ' Three checks must pass: numeric text, exactly eight characters, and a real
                ' yyyyMMdd calendar value. "12345678" passes the first two but fails the parse on
                ' month 56, so that column stays as it is.
                If IsNumeric(value) And value.Length = 8 Then
                    If DateTime.TryParseExact(value, "yyyyMMdd", CultureInfo.CurrentCulture, DateTimeStyles.AdjustToUniversal, dat) Then
                        strField = col.ToString
                        ' The replacement is built under the temporary name SortDate and appended,
                        ' so the converted column ends up last in column order. If the table
                        ' already has a column named SortDate, Add throws and the outer catch
                        ' returns dt with the earlier conversions kept.
                        dt.Columns.Add("SortDate", GetType(System.DateTime))
                        For Each rw In dt.Rows
                            ' A later value that is no date, such as a zero date, a blank or a
                            ' null, is left empty.
                            If DateTime.TryParseExact(rw(col).ToString, "yyyyMMdd", CultureInfo.CurrentCulture, DateTimeStyles.AdjustToUniversal, dat) Then
                                rw("SortDate") = dat
                            Else
                                rw("SortDate") = DBNull.Value
                            End If
                        Next
                        ' Removing the original and renaming the new column restores the old name,
                        ' which also frees SortDate for the next qualifying column.
                        dt.Columns.Remove(strField)
                        dt.Columns("SortDate").ColumnName = strField
                    End If
                End If
            Next

            Return dt

        Catch ex As Exception
            ' Any failure returns the same table, changed up to the point of failure; both paths
            ' return the table that was passed in.
            Return dt
        End Try

    End Function

    ''' <summary>
    ''' Parses strDate in the exact given format and returns only its date part; text that does not
    ''' match returns Nothing, which for a Date is the default minimum Date value, not a null.
    ''' </summary>
    Public Function ConvertDateFormat(ByVal strDate As String, Optional ByVal strFormat As String = "yyyyMMdd") As Date
        Dim tempDate As Date

        If DateTime.TryParseExact(strDate, strFormat, CultureInfo.CurrentCulture, DateTimeStyles.AdjustToUniversal, tempDate) Then
            Return tempDate.Date
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Returns the output column names of a SELECT text: the aliases after AS when any are found,
    ''' otherwise the comma-separated select items, with quotes, brackets and parentheses removed.
    ''' Any failure is logged and returns Nothing.
    ''' </summary>
    Public Function GetColumnNamesWithAliases(strQuery As String) As ArrayList
        Dim strResults As New ArrayList
        Dim arrSplitResults() As String
        Dim strTemp As String = ""
        Dim intPiece As Integer = 0
        Try
            Dim indexOfFrom As Integer
            strTemp = ""
            ' Text up to and including "SELECT " is dropped; if that word is absent, IndexOf gives
            ' -1 and the cut starts at index 6.
            indexOfFrom = strQuery.IndexOf("SELECT ", StringComparison.OrdinalIgnoreCase)
            strQuery = strQuery.Substring(indexOfFrom + 7)

            ' The list ends at the first "FROM ", wherever it occurs; if there is none, Substring
            ' receives -1, throws, and the method returns Nothing.
            indexOfFrom = strQuery.IndexOf("FROM ", StringComparison.OrdinalIgnoreCase)
            strQuery = strQuery.Substring(0, indexOfFrom)

            ' These characters are stripped once from the whole list, so [Total Sales] becomes
            ' Total Sales and CAST(b AS FLOAT) becomes CASTb AS FLOAT.
            Dim chars = "'""[]()".ToCharArray()

            For Each c In chars
                strQuery = strQuery.Replace(c, "")
            Next

            intPiece = 0
            ' Splitting on " as " makes piece 0 the text before the first alias, and each later
            ' piece starts with an alias. Example: "SELECT a AS x, b AS y FROM t" splits into "a",
            ' "x, b" and "y ", which yield x and y.
            arrSplitResults = Regex.Split(strQuery, " as ", RegexOptions.IgnoreCase)
            For Each arrValue In arrSplitResults

                For i As Integer = 0 To arrValue.Length - 1
                    ' Cutting at the first comma keeps only the alias, so "x, CASTb" becomes "x".
                    ' The cut is written back into the array and read below through intPiece,
                    ' which always matches the index of arrValue.
                    If arrValue(i) = "," Then
                        arrSplitResults(intPiece) = arrValue.Substring(0, i)
                        Exit For
                    End If

                Next

                ' Piece 0 never holds an alias and is skipped; the last piece has no comma and is
                ' used whole after trimming.
                If intPiece > 0 Then
                    strTemp = TrimStringSpaces(arrSplitResults(intPiece))
                    ' A CAST target type arrives as a piece of its own; the comparison is
                    ' case-sensitive, so only an upper-case FLOAT is dropped.
                    If strTemp <> "FLOAT" Then
                        strResults.Add(strTemp)
                    End If
                End If
                intPiece += 1
            Next

            ' The fallback also runs when every alias found was FLOAT. Example: "SELECT a, b FROM
            ' t" gives a and b, and "SELECT * FROM t" gives an empty list.
            If strResults.Count = 0 Then
                'if using aliases it returns blank check for *
                arrSplitResults = strQuery.Split(",")
                For Each arrValue In arrSplitResults

                    indexOfFrom = arrValue.IndexOf(" AS ", StringComparison.OrdinalIgnoreCase)
                    If indexOfFrom >= 0 Then
                        ' An item that still contains " AS " keeps only the text after it.
                        arrValue = arrValue.Substring(indexOfFrom + 4, arrValue.Length - indexOfFrom - 4)
                    End If

                    For Each c In chars
                        arrValue = arrValue.Replace(c, "")
                    Next

                    arrValue = TrimStringSpaces(arrValue)
                    ' After trimming only a bare "*" can match, so items such as t.* stay in the
                    ' list.
                    If arrValue = "*" Or arrValue = "* " Or arrValue = " *" Or arrValue = " * " Then
                        Continue For
                    End If
                    strResults.Add(arrValue)
                Next
            End If
            Return strResults
        Catch ex As Exception
            UpdateLog(ex.Message, "")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Collapses each run of whitespace, tabs and line breaks included, into one space and drops
    ''' leading and trailing whitespace: "  a \t b  " becomes "a b". A Nothing argument throws at
    ''' the StringBuilder line, while the optional default gives "".
    ''' </summary>
    Public Function TrimStringSpaces(Optional ByVal strColumnName As String = "") As String
        Dim i As Integer
        Dim bLastCharEmpty As Boolean
        Dim bCharEmpty As Boolean
        Dim sb As New StringBuilder(strColumnName.Length)
        For i = 0 To strColumnName.Length - 1
            bLastCharEmpty = bCharEmpty
            bCharEmpty = Char.IsWhiteSpace(strColumnName.Chars(i))

            If (bCharEmpty = False) Then
                ' A space is written only before a following non-blank character and never at the
                ' start, which is what removes the leading and trailing whitespace.
                If bLastCharEmpty AndAlso sb.Length > 0 Then
                    sb.Append(Space(1))
                End If

                sb.Append(strColumnName.Chars(i))
            End If
        Next i
        Return sb.ToString()
    End Function
End Module
