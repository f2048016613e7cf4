''' <summary>
''' Brings the local Jet dashboard database up to the schema and data layout of the running build.
''' The stored version number and default user are read from the settings table and compared with
''' the application's own version. When the stored version is older, a chain of migration blocks
''' runs in ascending threshold order. Each block is guarded by `dblVersion &lt; n`, so a very old
''' database passes through every later block in turn. All blocks share one open connection, one
''' command and one SQL buffer. After the last block, the new version number and a timestamp are
''' written back so the next run skips the chain.
''' </summary>
Module Update

    ''' <summary>
    ''' Returns False only when the settings table cannot be read at all. Otherwise it returns True,
    ''' including when a migration step fails and is only logged. The blocks below must stay in
    ''' ascending order because later ones depend on earlier ones: the 2.84 block adds columns to
    ''' the tab table created in the 2.74 block, and the 3.13 block alters the report tables created
    ''' in the 3.11 block.
    ''' </summary>
    Public Function UpdateDashboardDatabase() As Boolean

        'Open existing database

        Dim ds As New DataSet
        ' Holds the first settings row's default user. The 3.13 block later writes this value into
        ' every table's new strUserName column. It stays empty when the settings table has no
        ' rows.
        Dim strDefaultUser As String = ""
        ' Starts at 0, so an empty settings table or a failed read makes every migration block
        ' run.
        Dim dblVersion As Double = 0
        ' The target version; it is stored in the settings table at the end of a successful chain.
        Dim thisVersion As Double = Version.VersionNumber
        Dim dtCurrent As DataTable
        ' Reused in the panel-column conversion loop to hold each column's format and footer text
        ' before the "None" check.
        Dim strTrim As String

        Try
            ' This read-only connection is scoped by Using so it is disposed before the migration
            ' connection is opened. Fill opens and closes it on its own.
            Using conn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\Dashboard.ddb")

                Dim da As New OleDbDataAdapter("SELECT * FROM tblSMDashboardSetting", conn)
                da.Fill(ds, "tblSMDashboardSetting")

            End Using
        Catch ex As Exception
            ' A missing file, provider or settings table ends the call here, and no migration is
            ' attempted.
            Return False
        End Try
        If ds Is Nothing Then Return False

        Try
            dtCurrent = ds.Tables("tblSMDashboardSetting")
            ' Only the first row is used; Exit For stops after it. With zero rows the loop body
            ' never runs, so the version stays 0 and the user stays empty.
            For Each drowCurrent In dtCurrent.Rows
                ' This relies on implicit conversion from the row value to Double. A DBNull value
                ' throws, and the Catch below then treats the database as version 0.
                dblVersion = drowCurrent("dblVersionNumber")
                ' The strDefaultUser column is only added by the 2.64 block. If it is missing or
                ' Null, the exception resets dblVersion to 0 even though the line above already
                ' read a real version. For example, a database stamped 2.70 but lacking this
                ' column reruns the whole chain from the start.
                strDefaultUser = drowCurrent("strDefaultUser")
                Exit For
            Next
        Catch ex As Exception
            ' Any read failure is treated as the oldest possible database, so every block is
            ' tried.
            dblVersion = 0
        End Try

        ' Equal or newer stored versions skip all work. For example, stored 3.17 with running 3.17
        ' returns True immediately.
        If dblVersion < thisVersion Then  'Version is less than install

            ' This connection stays open for the whole chain. It is closed either after the
            ' version stamp or in the outer Catch. Every AccessData helper below receives it as
            ' its first argument.
            Dim objConnection As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Application.Info.DirectoryPath & "\Dashboard.ddb")
            objConnection.Open()
            ' One command object serves every raw SQL statement below. Its Parameters collection
            ' survives between executions, so the steps that bind `?` markers clear it before and
            ' after use.
            Dim objCommand As OleDbCommand = objConnection.CreateCommand
            ' A shared buffer for every statement. Each step either resets Length to 0 right after
            ' taking ToString, or resets it before appending, so no text carries over between
            ' statements.
            Dim strSQL As New Text.StringBuilder
            Dim strLicenseKey As String
            Dim strMacAddress As String

            ' Exceptions not caught by an inner Try land in the outer Catch. That skips all
            ' remaining blocks and the version stamp, so the stored version stays old and the next
            ' call starts again from it.
            Try
                ' Updated to 2.59?
                If dblVersion < 2.63 Then
                End If
                'Updated to 2.60?
                If dblVersion < 2.64 Then '2.28.2012
                    ' The license key is built from this machine's MAC address and an expiry date
                    ' 30 days after today.
                    strMacAddress = DashboardLoad.GetMacAddress
                    ' The generated key is passed as the last argument when the strLicenseKey
                    ' column is added.
                    strLicenseKey = Registration.GenerateLicenseKey(DateAdd("D", 30, DateTime.Today), strMacAddress)
                    ' Adds the column that the startup read depends on; until it exists, that read
                    ' falls back to version 0.
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardSetting", "strDefaultUser", "Text", "50", "", "")
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardSetting", "strLicenseKey", "Text", "50", "", strLicenseKey)
                End If
                'Updated to 2.67
                If dblVersion < 2.67 Then '3.12.2012
                    ' New connection columns for authentication mode and database name;
                    ' strDatabase is widened to 255 by later blocks.
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardConnection", "strAuthentication", "Text", "25", "", "")
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardConnection", "strDatabase", "Text", "50", "", "")
                    ' Uses strDataType as both the column to set and the column to match, changing
                    ' connection rows marked "XML" to "Sample".
                    AccessData.DashboardDatabaseUpdateData(objConnection, "tblSMDashboardConnection", "strDataType", "Sample", False, "strDataType", "XML")
                End If
                'Updated to 2.68?
                If dblVersion < 2.68 Then '3.14.2012
                    ' New panels default to the Master class and no drill-down panel; the
                    ' existing-row value given here matches the default.
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanel", "strClass", "Text", "20", "Master", "Master") 'Master/Detail
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanel", "strDrillDownPanel", "Text", "50", "None", "None") 'Drill down panel
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardSetting", "strPassword", "Text", "50", "", "")

                    ' Creates the first form of the saved query joining panel definitions to
                    ' per-user panel placement. Later blocks drop and recreate it with different
                    ' column lists instead of altering it.
                    strSQL.Append("CREATE VIEW qrySMDashboardUser AS ")
                    strSQL.Append("SELECT tblSMDashboardPanelUser.strUserID, ")
                    strSQL.Append("tblSMDashboardPanelUser.strPanelName, ")
                    strSQL.Append("tblSMDashboardPanel.strClass, ") 'Added 27 drill down fields
                    strSQL.Append("tblSMDashboardPanelUser.intColumn, ")
                    strSQL.Append("tblSMDashboardPanelUser.intSort, ")
                    strSQL.Append("tblSMDashboardPanel.strPanelType, ")
                    strSQL.Append("tblSMDashboardPanel.strCaption, ")
                    strSQL.Append("tblSMDashboardPanel.strDatasource, ")
                    strSQL.Append("tblSMDashboardPanel.strDatasource2, ")
                    strSQL.Append("tblSMDashboardPanel.strDateVariable, ")
                    strSQL.Append("tblSMDashboardPanel.strDateVariable2, ")
                    strSQL.Append("tblSMDashboardPanel.strDateFieldName, ")
                    strSQL.Append("tblSMDashboardPanel.strDateFieldName2, ")
                    strSQL.Append("tblSMDashboardPanel.strDateCondition, ")
                    strSQL.Append("tblSMDashboardPanel.strDescription, ")
                    strSQL.Append("tblSMDashboardPanel.strConnectionName, ")
                    strSQL.Append("tblSMDashboardPanel.strStyle, ")
                    strSQL.Append("tblSMDashboardPanel.intRowsReturned, ")
                    strSQL.Append("tblSMDashboardPanel.intRowsVisible, ")
                    strSQL.Append("tblSMDashboardPanel.strChart, ")
                    strSQL.Append("tblSMDashboardPanel.strChartPosition, ")
                    strSQL.Append("tblSMDashboardPanel.strChartColor, ")
                    strSQL.Append("tblSMDashboardPanel.intChartZoom, ")
                    strSQL.Append("tblSMDashboardPanel.intChartHeight, ")
                    strSQL.Append("tblSMDashboardPanel.ysnChartLegend, ")
                    strSQL.Append("tblSMDashboardPanel.strDrillDownPanel, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn1FieldName, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn1DrillDownFieldName, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn1Caption, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn1Alignment, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn1Format, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn1Footer, ")
                    strSQL.Append("tblSMDashboardPanel.intColumn1Width, ")
                    strSQL.Append("tblSMDashboardPanel.ysnColumn1Visible, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn2FieldName, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn2DrillDownFieldName, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn2Caption, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn2Alignment, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn2Format, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn2Footer, ")
                    strSQL.Append("tblSMDashboardPanel.intColumn2Width, ")
                    strSQL.Append("tblSMDashboardPanel.ysnColumn2Visible, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn3FieldName, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn3DrillDownFieldName, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn3Caption, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn3Alignment, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn3Format, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn3Footer, ")
                    strSQL.Append("tblSMDashboardPanel.intColumn3Width, ")
                    strSQL.Append("tblSMDashboardPanel.ysnColumn3Visible, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn4FieldName, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn4DrillDownFieldName, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn4Caption, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn4Alignment, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn4Format, ")
                    strSQL.Append("tblSMDashboardPanel.strColumn4Footer, ")
                    strSQL.Append("tblSMDashboardPanel.intColumn4Width, ")
                    strSQL.Append("tblSMDashboardPanel.ysnColumn4Visible ")
                    strSQL.Append("FROM tblSMDashboardPanel ")
                    strSQL.Append("INNER JOIN tblSMDashboardPanelUser ON tblSMDashboardPanel.strPanelName = tblSMDashboardPanelUser.strPanelName")
                    ' Runs without its own Try. If the view already exists, the exception goes to
                    ' the outer handler, which stops every later block and leaves the version
                    ' unstamped.
                    objCommand.CommandText = strSQL.ToString : strSQL.Length = 0 : objCommand.ExecuteNonQuery()

                    ' The old drill-down columns are removed only after the view is created; the
                    ' view does not reference them.
                    AccessData.DashboardDatabaseDeleteField(objConnection, "tblSMDashboardPanel", "ysnDrillDown")
                    AccessData.DashboardDatabaseDeleteField(objConnection, "tblSMDashboardPanel", "strDrillDownType")
                    AccessData.DashboardDatabaseDeleteField(objConnection, "tblSMDashboardPanel", "strDrillDownName")
                    AccessData.DashboardDatabaseDeleteField(objConnection, "tblSMDashboardPanel", "strDrillDownField")

                End If
                'Updated to 2.73
                If dblVersion < 2.73 Then 'new panel rename - 4.26.2012
                    ' Adds a per-panel column used when a panel is renamed.
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanel", "strPanelNameDuplicate", "Text", "50", "", "")
                End If
                'Updated to 2.74
                If dblVersion < 2.74 Then 'Allowing columns to move to Tabs - add tabs table - 5.3.2012


                    ' The placement key is dropped first so strTabName can be added and the key
                    ' rebuilt including it. After that, the same user, panel and column can appear
                    ' on several tabs.
                    AccessData.DashboardDatabaseDeletePrimaryKey(objConnection, "tblSMDashboardPanelUser", "pk_PanelName")
                    ' Existing settings rows get "Home" as the default tab, matching the Home row
                    ' inserted into the new tab table below.
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardSetting", "strDefaultTabName", "Text", "50", "", "Home")
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardSetting", "ysnAutoRefresh", "BIT", "25", "", "")
                    ' Existing placements are put on the "Home" tab before the four-column key is
                    ' recreated.
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanelUser", "strTabName", "Text", "50", "", "Home")

                    ' The key now spans user, tab, panel and column. It is rebuilt only after
                    ' strTabName exists and is filled.
                    AccessData.DashboardDatabaseAddPrimaryKey(objConnection, "tblSMDashboardPanelUser", "pk_PanelName", "strUserID, strTabName, strPanelName, intColumn")

                    'Add tabs table.  Insert Home Tab into table.
                    Try
                        ' The tab table is keyed by tab name, with a rename column alongside it.
                        ' The 2.84 and 3.13 blocks later add width columns, strUserName and a
                        ' counter key to it.
                        strSQL.Append("CREATE TABLE tblSMDashboardPanelTab (")
                        strSQL.Append("strTabName NVARCHAR(50), ")
                        strSQL.Append("intSort SMALLINT, ")
                        strSQL.Append("strRenameTabName NVARCHAR(50), ")
                        strSQL.Append("CONSTRAINT [pk_TabName] PRIMARY KEY (strTabName))")
                        objCommand.CommandText = strSQL.ToString : strSQL.Length = 0 : objCommand.ExecuteNonQuery()

                        ' Seeds the Home tab with sort 1 and an empty rename value, so placements
                        ' moved to "Home" above have a matching tab row.
                        strSQL.Append("INSERT INTO tblSMDashboardPanelTab VALUES (")
                        strSQL.Append("'Home', ")
                        strSQL.Append("'1', ")
                        strSQL.Append("'')")
                        objCommand.CommandText = strSQL.ToString : strSQL.Length = 0 : objCommand.ExecuteNonQuery()

                    Catch ex As Exception
                        ' A failure here, such as the table already existing, is logged and the
                        ' rest of the block continues.
                        Log.UpdateLog(ex.Message, "")
                    End Try

                    '5.7.2012
                    AccessData.DashboardDatabaseDeleteData(objConnection, "tblSMDashboardPanel", "strPanelName")
                    ' Each call fills Null values in one panel column with a default by passing
                    ' "Is Null" as the match value. This gives older panel rows the same defaults
                    ' that new panels get.
                    AccessData.DashboardDatabaseUpdateData(objConnection, "tblSMDashboardPanel", "strPanelType", "User", False, "strPanelType", "Is Null")
                    AccessData.DashboardDatabaseUpdateData(objConnection, "tblSMDashboardPanel", "strDateCondition", "None", False, "strDateCondition", "Is Null")
                    AccessData.DashboardDatabaseUpdateData(objConnection, "tblSMDashboardPanel", "strClass", "Master", False, "strClass", "Is Null")
                    AccessData.DashboardDatabaseUpdateData(objConnection, "tblSMDashboardPanel", "strDrillDownPanel", "None", False, "strDrillDownPanel", "Is Null")
                    AccessData.DashboardDatabaseUpdateData(objConnection, "tblSMDashboardPanel", "strDrillDownPanel", "None", False, "strDrillDownPanel", "Is Null")
                    AccessData.DashboardDatabaseUpdateData(objConnection, "tblSMDashboardPanel", "strStyle", "Grid", False, "strStyle", "Is Null")
                    ' Row counts default to 5 for both returned and visible rows when they were
                    ' never set.
                    AccessData.DashboardDatabaseUpdateData(objConnection, "tblSMDashboardPanel", "intRowsReturned", 5, False, "intRowsReturned", "Is Null")
                    AccessData.DashboardDatabaseUpdateData(objConnection, "tblSMDashboardPanel", "intRowsVisible", 5, False, "intRowsVisible", "Is Null")
                    AccessData.DashboardDatabaseUpdateData(objConnection, "tblSMDashboardPanel", "strConnectionName", "None", False, "strConnectionName", "Is Null")

                End If
                'Updated to 2.76
                If dblVersion < 2.76 Then 'Date Condition with Summit Date Filters - 6.6.2012

                    ' Widens the date field name column to 255 characters so longer date
                    ' expressions fit.
                    AccessData.DashboardDatabaseAlterTextFieldSize(objConnection, "tblSMDashboardPanel", "strDateFieldName", "Text", 255)

                End If
                'Updated to 2.77
                If dblVersion < 2.77 Then 'Add second date field - 6.15.2012

                    ' Second date field and variable columns used by the date-condition logic; the
                    ' variable column gets "@DATE@" as its given value.
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanel", "strDateFieldName2", "Text", 255, "", "") 'Additional Date Condition
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanel", "strDateVariable2", "Text", 25, "", "@DATE@") 'Additional Date Condition

                End If
                'Updated to 2.78
                If dblVersion < 2.78 Then

                End If
                'Updated to 2.79
                If dblVersion < 2.82 Then 'Fix update for 2.79 - 10.18.2012 - Add larger database field - expand to 255 - 10.19.2012
                    ' Widens strDatabase to 255; the 3.11 block repeats the same widening, so a
                    ' database that passed this step sees it twice.
                    AccessData.DashboardDatabaseAlterTextFieldSize(objConnection, "tblSMDashboardConnection", "strDatabase", "Text", 255)
                End If
                'Updated to 2.80 & 2.81
                If dblVersion < 2.83 Then 'Auto Refresh - 12.19.2012

                    ' Adds the auto-refresh interval in minutes with 15 as its value, and the
                    ' other display and grid-behaviour flags below as YesNo columns.
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardSetting", "intAutoRefreshMinute", "Integer", "25", 15, 15)
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardSetting", "ysnRefreshTab", "YesNo", "25", True, 0)
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardSetting", "ysnRememberUserName", "YesNo", "25", True, 1)
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardSetting", "ysnColumnFiltering", "YesNo", "25", True, 1)
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardSetting", "ysnColumnSorting", "YesNo", "25", True, 1)
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardSetting", "ysnColumnMoving", "YesNo", "25", True, 1)
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardSetting", "ysnColumnResizing", "YesNo", "25", True, 1)

                End If
                'Updated to 2.84
                If dblVersion < 2.84 Then 'Column based dashboard - 1.9.2012

                    ' Fiscal year start month and day both begin at 1.
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardSetting", "intFiscalYearMonth", "Integer", "25", 1, 1) 'change to month column (MM)
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardSetting", "intFiscalYearDay", "Integer", "25", 1, 1) 'change to day column (DD)

                    'Add panel column width columns
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanelTab", "intColumnCount", "Integer", "25", 2, 2) 'Column Count 1-6
                    ' Each of the six column widths starts at 375 pixels; intColumnCount above
                    ' starts at 2.
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanelTab", "intColumn1Width", "Integer", "25", 375, 375) 'Column 1 Width in Pixels
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanelTab", "intColumn2Width", "Integer", "25", 375, 375) 'Column 2 Width in Pixels
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanelTab", "intColumn3Width", "Integer", "25", 375, 375) 'Column 3 Width in Pixels
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanelTab", "intColumn4Width", "Integer", "25", 375, 375) 'Column 4 Width in Pixels
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanelTab", "intColumn5Width", "Integer", "25", 375, 375) 'Column 5 Width in Pixels
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanelTab", "intColumn6Width", "Integer", "25", 375, 375) 'Column 6 Width in Pixels

                    ' Renames one legacy panel type value to "System".
                    AccessData.DashboardDatabaseUpdateData(objConnection, "tblSMDashboardPanel", "strPanelType", "System", False, "strPanelType", "Summit")
                    'Update Panel Type
                    AccessData.DashboardDatabaseUpdateData(objConnection, "tblSMDashboardPanel", "strDrillDownPanel", "None", False, "strDrillDownPanel", "") 'Empty Drill Down
                    ' Panels with an empty type become "User", and the line above turns empty
                    ' drill-down panels into "None".
                    AccessData.DashboardDatabaseUpdateData(objConnection, "tblSMDashboardPanel", "strPanelType", "User", False, "strPanelType", "")
                    'Update Panel Type

                    '2.99 - Change coloring to conditional coloring - create new table
                    Try

                        ' Conditional formatting rules, one row per rule, with an autonumber
                        ' COUNTER key so several rules can target the same panel column.
                        strSQL.Append("CREATE TABLE tblSMDashboardPanelFormat (")
                        strSQL.Append("strPanelName NVARCHAR(50), ")
                        strSQL.Append("strColumn NVARCHAR(50), ")
                        strSQL.Append("strCondition NVARCHAR(25), ")
                        strSQL.Append("strValue1 NVARCHAR(50), ")
                        strSQL.Append("strValue2 NVARCHAR(50), ")
                        strSQL.Append("intBackColor LONG, ")
                        strSQL.Append("strFontStyle NVARCHAR(10), ")
                        strSQL.Append("intFontColor LONG, ")
                        strSQL.Append("strApplyTo NVARCHAR(10), ")
                        strSQL.Append("ysnVisible BIT, ")
                        strSQL.Append("intSort SMALLINT, ")
                        strSQL.Append("intID COUNTER, ")
                        strSQL.Append("CONSTRAINT [pk_intID] PRIMARY KEY (intID))")
                        objCommand.CommandText = strSQL.ToString : strSQL.Length = 0 : objCommand.ExecuteNonQuery()


                    Catch ex As Exception
                        Log.UpdateLog(ex.Message, "")
                    End Try

                    'Add new column record table
                    Try

                        ' This table turns the four fixed column groups on each panel row into one
                        ' row per used column. The loop below fills it from existing panels.
                        strSQL.Append("CREATE TABLE tblSMDashboardPanelColumn (")
                        strSQL.Append("strPanelName NVARCHAR(50), ")
                        strSQL.Append("strColumn NVARCHAR(50), ")
                        strSQL.Append("strCaption NVARCHAR(50), ")
                        strSQL.Append("intWidth SMALLINT, ")
                        strSQL.Append("strAlignment NVARCHAR(25), ")
                        strSQL.Append("strFormat NVARCHAR(25), ")
                        strSQL.Append("strFormatTrue NVARCHAR(25), ")
                        strSQL.Append("strFormatFalse NVARCHAR(25), ")
                        strSQL.Append("strFooter NVARCHAR(25), ")
                        strSQL.Append("strDrillDownColumn NVARCHAR(50), ")
                        strSQL.Append("ysnVisible BIT, ")
                        strSQL.Append("intSort SMALLINT, ")
                        strSQL.Append("intID COUNTER, ")
                        strSQL.Append("CONSTRAINT [pk_intID] PRIMARY KEY (intID))")
                        objCommand.CommandText = strSQL.ToString : strSQL.Length = 0 : objCommand.ExecuteNonQuery()

                        'Loop through the panels and insert into new column table
                        Dim dsPanel As DataSet = DashboardData.DashboardDatabaseOpen("tblSMDashboardPanel", "")
                        ' The panel rows are read through a separate data path after the new
                        ' column table has been created above.
                        Dim dt As DataTable = dsPanel.Tables("tblSMDashboardPanel")
                        dt.DefaultView.Sort = "strPanelName"
                        ' Select with an empty filter returns every panel row, ordered by panel
                        ' name; this array is what the loop walks.
                        Dim drows() As DataRow = dt.Select("", "strPanelName")
                        Dim drow As DataRow
                        Dim strStyle As String
                        Dim intColumn As Integer

                        ' For each panel, column groups 1 to 4 are checked, and only groups with a
                        ' non-empty field name produce a row. For example, a panel with field
                        ' names in groups 1 and 3 yields two rows.
                        For Each drow In drows
                            strStyle = drow("strStyle").ToString
                            For intColumn = 1 To 4
                                If drow("strColumn" & intColumn & "FieldName").ToString.Length > 0 Then
                                    ' Cleared for each INSERT because the number of `?` markers
                                    ' varies with which values are empty.
                                    objCommand.Parameters.Clear()
                                    ' The ten listed columns receive values in this exact order:
                                    ' panel, column, caption, width, alignment, format, footer,
                                    ' drill-down column, visible, sort. strFormatTrue and
                                    ' strFormatFalse are left unset.
                                    strSQL.Append("INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFooter, strDrillDownColumn, ysnVisible, intSort) VALUES (")
                                    strSQL.Append("?, ")
                                    ' OLE DB binds `?` markers by position, not by name, so each
                                    ' AddWithValue must follow the same order as the markers
                                    ' appended to the SQL.
                                    objCommand.Parameters.AddWithValue("?", drow("strPanelName").ToString)
                                    strSQL.Append("?, ")
                                    objCommand.Parameters.AddWithValue("?", drow("strColumn" & intColumn & "FieldName").ToString)
                                    ' An empty caption is written as the literal '' and adds no
                                    ' parameter, so the positional order is kept.
                                    If drow("strColumn" & intColumn & "Caption").ToString.Length > 0 Then
                                        strSQL.Append("?, ")
                                        objCommand.Parameters.AddWithValue("?", drow("strColumn" & intColumn & "Caption").ToString)
                                    Else
                                        strSQL.Append("'', ")
                                    End If
                                    ' The width is inlined as a quoted literal that Jet converts
                                    ' to SMALLINT. A missing width becomes 25.
                                    If drow("intColumn" & intColumn & "Width").ToString.Length > 0 Then
                                        strSQL.Append("'" & drow("intColumn" & intColumn & "Width").ToString & "', ")
                                    Else
                                        strSQL.Append("'25', ")
                                    End If

                                    ' Grid and Pivot Grid panels keep their own alignment, or
                                    ' 'Left' if it is empty. Any other style is treated as a
                                    ' chart, and the alignment column stores the series and axis
                                    ' role instead.
                                    If strStyle = "Grid" Or strStyle = "Pivot Grid" Then
                                        If drow("strColumn" & intColumn & "Alignment").ToString.Length > 0 Then
                                            strSQL.Append("?, ")
                                            objCommand.Parameters.AddWithValue("?", drow("strColumn" & intColumn & "Alignment").ToString)
                                        Else
                                            strSQL.Append("'Left', ")
                                        End If
                                    Else 'Chart panel
                                        ' Maps the group number to a chart role, so group 2 of a
                                        ' chart panel becomes 'Series1AxisX'. The 3.12 block later
                                        ' finds these rows by matching 'Series%'.
                                        If intColumn = 1 Then
                                            strSQL.Append("'Series1AxisY', ")
                                        ElseIf intColumn = 2 Then
                                            strSQL.Append("'Series1AxisX', ")
                                        ElseIf intColumn = 3 Then
                                            strSQL.Append("'Series2AxisY', ")
                                        ElseIf intColumn = 4 Then
                                            strSQL.Append("'Series2AxisX', ")
                                        End If
                                    End If

                                    ' A format of "None" is stored as an empty string, the same as
                                    ' a missing format.
                                    strTrim = drow("strColumn" & intColumn & "Format").ToString
                                    If strTrim.Length > 0 Then
                                        If strTrim = "None" Then
                                            strSQL.Append("'', ")
                                        Else
                                            strSQL.Append("?, ")
                                            objCommand.Parameters.AddWithValue("?", drow("strColumn" & intColumn & "Format").ToString)
                                        End If
                                    Else
                                        strSQL.Append("'', ")
                                    End If
                                    ' Footers follow the same rule as formats: an empty value or
                                    ' "None" becomes ''.
                                    strTrim = drow("strColumn" & intColumn & "Footer").ToString
                                    If strTrim.Length > 0 Then
                                        If strTrim = "None" Then
                                            strSQL.Append("'', ")
                                        Else
                                            strSQL.Append("?, ")
                                            objCommand.Parameters.AddWithValue("?", drow("strColumn" & intColumn & "Footer").ToString)
                                        End If
                                    Else
                                        strSQL.Append("'', ")
                                    End If
                                    If drow("strColumn" & intColumn & "DrillDownFieldName").ToString.Length > 0 Then
                                        strSQL.Append("?, ")
                                        objCommand.Parameters.AddWithValue("?", drow("strColumn" & intColumn & "DrillDownFieldName").ToString)
                                    Else
                                        strSQL.Append("'', ")
                                    End If
                                    ' The visible flag is concatenated unquoted into the SQL. When
                                    ' it is empty, -1 is used, which is Jet's value for True.
                                    If drow("ysnColumn" & intColumn & "Visible").ToString.Length > 0 Then
                                        strSQL.Append("" & drow("ysnColumn" & intColumn & "Visible") & ", ")
                                    Else
                                        strSQL.Append("-1, ")
                                    End If
                                    ' Grid columns sort by group number. Chart pairs are swapped
                                    ' so the X axis sorts first: group 1 gets 2, group 2 gets 1,
                                    ' group 3 gets 4, and group 4 gets 3.
                                    If strStyle = "Grid" Or strStyle = "Pivot Grid" Then
                                        strSQL.Append("'" & intColumn & "')")
                                    Else 'Chart panel
                                        If intColumn = 1 Then
                                            strSQL.Append("'2')") 'Y Axis First
                                        ElseIf intColumn = 2 Then
                                            strSQL.Append("'1')") 'X Axis Second
                                        ElseIf intColumn = 3 Then
                                            strSQL.Append("'4')") 'Y Axis First
                                        ElseIf intColumn = 4 Then
                                            strSQL.Append("'3')") 'X Axis Second
                                        End If
                                    End If
                                    ' Executes the row, resets the buffer, and then clears the
                                    ' parameters so the next group starts empty.
                                    objCommand.CommandText = strSQL.ToString : strSQL.Length = 0 : objCommand.ExecuteNonQuery()
                                    objCommand.Parameters.Clear()
                                End If
                            Next
                        Next


                    Catch ex As Exception
                        ' A failed INSERT skips all remaining panels. The parameters are cleared
                        ' here, and the following Try resets the buffer, so the partly built
                        ' statement is discarded.
                        objCommand.Parameters.Clear()
                        Log.UpdateLog(ex.Message, "")
                    End Try

                    ' The view is dropped so it can be recreated with strTabName. A missing view
                    ' is only logged.
                    Try
                        strSQL.Length = 0
                        strSQL.Append("DROP TABLE qrySMDashboardUser")
                        objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        Log.UpdateLog(ex.Message, "")
                    End Try

                    Try
                        strSQL.Length = 0
                        ' The second form of the view adds strTabName and no longer lists the
                        ' per-column fields, which now live in tblSMDashboardPanelColumn.
                        strSQL.Append("CREATE VIEW qrySMDashboardUser AS ")
                        strSQL.Append("SELECT tblSMDashboardPanelUser.strUserID, ")
                        strSQL.Append("tblSMDashboardPanelUser.strTabName, ")
                        strSQL.Append("tblSMDashboardPanelUser.strPanelName, ")
                        strSQL.Append("tblSMDashboardPanel.strClass, ") 'Added 27 drill down fields
                        strSQL.Append("tblSMDashboardPanelUser.intColumn, ")
                        strSQL.Append("tblSMDashboardPanelUser.intSort, ")
                        strSQL.Append("tblSMDashboardPanel.strPanelType, ")
                        strSQL.Append("tblSMDashboardPanel.strCaption, ")
                        strSQL.Append("tblSMDashboardPanel.strDatasource, ")
                        strSQL.Append("tblSMDashboardPanel.strDatasource2, ")
                        strSQL.Append("tblSMDashboardPanel.strDateVariable, ")
                        strSQL.Append("tblSMDashboardPanel.strDateFieldName, ")
                        strSQL.Append("tblSMDashboardPanel.strDateFieldName2, ")
                        strSQL.Append("tblSMDashboardPanel.strDateCondition, ")
                        strSQL.Append("tblSMDashboardPanel.strDescription, ")
                        strSQL.Append("tblSMDashboardPanel.strConnectionName, ")
                        strSQL.Append("tblSMDashboardPanel.strStyle, ")
                        strSQL.Append("tblSMDashboardPanel.intRowsReturned, ")
                        strSQL.Append("tblSMDashboardPanel.intRowsVisible, ")
                        strSQL.Append("tblSMDashboardPanel.strChart, ")
                        strSQL.Append("tblSMDashboardPanel.strChartPosition, ")
                        strSQL.Append("tblSMDashboardPanel.strChartColor, ")
                        strSQL.Append("tblSMDashboardPanel.intChartZoom, ")
                        strSQL.Append("tblSMDashboardPanel.intChartHeight, ")
                        strSQL.Append("tblSMDashboardPanel.ysnChartLegend, ")
                        strSQL.Append("tblSMDashboardPanel.strDrillDownPanel ")
                        strSQL.Append("FROM tblSMDashboardPanel ")
                        strSQL.Append("INNER JOIN tblSMDashboardPanelUser ON tblSMDashboardPanel.strPanelName = tblSMDashboardPanelUser.strPanelName")
                        objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        Log.UpdateLog(ex.Message, "")
                    End Try

                End If

                'Updated to 3.11
                If dblVersion < 3.11 Then 'Reporting tables 8/4/2013

                    ' Reports are keyed by report name. The report body is stored in an OLE object
                    ' column and the data source in a TEXT column.
                    Try 'tblSMReport
                        strSQL.Length = 0
                        ' The buffer is reset before appending here, and not after execution as in
                        ' earlier blocks; both patterns keep statements apart.
                        strSQL.Append("CREATE TABLE tblSMReport (")
                        strSQL.Append("strReportName NVARCHAR(50), ")
                        strSQL.Append("strDescription NVARCHAR(255), ")
                        strSQL.Append("strReportType NVARCHAR(25), ")
                        strSQL.Append("strGroup NVARCHAR(35), ")
                        strSQL.Append("strConnectionName NVARCHAR(25), ")
                        strSQL.Append("strDataSource TEXT, ")
                        strSQL.Append("oleReport OLEOBJECT, ")
                        strSQL.Append("dtmDateModified DATETIME, ")
                        strSQL.Append("strSize NVARCHAR(20), ")
                        strSQL.Append("intSort SMALLINT, ")
                        strSQL.Append("intID COUNTER, ")
                        strSQL.Append("CONSTRAINT [pk_strReportName] PRIMARY KEY (strReportName))")
                        objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()

                    Catch ex As Exception
                        Log.UpdateLog(ex.Message, "")
                    End Try

                    ' Filter rows belong to a report by name and are ordered by intSort.
                    ' strDataType is normalized by the 3.12 block.
                    Try 'tblSMReportFilter
                        strSQL.Length = 0
                        strSQL.Append("CREATE TABLE tblSMReportFilter (")
                        strSQL.Append("strReportName NVARCHAR(50), ")
                        strSQL.Append("strColumn NVARCHAR(50), ")
                        strSQL.Append("strDataType NVARCHAR(15), ")
                        strSQL.Append("strCondition NVARCHAR(40), ")
                        strSQL.Append("strCriteria NVARCHAR(150), ")
                        strSQL.Append("strCriteria2 NVARCHAR(150), ")
                        strSQL.Append("strJoin NVARCHAR(5), ")
                        strSQL.Append("intSort SMALLINT, ")
                        strSQL.Append("intID COUNTER, ")
                        strSQL.Append("CONSTRAINT [pk_intID] PRIMARY KEY (intID))")
                        objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()


                    Catch ex As Exception
                        Log.UpdateLog(ex.Message, "")
                    End Try


                    ' The group table's key constraint is named pk_strReportName, and the 3.13
                    ' block drops that name from this table.
                    Try 'tblSMReportGroup
                        strSQL.Length = 0
                        strSQL.Append("CREATE TABLE tblSMReportGroup (")
                        strSQL.Append("strGroup NVARCHAR(35), ")
                        strSQL.Append("strRenameGroup NVARCHAR(35), ")
                        strSQL.Append("intSort SMALLINT, ")
                        strSQL.Append("intID COUNTER, ")
                        strSQL.Append("CONSTRAINT [pk_strReportName] PRIMARY KEY (strGroup))")
                        objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()

                    Catch ex As Exception
                        Log.UpdateLog(ex.Message, "")
                    End Try

                    'Add Default Report Group Name
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardSetting", "strDefaultGroupName", "Text", 35, "", "")
                    'Expand Dashboard Connection database field
                    AccessData.DashboardDatabaseAlterTextFieldSize(objConnection, "tblSMDashboardConnection", "strDatabase", "Text", 255)


                End If

                'Updated to 3.12 6.1.2013
                If dblVersion < 3.12 Then

                    'add layout images - default grid/pivot grid images
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanel", "imgLayoutGrid", "Image", "25", "", "")
                    ' Stores saved grid and pivot-grid layouts per panel; the 3.13 view selects
                    ' both columns.
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanel", "imgLayoutPivotGrid", "Image", "25", "", "")

                    'Add Type, Area and Axis Column to tblSMDashboardPanelColumn - added chart support for y axis column
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanelColumn", "strType", "Text", "15", "Grid", "Grid")
                    ' Area and axis columns for chart support. strAxis is filled from strAlignment
                    ' just below.
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanelColumn", "strArea", "Text", "15", "", "")
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanelColumn", "strAxis", "Text", "15", "", "")
                    'Add Type Column to tblSMDashboardPanelFormat
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanelFormat", "strType", "Text", "15", "Grid", "Grid")
                    ' Adds a setting for saving grid layouts.
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardSetting", "ysnSaveGridLayout", "YesNo", "25", True, 1)

                    'set Type to Chart for Panels that currently have Charts
                    strSQL.Length = 0 : strSQL.Append("UPDATE tblSMDashboardPanelColumn SET strType = 'Chart' WHERE strAlignment Like 'Series%'")
                    ' Depends on the 2.84 conversion, which wrote 'Series…' roles into
                    ' strAlignment for chart columns.
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()

                    'update strAxis column for series
                    strSQL.Length = 0 : strSQL.Append("UPDATE tblSMDashboardPanelColumn SET strAxis = [strAlignment] WHERE strAlignment Like 'Series%'")
                    ' Copies the series role from the alignment column into the new axis column
                    ' for the same chart rows.
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()

                    'update strFormat column for date to Short Date
                    strSQL.Length = 0 : strSQL.Append("UPDATE tblSMDashboardPanelColumn SET strFormat = 'Short Date' WHERE strFormat = 'Date' AND strType = 'Chart'")
                    ' Must run after the strType update above, because it matches only rows
                    ' already marked 'Chart'.
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()

                    'Reporting Changes
                    'Update Data types in tblSMReportFilter - String, Char - Text | Integer, Decimal, Double - Number | DateTime - Date'
                    strSQL.Length = 0 : strSQL.Append("UPDATE tblSMReportFilter SET strDataType = 'Text' WHERE strDataType='String' OR strDataType = 'Char'")
                    ' Each update rewrites only values that no later update matches again, so the
                    ' three statements can run in any order.
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                    strSQL.Length = 0 : strSQL.Append("UPDATE tblSMReportFilter SET strDataType = 'Date' WHERE strDataType='DateTime'")
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                    strSQL.Length = 0 : strSQL.Append("UPDATE tblSMReportFilter SET strDataType = 'Number' WHERE strDataType='Int16' OR strDataType='Int32' OR strDataType='Int64' OR strDataType='Single' OR strDataType='Decimal' OR strDataType='Double' OR strDataType='Integer' OR strDataType='Byte'")
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()

                    'Update Panel and User tab
                    strSQL.Length = 0 : strSQL.Append("UPDATE tblSMDashboardPanelUser SET strPanelName = 'SAMPLE Sales Revenue' WHERE strPanelName = 'Weekly Sales Count'")
                    ' User placements are renamed before the old sample panel rows are deleted
                    ' below; the sample data is rebuilt at the end of this block.
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                    strSQL.Length = 0 : strSQL.Append("UPDATE tblSMDashboardPanelUser SET strPanelName = 'SAMPLE Sales Totals' WHERE strPanelName = 'Items Sold'")
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                    strSQL.Length = 0 : strSQL.Append("UPDATE tblSMDashboardPanelUser SET strPanelName = 'SAMPLE Revenue Expenses' WHERE strPanelName = 'Weekly Cash Over/Short by Store'")
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                    strSQL.Length = 0 : strSQL.Append("UPDATE tblSMDashboardPanelUser SET strPanelName = 'SAMPLE Top Customers' WHERE strPanelName = 'Monthly Sales by Department'")
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()

                    'Delete Sample Panels
                    strSQL.Length = 0 : strSQL.Append("DELETE strPanelName, strPanelType FROM tblSMDashboardPanel WHERE strPanelName='Weekly Sales Count' AND strPanelType='Sample Panel'")
                    ' Matches both name and type 'Sample Panel', so a user's own panel with the
                    ' same name is kept.
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                    strSQL.Length = 0 : strSQL.Append("DELETE strPanelName, strPanelType FROM tblSMDashboardPanel WHERE strPanelName='Items Sold' AND strPanelType='Sample Panel'")
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                    strSQL.Length = 0 : strSQL.Append("DELETE strPanelName, strPanelType FROM tblSMDashboardPanel WHERE strPanelName='Weekly Cash Over/Short by Store' AND strPanelType='Sample Panel'")
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                    strSQL.Length = 0 : strSQL.Append("DELETE strPanelName, strPanelType FROM tblSMDashboardPanel WHERE strPanelName='Monthly Sales by Department' AND strPanelType='Sample Panel'")
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()

                    ' All five drops share one Try. The first table that fails to drop skips the
                    ' rest, and nothing is logged.
                    Try
                        'Delete Sample Tables
                        strSQL.Length = 0 : strSQL.Append("DROP TABLE SampleItemsSold")
                        objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                        strSQL.Length = 0 : strSQL.Append("DROP TABLE SampleMonthlySalesByDepartment")
                        objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                        strSQL.Length = 0 : strSQL.Append("DROP TABLE SampleWeeklyCashOverShortByStore")
                        objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                        strSQL.Length = 0 : strSQL.Append("DROP TABLE SampleWeeklySalesCount")
                        objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                        strSQL.Length = 0 : strSQL.Append("DROP TABLE SampleSalesRevenue")
                        objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()


                    Catch ex As Exception
                        'continue
                    End Try

                    'Create sample tables and panels
                    AccessData.DashboardDatabaseCreateSampleData(objConnection, objCommand, True)


                End If

                'Updated to 3.13 - 7.9.2013
                If dblVersion < 3.13 Then

                    'New second datecondition, drop intID columns for new added Primary Key
                    'Add strUserName column to all tables.
                    'Add intID columns with CounterField to all tables

                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanel", "strDateCondition2", "Text", "25", "", "")

                    'drop index on intID field
                    AccessData.DashboardDatabaseDropIndex(objConnection, "tblSMDashboardSetting", "pk_intID")
                    'delete field
                    AccessData.DashboardDatabaseDeleteField(objConnection, "tblSMDashboardSetting", "intID")

                    'add strUserName fields
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanel", "strUserName", "Text", "25", "", "")
                    ' Every table gets a strUserName column; the 3.13 block fills them all with
                    ' the default user below.
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanelColumn", "strUserName", "Text", "25", "", "")
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanelFormat", "strUserName", "Text", "25", "", "")
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanelUser", "strUserName", "Text", "25", "", "")
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanelTab", "strUserName", "Text", "25", "", "")
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardSetting", "strUserName", "Text", "25", "", "")
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMReport", "strUserName", "Text", "25", "", "")
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMReportFilter", "strUserName", "Text", "25", "", "")
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMReportGroup", "strUserName", "Text", "25", "", "")

                    'add intID CounterFields
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardConnection", "intID", "Counter", "25", "", "")
                    ' New autonumber intID columns become the primary keys added below.
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanel", "intID", "Counter", "25", "", "")
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanelTab", "intID", "Counter", "25", "", "")
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanelUser", "intID", "Counter", "25", "", "")
                    ' This intID replaces the one deleted just above; the old index and field are
                    ' removed first so the name is free.
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardSetting", "intID", "Counter", "25", "", "")

                    'add new primary keys for intID field
                    AccessData.DashboardDatabaseAddPrimaryKey(objConnection, "tblSMDashboardSetting", "pk_ID", "intID")

                    'drop text index pk then add counter index pk for intID field to Access database tables
                    AccessData.DashboardDatabaseDropIndex(objConnection, "tblSMDashboardConnection", "pk_ConnectionName")
                    ' A Jet table can have only one primary key, so each old key is dropped before
                    ' pk_ID is added on intID.
                    AccessData.DashboardDatabaseAddPrimaryKey(objConnection, "tblSMDashboardConnection", "pk_ID", "intID")
                    AccessData.DashboardDatabaseDropIndex(objConnection, "tblSMDashboardPanel", "pk_strPanelName")
                    AccessData.DashboardDatabaseAddPrimaryKey(objConnection, "tblSMDashboardPanel", "pk_ID", "intID")
                    AccessData.DashboardDatabaseDropIndex(objConnection, "tblSMDashboardPanelTab", "pk_TabName")
                    AccessData.DashboardDatabaseAddPrimaryKey(objConnection, "tblSMDashboardPanelTab", "pk_ID", "intID")
                    ' The placement key is dropped before strUserID is deleted, since that column
                    ' was part of the key.
                    AccessData.DashboardDatabaseDropIndex(objConnection, "tblSMDashboardPanelUser", "pk_PanelName")
                    'delete strUserID columns
                    AccessData.DashboardDatabaseDeleteField(objConnection, "tblSMDashboardPanelUser", "strUserID")
                    ' The placement table gets the same single-column counter key as the other
                    ' tables.
                    AccessData.DashboardDatabaseAddPrimaryKey(objConnection, "tblSMDashboardPanelUser", "pk_ID", "intID")

                    ' Tries each name the report table's key index may carry before adding pk_ID.
                    AccessData.DashboardDatabaseDropIndex(objConnection, "tblSMReport", "PrimaryKey")
                    AccessData.DashboardDatabaseDropIndex(objConnection, "tblSMReport", "pk_strReportName")
                    AccessData.DashboardDatabaseDropIndex(objConnection, "tblSMReport", "intID")
                    AccessData.DashboardDatabaseAddPrimaryKey(objConnection, "tblSMReport", "pk_ID", "intID")

                    ' Uses the same three names for the group table, including pk_strReportName,
                    ' which the 3.11 block created here.
                    AccessData.DashboardDatabaseDropIndex(objConnection, "tblSMReportGroup", "PrimaryKey")
                    AccessData.DashboardDatabaseDropIndex(objConnection, "tblSMReportGroup", "pk_strReportName")
                    AccessData.DashboardDatabaseDropIndex(objConnection, "tblSMReportGroup", "intID")
                    AccessData.DashboardDatabaseAddPrimaryKey(objConnection, "tblSMReportGroup", "pk_ID", "intID")

                    'update username fields
                    objCommand.Parameters.Clear()
                    ' One parameter is added once and reused by all ten updates, since each has
                    ' exactly one `?`. With no WHERE clause, every row in every table gets the
                    ' default user, and an empty default user gives empty names.
                    objCommand.Parameters.AddWithValue("?", strDefaultUser)
                    strSQL.Length = 0 : strSQL.Append("UPDATE tblSMDashboardConnection SET strUserName = ?")
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                    strSQL.Length = 0 : strSQL.Append("UPDATE tblSMDashboardPanel SET strUserName = ?")
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                    strSQL.Length = 0 : strSQL.Append("UPDATE tblSMDashboardPanelColumn SET strUserName = ?")
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                    strSQL.Length = 0 : strSQL.Append("UPDATE tblSMDashboardPanelFormat SET strUserName = ?")
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                    strSQL.Length = 0 : strSQL.Append("UPDATE tblSMDashboardPanelTab SET strUserName = ?")
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                    strSQL.Length = 0 : strSQL.Append("UPDATE tblSMDashboardPanelUser SET strUserName = ?")
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                    strSQL.Length = 0 : strSQL.Append("UPDATE tblSMDashboardSetting SET strUserName = ?")
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                    strSQL.Length = 0 : strSQL.Append("UPDATE tblSMReport SET strUserName = ?")
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                    strSQL.Length = 0 : strSQL.Append("UPDATE tblSMReportFilter SET strUserName = ?")
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                    strSQL.Length = 0 : strSQL.Append("UPDATE tblSMReportGroup SET strUserName = ?")
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                    ' Cleared so the parameterless statements that follow do not carry a stale
                    ' parameter.
                    objCommand.Parameters.Clear()

                    'update Dashboard Blue Skin to braneTra Blue Skin
                    strSQL.Length = 0 : strSQL.Append("UPDATE tblSMDashboardSetting SET strSkin = 'braneTra Blue' WHERE strSkin = 'Dashboard Blue'")
                    ' Renames one stored skin value to its replacement name.
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()

                    ' The view must be dropped before the CREATE VIEW below can reuse its name.
                    Try

                        strSQL.Length = 0
                        strSQL.Append("DROP TABLE qrySMDashboardUser")
                        objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        Log.UpdateLog(ex.Message, "")
                    End Try

                    'recreate qrySMDashboardUser so it's structured by username, not id
                    Try

                        ' The third form of the view joins on both user name and panel name, so
                        ' each user's placements pair only with that user's panel rows. It also
                        ' adds strDateCondition2 and the two layout image columns.
                        strSQL.Length = 0
                        strSQL.Append("CREATE VIEW qrySMDashboardUser AS ")
                        strSQL.Append("SELECT tblSMDashboardPanelUser.strUserName, ")
                        strSQL.Append("tblSMDashboardPanelUser.strTabName, ")
                        strSQL.Append("tblSMDashboardPanelUser.strPanelName, ")
                        strSQL.Append("tblSMDashboardPanel.strClass, ") 'Added 27 drill down fields
                        strSQL.Append("tblSMDashboardPanelUser.intColumn, ")
                        strSQL.Append("tblSMDashboardPanelUser.intSort, ")
                        strSQL.Append("tblSMDashboardPanel.strPanelType, ")
                        strSQL.Append("tblSMDashboardPanel.strCaption, ")
                        strSQL.Append("tblSMDashboardPanel.strDatasource, ")
                        strSQL.Append("tblSMDashboardPanel.strDatasource2, ")
                        strSQL.Append("tblSMDashboardPanel.strDateVariable, ")
                        strSQL.Append("tblSMDashboardPanel.strDateFieldName, ")
                        strSQL.Append("tblSMDashboardPanel.strDateFieldName2, ")
                        strSQL.Append("tblSMDashboardPanel.strDateCondition, ")
                        strSQL.Append("tblSMDashboardPanel.strDateCondition2, ")
                        strSQL.Append("tblSMDashboardPanel.strDescription, ")
                        strSQL.Append("tblSMDashboardPanel.strConnectionName, ")
                        strSQL.Append("tblSMDashboardPanel.strStyle, ")
                        strSQL.Append("tblSMDashboardPanel.intRowsReturned, ")
                        strSQL.Append("tblSMDashboardPanel.intRowsVisible, ")
                        strSQL.Append("tblSMDashboardPanel.strChart, ")
                        strSQL.Append("tblSMDashboardPanel.strChartPosition, ")
                        strSQL.Append("tblSMDashboardPanel.strChartColor, ")
                        strSQL.Append("tblSMDashboardPanel.intChartZoom, ")
                        strSQL.Append("tblSMDashboardPanel.intChartHeight, ")
                        strSQL.Append("tblSMDashboardPanel.ysnChartLegend, ")
                        strSQL.Append("tblSMDashboardPanel.strDrillDownPanel, ")
                        strSQL.Append("tblSMDashboardPanel.imgLayoutGrid, ")
                        strSQL.Append("tblSMDashboardPanel.imgLayoutPivotGrid ")
                        strSQL.Append("FROM tblSMDashboardPanel ")
                        strSQL.Append("INNER JOIN tblSMDashboardPanelUser ON (tblSMDashboardPanelUser.strUserName = tblSMDashboardPanel.strUserName) AND (tblSMDashboardPanel.strPanelName = tblSMDashboardPanelUser.strPanelName)")
                        objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()

                    Catch ex As Exception
                        Log.UpdateLog(ex.Message, "")
                    End Try


                End If

                'Updated to 3.14 - 7.23.2013
                If dblVersion < 3.14 Then

                    ' Default placement columns for panels (column, row, tab and width), all added
                    ' without values.
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanel", "intDefaultColumn", "Integer", "25", "", "")
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanel", "intDefaultRow", "Integer", "25", "", "")
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanel", "strDefaultTab", "Text", "50", "", "")
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardPanel", "intDefaultWidth", "Integer", "25", "", "")

                End If

                'Updated to 3.15 - 7.26.2013
                If dblVersion < 3.15 Then

                    ' Changes intRowsReturned from small integer to INT so larger row limits fit.
                    AccessData.DashboardDatabaseAlterDataType(objConnection, "tblSMDashboardPanel", "intRowsReturned", "INT", "25") 'change from Small INT to INT for new Limit values

                End If

                'Updated to 3.17 - 08.26.2013
                If dblVersion < 3.17 Then
                    'Add Column Timeout
                    AccessData.DashboardDatabaseAddField(objConnection, "tblSMDashboardConnection", "intTimeout", "Integer", "25", "30", "")
                    'Add data value for "30" to Timeout column
                    strSQL.Length = 0
                    ' Fills the new timeout with 30 only where it is Null, so existing non-null
                    ' values are kept.
                    strSQL.Append("UPDATE tblSMDashboardConnection SET tblSMDashboardConnection.intTimeout = '30' WHERE (((tblSMDashboardConnection.intTimeout) Is Null))")
                    objCommand.CommandText = strSQL.ToString : objCommand.ExecuteNonQuery()

                End If

                'add new version and update date for next update to version number comparisons
                AccessData.DashboardDatabaseUpdateData(objConnection, "tblSMDashboardSetting", "dblVersionNumber", thisVersion, False, "", "")
                ' Records when this migration finished.
                AccessData.DashboardDatabaseUpdateData(objConnection, "tblSMDashboardSetting", "dtmVersionDate", DateTime.Now, False, "", "")

                ' Closed here on success; the Catch below closes it on failure.
                objConnection.Close()

            Catch ex As Exception
                ' The version is not stamped on this path, so the next call retries from the old
                ' version.
                objConnection.Close()
                ' Only the message is logged; the function still returns True below.
                Log.UpdateLog(ex.Message, "")
            End Try
            ' True is returned whether or not every block succeeded, so callers cannot tell a
            ' partial migration apart.
            Return True
        Else
            ' The database was already at or above this build's version.
            Return True
        End If


    End Function

End Module
