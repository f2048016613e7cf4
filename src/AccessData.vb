' Creates and maintains the local dashboard database, a Jet file named Dashboard.ddb in the
' application folder, by building SQL text and running it through OLE DB commands.
' DashboardDatabaseCreateTables defines the dashboard and report tables and the qrySMDashboardUser
' view, seeds the Home tab and settings row, then hands its open command to
' DashboardDatabaseCreateSampleData; AddNewUserData seeds the same per-user rows in an existing
' file. New intID values are Max(intID), read by GetDefaultValue over its own connection, plus
' one. The lower helpers change schema or rows on a connection the caller opens and closes,
' logging failures instead of raising them.
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Text
Imports iGuide.DashboardData
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraReports.UI
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraRichEdit
Imports DevExpress.RichEdit.Export
Imports DevExpress.Office.Utils
Imports DevExpress.XtraEditors.Filtering
Imports System.Web.Mail
Imports System.Data.OleDb

''' <summary>
''' Holds no fields of its own; the methods share only the Dashboard.ddb file and the current user
''' name read from _gstrUserName, which is written into the strUserName column of the rows seeded
''' here and which the view below joins on.
''' </summary>
Module AccessData

    ''' <summary>
    ''' Creates the dashboard tables in the local database and adds the default or sample data.
    ''' </summary>
    Public Sub DashboardDatabaseCreateTables()

        Dim strCommandText As String
        Dim connDashboard As OleDbConnection
        Dim cmdDashboard As OleDbCommand
        ' One builder serves every statement in turn; each block sets Length to 0 before
        ' appending, so no text from the previous statement is carried into the next one.
        Dim strSQL As StringBuilder
        Dim blnSampleData As Boolean

        'Create the connection object
        connDashboard = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Application.Info.DirectoryPath & "\" & "Dashboard.ddb")

        'Create a command object
        cmdDashboard = connDashboard.CreateCommand

        'Create a string builder
        strSQL = New StringBuilder

        blnSampleData = False

        ' Every CREATE and INSERT up to the settings row shares this one Try, so the first
        ' failure, for example a table that already exists, skips all later steps, is logged and
        ' shown in a message box, and Finally still closes the connection.
        Try
            ' The question is asked before the connection opens. The answer only matters after all
            ' tables exist: sample panels are inserted either way, and a Yes additionally places
            ' them on the user's Home tab and adds a report group.
            If MessageBox.Show("Would you like to include some sample panels to get started?" & vbCrLf & vbCrLf & "You can easily delete the sample data at any time.", "Add Sample Data", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then blnSampleData = True

            'Open the connection to the local database
            connDashboard.Open()

            'Create the tblSMDashboardConnection
            strSQL.Length = 0
            ' Connection definitions per user. intID is a COUNTER (autonumber) primary key, yet
            ' the inserts in this module write explicit values computed as Max(intID) + 1 rather
            ' than letting the autonumber assign them.
            strSQL.Append("CREATE TABLE tblSMDashboardConnection (")
            strSQL.Append("strConnectionName NVARCHAR(30), ")
            strSQL.Append("strDataType NVARCHAR(25), ")
            strSQL.Append("intTimeout INT, ")
            strSQL.Append("strDSN NVARCHAR(25), ")
            strSQL.Append("strAuthentication NVARCHAR(25), ")
            strSQL.Append("strUserID NVARCHAR(25), ")
            strSQL.Append("strPassword NVARCHAR(25), ")
            strSQL.Append("strDatabase NVARCHAR(50), ")
            strSQL.Append("intID COUNTER, ")
            strSQL.Append("strUserName NVARCHAR(50), ")
            strSQL.Append("CONSTRAINT [pk_ConnectionName] PRIMARY KEY (intID))")
            cmdDashboard.CommandText = strSQL.ToString
            cmdDashboard.ExecuteNonQuery()

            'Create the tblSMDashboardPanel
            strSQL.Length = 0
            ' One row per panel definition. strPanelName is what the column, format and user
            ' tables and the view join on, but the primary key is intID, so the schema itself
            ' accepts two panels with the same name for the same user.
            strSQL.Append("CREATE TABLE tblSMDashboardPanel (")
            strSQL.Append("strPanelName NVARCHAR(50), ")
            strSQL.Append("strPanelNameDuplicate NVARCHAR(50), ")
            strSQL.Append("strClass NVARCHAR(20), ")
            strSQL.Append("strPanelType NVARCHAR(25), ")
            strSQL.Append("strCaption NVARCHAR(50), ")
            ' Datasource columns are TEXT (memo) rather than NVARCHAR because they hold whole
            ' SELECT statements; the expense query in the samples is about 270 characters, beyond
            ' the 255-character limit of an NVARCHAR column in Jet.
            strSQL.Append("strDatasource TEXT, ")
            strSQL.Append("strDatasource2 TEXT, ")
            strSQL.Append("strDateCondition NVARCHAR(25), ")
            strSQL.Append("strDateCondition2 NVARCHAR(25), ")
            strSQL.Append("strDateFieldName NVARCHAR(255), ")
            strSQL.Append("strDateFieldName2 NVARCHAR(255), ")
            strSQL.Append("strDateVariable NVARCHAR(25), ")
            strSQL.Append("strDateVariable2 NVARCHAR(25), ")
            strSQL.Append("strDescription NVARCHAR(255), ")
            strSQL.Append("strConnectionName NVARCHAR(25), ")
            strSQL.Append("strStyle NVARCHAR(25), ")
            strSQL.Append("intRowsReturned INT, ")
            strSQL.Append("intRowsVisible SMALLINT, ")
            strSQL.Append("strChart NVARCHAR(25), ")
            strSQL.Append("strChartPosition NVARCHAR(25), ")
            strSQL.Append("strChartColor NVARCHAR(25), ")
            strSQL.Append("intChartZoom SMALLINT, ")
            strSQL.Append("intChartHeight SMALLINT, ")
            strSQL.Append("ysnChartLegend BIT, ")
            strSQL.Append("strDrillDownPanel NVARCHAR(50), ")
            strSQL.Append("imgLayoutGrid IMAGE, ")
            strSQL.Append("imgLayoutPivotGrid IMAGE, ")
            strSQL.Append("intID COUNTER, ")
            strSQL.Append("strUserName NVARCHAR(50), ")
            ' Default placement of the panel. The sample rows set these to the same column and row
            ' that their tblSMDashboardPanelUser rows use, for example column 2, row 1 for the
            ' sales totals panel.
            strSQL.Append("intDefaultColumn SMALLINT, ")
            strSQL.Append("intDefaultRow SMALLINT, ")
            strSQL.Append("strDefaultTab NVARCHAR(50), ")
            strSQL.Append("intDefaultWidth SMALLINT, ")
            strSQL.Append("CONSTRAINT [pk_strPanelName] PRIMARY KEY (intID))")
            cmdDashboard.CommandText = strSQL.ToString
            cmdDashboard.ExecuteNonQuery()

            'Create the tblSMDashboardPanelColumn
            strSQL.Length = 0
            ' Display columns per panel. strType says which view a row configures (the samples use
            ' Grid, Chart and Pivot Grid); one source field can appear once per view, each with
            ' its own caption, width and intSort order. strArea is filled for pivot rows and
            ' strAxis for chart rows.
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
            strSQL.Append("strType NVARCHAR(15), ")
            strSQL.Append("strArea NVARCHAR(15), ")
            strSQL.Append("strAxis NVARCHAR(15), ")
            strSQL.Append("intID COUNTER, ")
            strSQL.Append("strUserName NVARCHAR(50), ")
            strSQL.Append("CONSTRAINT [pk_intID] PRIMARY KEY (intID))")
            cmdDashboard.CommandText = strSQL.ToString
            cmdDashboard.ExecuteNonQuery()

            'Create the tblSMDashboardPanelFormat
            strSQL.Length = 0
            ' Conditional formats per panel column: strCondition with strValue1 and strValue2
            ' selects the cells, and colours are stored as signed LONG integers, as the sample
            ' rows show.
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
            strSQL.Append("strType NVARCHAR(15), ")
            strSQL.Append("intID COUNTER, ")
            strSQL.Append("strUserName NVARCHAR(50), ")
            strSQL.Append("CONSTRAINT [pk_intID] PRIMARY KEY (intID))")
            cmdDashboard.CommandText = strSQL.ToString
            cmdDashboard.ExecuteNonQuery()

            'Create the tblSMDashboardPanelTab
            strSQL.Length = 0
            ' One row per tab per user, with six width slots and a separate intColumnCount; the
            ' seeded Home row sets the count to 2 while filling all six widths with 375.
            strSQL.Append("CREATE TABLE tblSMDashboardPanelTab (")
            strSQL.Append("strTabName NVARCHAR(50), ")
            strSQL.Append("intColumnCount SMALLINT, ")
            strSQL.Append("intColumn1Width SMALLINT, ")
            strSQL.Append("intColumn2Width SMALLINT, ")
            strSQL.Append("intColumn3Width SMALLINT, ")
            strSQL.Append("intColumn4Width SMALLINT, ")
            strSQL.Append("intColumn5Width SMALLINT, ")
            strSQL.Append("intColumn6Width SMALLINT, ")
            strSQL.Append("intSort SMALLINT, ")
            strSQL.Append("intID COUNTER, ")
            strSQL.Append("strUserName NVARCHAR(50), ")
            strSQL.Append("strRenameTabName NVARCHAR(50), ")
            strSQL.Append("CONSTRAINT [pk_TabName] PRIMARY KEY (intID))")
            cmdDashboard.CommandText = strSQL.ToString
            cmdDashboard.ExecuteNonQuery()

            'Update the tblSMDashboardPanelTab to include the Home tab for the current user
            strSQL.Length = 0
            ' Inserts without a column list, so the twelve values bind by position to the CREATE
            ' TABLE order just above. Adding, removing or reordering a column there means editing
            ' this list in step; AddNewUserData names its columns and is not affected.
            strSQL.Append("INSERT INTO tblSMDashboardPanelTab VALUES (")
            strSQL.Append("'Home', ")
            strSQL.Append("'2', ")
            strSQL.Append("'375', ")
            strSQL.Append("'375', ")
            strSQL.Append("'375', ")
            strSQL.Append("'375', ")
            strSQL.Append("'375', ")
            strSQL.Append("'375', ")
            strSQL.Append("'1', ")
            ' The first row's COUNTER value is written explicitly as 1, unquoted, so later
            ' Max(intID) + 1 lookups on this table start from 2. The other numerals are quoted and
            ' converted by the provider.
            strSQL.Append("1, ")
            strSQL.Append("'" & EscapeSqlText(_gstrUserName) & "', ")
            strSQL.Append("'')")
            cmdDashboard.CommandText = strSQL.ToString
            cmdDashboard.ExecuteNonQuery()

            'Create the tblSMDashboardPanelUser
            strSQL.Length = 0
            ' Placement of a panel for a user: tab, column number and intSort, the position within
            ' that column. It holds no panel settings; those come from tblSMDashboardPanel through
            ' the view below.
            strSQL.Append("CREATE TABLE tblSMDashboardPanelUser (")
            strSQL.Append("strUserName NVARCHAR(50), ")
            strSQL.Append("strTabName NVARCHAR(50), ")
            strSQL.Append("strPanelName NVARCHAR(50), ")
            strSQL.Append("intColumn SMALLINT, ")
            strSQL.Append("intSort SMALLINT, ")
            strSQL.Append("intID COUNTER, ")
            strSQL.Append("CONSTRAINT [pk_PanelName] PRIMARY KEY (intID))")
            cmdDashboard.CommandText = strSQL.ToString
            cmdDashboard.ExecuteNonQuery()

            'Create the tblSMDashboardSetting
            strSQL.Length = 0
            ' One settings row per user. It carries the license key, version number and version
            ' date, and the seeded row sets intAutoRefreshMinute to 15 with auto refresh off.
            strSQL.Append("CREATE TABLE tblSMDashboardSetting (")
            strSQL.Append("intID COUNTER, ")
            strSQL.Append("intDashboardColumns SMALLINT, ")
            strSQL.Append("intDashboardColumnWidth1 SMALLINT, ")
            strSQL.Append("intDashboardColumnWidth2 SMALLINT, ")
            strSQL.Append("intDashboardColumnWidth3 SMALLINT, ")
            strSQL.Append("intDashboardColumnWidth4 SMALLINT, ")
            strSQL.Append("strDefaultTabName NVARCHAR(50), ")
            strSQL.Append("ysnAutoRefresh BIT, ")
            strSQL.Append("strSkin NVARCHAR(25), ")
            strSQL.Append("strDefaultUser NVARCHAR(50), ")
            strSQL.Append("strPassword NVARCHAR(50), ")
            strSQL.Append("strLicenseKey NVARCHAR(50), ")
            strSQL.Append("dblVersionNumber FLOAT, ")
            strSQL.Append("dtmVersionDate DATETIME, ")
            strSQL.Append("intAutoRefreshMinute SMALLINT, ")
            strSQL.Append("ysnRefreshTab BIT, ")
            strSQL.Append("ysnRememberUserName BIT, ")
            strSQL.Append("ysnColumnFiltering BIT, ")
            strSQL.Append("ysnColumnSorting BIT, ")
            strSQL.Append("ysnColumnMoving BIT, ")
            strSQL.Append("ysnColumnResizing BIT, ")
            strSQL.Append("strDefaultGroupName NVARCHAR(35), ")
            strSQL.Append("intFiscalYearMonth SMALLINT, ")
            strSQL.Append("intFiscalYearDay SMALLINT, ")
            strSQL.Append("strUserName NVARCHAR(50), ")
            strSQL.Append("ysnSaveGridLayout BIT, ")
            strSQL.Append("CONSTRAINT [pk_intID] PRIMARY KEY (intID))")
            cmdDashboard.CommandText = strSQL.ToString
            cmdDashboard.ExecuteNonQuery()

            'Update the tblSMDashboardSetting
            strSQL.Length = 0
            ' The version number comes from the Version member and the date is the moment of
            ' creation; both are concatenated into quoted literals below for the provider to
            ' convert to FLOAT and DATETIME.
            Dim dblVersionNumber As Double = Version.VersionNumber
            Dim dtmVersionDate As DateTime = DateTime.Now

            Dim strLicenseKey As String
            ' The address text from DashboardLoad.GetMacAddress is passed unchanged to the key
            ' generator together with the expiry-style date below.
            Dim macAddr As String = DashboardLoad.GetMacAddress()

            ' The key is generated from a date 30 days after today: a database created on the 1st
            ' of a 31-day month passes the 31st of that month.
            strLicenseKey = Registration.GenerateLicenseKey(DateAdd("D", 30, DateTime.Today), macAddr)

            ' Positional insert like the Home tab row: 26 values in the CREATE TABLE column order,
            ' starting with intID 1 and ending with ysnSaveGridLayout True, so any change to the
            ' settings table's columns must be mirrored here.
            strSQL.Append("INSERT INTO tblSMDashboardSetting VALUES (")
            strSQL.Append("'1', ")
            strSQL.Append("'2', ")
            strSQL.Append("'400', ")
            strSQL.Append("'375', ")
            strSQL.Append("'375', ")
            strSQL.Append("'375', ")
            strSQL.Append("'Home', ")
            strSQL.Append("False, ")
            strSQL.Append("'braneTra Blue', ")
            strSQL.Append("'', ")
            strSQL.Append("'', ")
            strSQL.Append("'" & strLicenseKey & "', ")
            ' The Double and DateTime values become text by string concatenation and are quoted;
            ' the stored FLOAT and DATETIME are whatever the provider parses from that text.
            strSQL.Append("'" & dblVersionNumber & "', ")
            strSQL.Append("'" & dtmVersionDate & "', ")
            strSQL.Append("15, ")
            strSQL.Append("False, ")
            strSQL.Append("True, ")
            strSQL.Append("True, ")
            strSQL.Append("True, ")
            strSQL.Append("True, ")
            strSQL.Append("True, ")
            strSQL.Append("'General', ")
            strSQL.Append("'1', ")
            strSQL.Append("'1', ")
            ' The user name goes into the last text column, strUserName, with any single quote
            ' doubled by EscapeSqlText.
            strSQL.Append("'" & EscapeSqlText(_gstrUserName) & "', ")
            strSQL.Append("True)")
            cmdDashboard.CommandText = strSQL.ToString
            cmdDashboard.ExecuteNonQuery()

            'Create the tblSMReport
            Try
                ' From here each creation step has its own Try, so a failure, such as the table
                ' already existing, is only logged and the remaining tables, the view and the
                ' sample data are still created.
                strSQL.Length = 0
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
                strSQL.Append("strUserName NVARCHAR(50), ")
                strSQL.Append("CONSTRAINT [pk_strReportName] PRIMARY KEY (intID))")
                cmdDashboard.CommandText = strSQL.ToString
                cmdDashboard.ExecuteNonQuery()
            Catch ex As Exception
                ' These inner catches log the bare message with no method prefix, unlike the outer
                ' catch below.
                Log.UpdateLog(ex.Message, "")
            End Try

            'Create the tblSMReportFilter
            Try
                strSQL.Length = 0
                strSQL.Append("CREATE TABLE tblSMReportFilter (")
                strSQL.Append("strReportName NVARCHAR(50), ")
                strSQL.Append("strColumn NVARCHAR(50), ")
                strSQL.Append("strDataType NVARCHAR(20), ")
                strSQL.Append("strCondition NVARCHAR(40), ")
                strSQL.Append("strCriteria NVARCHAR(150), ")
                strSQL.Append("strCriteria2 NVARCHAR(150), ")
                strSQL.Append("strJoin NVARCHAR(5), ")
                strSQL.Append("intSort SMALLINT, ")
                strSQL.Append("intID COUNTER, ")
                strSQL.Append("strUserName NVARCHAR(50), ")
                strSQL.Append("CONSTRAINT [pk_intID] PRIMARY KEY (intID))")
                cmdDashboard.CommandText = strSQL.ToString
                cmdDashboard.ExecuteNonQuery()
            Catch ex As Exception
                Log.UpdateLog(ex.Message, "")
            End Try

            'Create the tblSMReportGroup
            Try
                strSQL.Length = 0
                strSQL.Append("CREATE TABLE tblSMReportGroup (")
                strSQL.Append("strGroup NVARCHAR(35), ")
                strSQL.Append("strRenameGroup NVARCHAR(35), ")
                strSQL.Append("intSort SMALLINT, ")
                strSQL.Append("intID COUNTER, ")
                strSQL.Append("strUserName NVARCHAR(50), ")
                strSQL.Append("CONSTRAINT [pk_strReportName] PRIMARY KEY (intID))")
                cmdDashboard.CommandText = strSQL.ToString
                cmdDashboard.ExecuteNonQuery()
            Catch ex As Exception
                Log.UpdateLog(ex.Message, "")
            End Try

            'Create the qrySMDashboardUser view
            Try
                strSQL.Length = 0
                ' The view joins on both user name and panel name, so a panel appears only for the
                ' user who owns its definition and only where that user's tblSMDashboardPanelUser
                ' row names it; panels without a placement row, like two of the samples, are
                ' absent from the view.
                strSQL.Append("CREATE VIEW qrySMDashboardUser AS SELECT tblSMDashboardPanelUser.strUserName, tblSMDashboardPanelUser.strTabName, tblSMDashboardPanelUser.strPanelName, tblSMDashboardPanel.strClass, tblSMDashboardPanelUser.intColumn, tblSMDashboardPanelUser.intSort, tblSMDashboardPanel.strPanelType, tblSMDashboardPanel.strCaption, tblSMDashboardPanel.strDatasource, tblSMDashboardPanel.strDatasource2, tblSMDashboardPanel.strDateVariable, tblSMDashboardPanel.strDateFieldName, tblSMDashboardPanel.strDateFieldName2, tblSMDashboardPanel.strDateCondition, tblSMDashboardPanel.strDateCondition2, tblSMDashboardPanel.strDescription, tblSMDashboardPanel.strConnectionName, tblSMDashboardPanel.strStyle, tblSMDashboardPanel.intRowsReturned, tblSMDashboardPanel.intRowsVisible, tblSMDashboardPanel.strChart, tblSMDashboardPanel.strChartPosition, tblSMDashboardPanel.strChartColor, tblSMDashboardPanel.intChartZoom, tblSMDashboardPanel.intChartHeight, tblSMDashboardPanel.ysnChartLegend, tblSMDashboardPanel.strDrillDownPanel, tblSMDashboardPanel.imgLayoutGrid, tblSMDashboardPanel.imgLayoutPivotGrid FROM tblSMDashboardPanel INNER JOIN tblSMDashboardPanelUser ON (tblSMDashboardPanelUser.strUserName = tblSMDashboardPanel.strUserName) AND (tblSMDashboardPanel.strPanelName = tblSMDashboardPanelUser.strPanelName)")
                cmdDashboard.CommandText = strSQL.ToString
                ' Clearing the builder before executing does not affect the command, because
                ' CommandText already holds its own string.
                strSQL.Length = 0
                cmdDashboard.ExecuteNonQuery()
            Catch ex As Exception
                Log.UpdateLog(ex.Message, "")
            End Try

            ' Both branches seed the sample panels, columns, formats, connections and report;
            ' passing True as blnUpdateOnly skips only the Home tab placements and the General
            ' report group.
            If blnSampleData = True Then
                DashboardDatabaseCreateSampleData(connDashboard, cmdDashboard)
            Else
                DashboardDatabaseCreateSampleData(connDashboard, cmdDashboard, True)
            End If

        Catch ex As Exception
            ' Reached by failures in the unguarded steps above; the error is logged with the
            ' method name and shown to the user in a message box.
            Log.UpdateLog("DashboardDatabaseCreateTables - " & ex.Message, "")
            Dim intReturn As Integer = MessageBox.Show(ex.Message, "Error Creating Tables", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' The sample data call uses this connection's command, so it has to finish before this
            ' close; it runs synchronously inside the Try, so it does.
            connDashboard.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Creates an empty database file at strPath (an empty file is an empty database to the
    ''' provider). False when a file is already there or it cannot be written.
    ''' </summary>
    Public Function DashboardDatabaseCreate(ByVal strPath As String) As Boolean
        Try
            ' Refuses an existing file, so a database that already has tables is never overwritten
            ' with an empty one; the caller sees False both for this case and for a write failure.
            If IO.File.Exists(strPath) Then Return False
            ' An empty byte array produces a zero-length file at the given path.
            IO.File.WriteAllBytes(strPath, New Byte() {})
            Return True
        Catch ex As Exception
            ' Any IO error, such as a missing folder or denied access, is logged and reported as
            ' False instead of thrown.
            Log.UpdateLog("DashboardDatabaseCreate - " & ex.Message, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Seeds the current user's rows in a database whose tables already exist: a connection row,
    ''' the Home tab, a settings row with a fresh license key and, when blnAddSampleData is True,
    ''' the sample panels placed on Home. Each insert sits in its own Try, so one failure does not
    ''' stop the rest.
    ''' </summary>
    Public Sub AddNewUserData(ByVal blnAddSampleData As Boolean)
        'Create the connection object
        Dim connDashboard As OleDbConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Application.Info.DirectoryPath & "\" & "Dashboard.ddb")

        'Create a command object
        Dim cmdDashboard As OleDbCommand = connDashboard.CreateCommand
        ' Reused across the three inserts; each block reloads it from Max(intID) of its own table
        ' before adding one.
        Dim intID As Integer
        Dim strSQL As StringBuilder = New StringBuilder

        Try
            'Open the connection to the local database
            connDashboard.Open()

            'Update the tblSMDashboardConnection for default MySQL connection
            Try
                ' Example: if the highest existing intID is 4, GetDefaultValue returns "4", the
                ' Integer assignment converts it to 4 and the row below is written with 5; on an
                ' empty table the lookup yields Nothing, which converts to 0, giving 1.
                intID = GetDefaultValue("SELECT Max(intID) AS intMax FROM tblSMDashboardConnection") 'get the MAX intID column value
                strSQL.Length = 0
                strSQL.Append("INSERT INTO tblSMDashboardConnection (strConnectionName, strDataType, intTimeout, strDSN, strAuthentication, strUserID, strPassword, strDatabase, intID, strUserName) VALUES (")
                strSQL.Append("'MySQL', ")
                strSQL.Append("'MySQL', ")
                strSQL.Append("'30', ")
                strSQL.Append("'', ")
                strSQL.Append("'', ")
                ' These two fixed strings are copied verbatim into strUserID and strPassword;
                ' nothing here derives them from user input.
                strSQL.Append("'0Y+nPOgsYTU=', ")
                strSQL.Append("'kgIeOJNPMDeJWJU0m4dswA==', ")
                strSQL.Append("'branetra', ")
                intID = intID + 1
                strSQL.Append("'" & intID & "', ")
                strSQL.Append("'" & EscapeSqlText(_gstrUserName) & "')")
                cmdDashboard.CommandText = strSQL.ToString
                ' The statement is built in both cases but run only without sample data, because
                ' DashboardDatabaseCreateSampleData inserts an identical connection row itself and
                ' running both would give the user two copies. Failures of this insert are
                ' discarded with no log or console output.
                If blnAddSampleData = False Then cmdDashboard.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            'Update the tblSMDashboardPanelTab to include the Home tab for the current user
            Try
                ' Unlike the positional insert in DashboardDatabaseCreateTables, this names every
                ' column, so columns appended to the tab table later do not break it.
                intID = GetDefaultValue("SELECT Max(intID) AS intMax FROM tblSMDashboardPanelTab") 'get the MAX intID column value
                strSQL.Length = 0
                strSQL.Append("INSERT INTO tblSMDashboardPanelTab (strTabName, intColumnCount, intColumn1Width, intColumn2Width, intColumn3Width, intColumn4Width, intColumn5Width, intColumn6Width, intSort, intID, strUserName, strRenameTabName) VALUES (")
                strSQL.Append("'Home', ")
                strSQL.Append("'2', ")
                strSQL.Append("'375', ")
                strSQL.Append("'375', ")
                strSQL.Append("'375', ")
                strSQL.Append("'375', ")
                strSQL.Append("'375', ")
                strSQL.Append("'375', ")
                strSQL.Append("'1', ")
                intID = intID + 1
                strSQL.Append("'" & intID & "', ")
                strSQL.Append("'" & EscapeSqlText(_gstrUserName) & "', ")
                strSQL.Append("'')")
                cmdDashboard.CommandText = strSQL.ToString
                cmdDashboard.ExecuteNonQuery()
            Catch ex As Exception
                ' Failures of the tab and settings inserts go to the console only, not to the log
                ' used elsewhere in this module.
                Console.WriteLine(ex.Message)
            End Try

            'Update the tblSMDashboardSetting for license key
            Try
                ' Same settings defaults as the first-time insert in
                ' DashboardDatabaseCreateTables, but with the next free intID and explicit column
                ' names.
                intID = GetDefaultValue("SELECT Max(intID) AS intMax FROM tblSMDashboardSetting") 'get the MAX intID column value
                strSQL.Length = 0
                Dim dblVersionNumber As Double = Version.VersionNumber
                Dim dtmVersionDate As DateTime = DateTime.Now

                Dim strLicenseKey As String
                Dim macAddr As String = DashboardLoad.GetMacAddress()

                ' A new key is generated for each user added, again from a date 30 days ahead and
                ' the value of DashboardLoad.GetMacAddress.
                strLicenseKey = Registration.GenerateLicenseKey(DateAdd("D", 30, DateTime.Today), macAddr)

                strSQL.Append("INSERT INTO tblSMDashboardSetting (intID, intDashboardColumns, intDashboardColumnWidth1, intDashboardColumnWidth2, intDashboardColumnWidth3, intDashboardColumnWidth4, strDefaultTabName, ysnAutoRefresh, strSkin, strDefaultUser, strPassword, strLicenseKey, dblVersionNumber, dtmVersionDate, intAutoRefreshMinute, ysnRefreshTab, ysnRememberUserName, ysnColumnFiltering, ysnColumnSorting, ysnColumnMoving, ysnColumnResizing, strDefaultGroupName, intFiscalYearMonth, intFiscalYearDay, strUserName, ysnSaveGridLayout) VALUES (")
                intID = intID + 1
                strSQL.Append("'" & intID & "', ")
                strSQL.Append("'2', ")
                strSQL.Append("'400', ")
                strSQL.Append("'375', ")
                strSQL.Append("'375', ")
                strSQL.Append("'375', ")
                strSQL.Append("'Home', ")
                strSQL.Append("False, ")
                strSQL.Append("'braneTra Blue', ")
                strSQL.Append("'', ")
                strSQL.Append("'', ")
                strSQL.Append("'" & strLicenseKey & "', ")
                strSQL.Append("'" & dblVersionNumber & "', ")
                strSQL.Append("'" & dtmVersionDate & "', ")
                strSQL.Append("15, ")
                strSQL.Append("False, ")
                strSQL.Append("True, ")
                strSQL.Append("True, ")
                strSQL.Append("True, ")
                strSQL.Append("True, ")
                strSQL.Append("True, ")
                strSQL.Append("'General', ")
                strSQL.Append("'1', ")
                strSQL.Append("'1', ")
                strSQL.Append("'" & EscapeSqlText(_gstrUserName) & "', ")
                strSQL.Append("True)")
                cmdDashboard.CommandText = strSQL.ToString
                cmdDashboard.ExecuteNonQuery()
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try

            ' With blnUpdateOnly left False, the sample call also places the four sample panels on
            ' this user's Home tab and adds a General report group.
            If blnAddSampleData = True Then
                DashboardDatabaseCreateSampleData(connDashboard, cmdDashboard)
            End If

        Catch ex As Exception
            ' Only a failed Open or an error outside the inner Try blocks reaches here; Finally
            ' closes the connection in every case, and Close on a connection that never opened
            ' does not throw.
            Log.UpdateLog("AddNewUserData - " & ex.Message, "")
        Finally
            connDashboard.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the sample data into the dashboard tables.
    ''' </summary>
    Public Sub DashboardDatabaseCreateSampleData(ByVal conn As OleDbConnection, ByVal cmd As OleDbCommand, Optional blnUpdateOnly As Boolean = False)

        ' intID serves the placement, report group, report and filter inserts, each reloaded from
        ' its own table; the other counters belong to one table each, are read once, and are
        ' incremented before every insert.
        Dim intID As Integer
        Dim strSQL As StringBuilder = New StringBuilder
        Dim intPanelID As Integer, intConnID As Integer, intColumnID As Integer, intFormatID As Integer, intUserID As Integer

        intID = 0 ' start off by resetting the intID
        'get the MAX intID column value to start autonumber fields and add to it
        Try
            ' These three maxima are read once up front and then advanced locally, so the panel,
            ' column and format ids written in one run are consecutive. If a lookup throws, the
            ' counters after it keep their default of 0.
            intPanelID = GetDefaultValue("SELECT Max(intID) AS intMax FROM tblSMDashboardPanel")
            intColumnID = GetDefaultValue("SELECT Max(intID) AS intMax FROM tblSMDashboardPanelColumn")
            intFormatID = GetDefaultValue("SELECT Max(intID) AS intMax FROM tblSMDashboardPanelFormat")
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try

        Try
            ' The connection maximum is read inside this Try; the sample connection takes max + 1
            ' and the second connection row below continues from the same counter, for example ids
            ' 3 and 4 when the table's highest id is 2.
            intConnID = GetDefaultValue("SELECT Max(intID) AS intMax FROM tblSMDashboardConnection")
            strSQL.Length = 0
            strSQL.Append("INSERT INTO tblSMDashboardConnection (strConnectionName, strDataType, intTimeout, strDSN, strAuthentication, strUserID, strPassword, strDatabase, intID, strUserName) VALUES (")
            strSQL.Append("'Sample', ")
            strSQL.Append("'Sample', ")
            strSQL.Append("'30', ")
            strSQL.Append("'', ")
            strSQL.Append("'', ")
            strSQL.Append("'', ")
            strSQL.Append("'', ")
            strSQL.Append("'', ")
            intConnID = intConnID + 1
            strSQL.Append("'" & intConnID & "', ")
            strSQL.Append("'" & EscapeSqlText(_gstrUserName) & "')")
            cmd.CommandText = strSQL.ToString
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        ' The second connection row is identical to the one AddNewUserData inserts when no sample
        ' data is wanted, so on the paths in this module a user gets exactly one copy.
        Try
            strSQL.Length = 0
            strSQL.Append("INSERT INTO tblSMDashboardConnection (strConnectionName, strDataType, intTimeout, strDSN, strAuthentication, strUserID, strPassword, strDatabase, intID, strUserName) VALUES (")
            strSQL.Append("'MySQL', ")
            strSQL.Append("'MySQL', ")
            strSQL.Append("'30', ")
            strSQL.Append("'', ")
            strSQL.Append("'', ")
            strSQL.Append("'0Y+nPOgsYTU=', ")
            strSQL.Append("'kgIeOJNPMDeJWJU0m4dswA==', ")
            strSQL.Append("'branetra', ")
            intConnID = intConnID + 1
            strSQL.Append("'" & intConnID & "', ")
            strSQL.Append("'" & EscapeSqlText(_gstrUserName) & "')")
            cmd.CommandText = strSQL.ToString
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        'Update the tblSMDashboardPanel Panel Sales Revenue
        Try
            ' Each sample panel lives in its own Try together with its columns and formats, so a
            ' failure skips only the rest of that panel; ids already incremented are not rolled
            ' back, which leaves gaps but never reuses a number.
            strSQL.Length = 0
            strSQL.Append("INSERT INTO tblSMDashboardPanel (strPanelName, strPanelNameDuplicate, strClass, strPanelType, strCaption, strDatasource, strDatasource2, strDateCondition, strDateCondition2, strDateFieldName, strDateFieldName2, strDateVariable, strDateVariable2, strDescription, strConnectionName, strStyle, intRowsReturned, intRowsVisible, strChart, strChartPosition, strChartColor, intChartZoom, intChartHeight, ysnChartLegend, strDrillDownPanel, imgLayoutGrid, imgLayoutPivotGrid, intID, intDefaultColumn, intDefaultRow, strDefaultTab, intDefaultWidth, strUserName) VALUES (")
            ' strPanelName is the key that the column, format and placement rows repeat verbatim;
            ' renaming a sample means changing every row that carries this text.
            strSQL.Append("'SAMPLE Sales Revenue', ")
            strSQL.Append("'', ")
            strSQL.Append("'Master', ")
            strSQL.Append("'Sample Panel', ")
            strSQL.Append("'Sales Revenue', ")
            ' The query is wrapped in double quotes, which Jet accepts as string delimiters, so
            ' single quotes inside the SQL need no escaping; the revenue and expense queries below
            ' rely on this for 'mmm' and 'Expense'.
            strSQL.Append("""SELECT dtmOrderDate, strCompanyName, ysnIsPaid, dblOrderAmount FROM tblAR WHERE @DATE@"", ")
            strSQL.Append("'', ")
            ' 'All Dates' is the date condition; the @DATE@ token stays in the stored query text,
            ' strDateVariable and strDateVariable2 record the same token, and dtmOrderDate is
            ' named as the date field.
            strSQL.Append("'All Dates', ")
            strSQL.Append("'None', ")
            strSQL.Append("'dtmOrderDate', ")
            strSQL.Append("'', ")
            strSQL.Append("'@DATE@', ")
            strSQL.Append("'@DATE@', ")
            strSQL.Append("'Sales Revenue', ")
            ' 'Sample' ties the panel by strConnectionName to the sample connection row inserted
            ' above.
            strSQL.Append("'Sample', ")
            strSQL.Append("'Grid', ")
            ' Rows returned and rows visible are both 10 for this panel; the other samples use 12
            ' or 5.
            strSQL.Append("'10', ")
            strSQL.Append("'10', ")
            strSQL.Append("'3D Pie', ")
            strSQL.Append("'Outside', ")
            strSQL.Append("'Chameleon', ")
            strSQL.Append("'120', ")
            strSQL.Append("'250', ")
            ' Booleans are written as bare True or False because the columns are BIT; numbers are
            ' quoted and converted by the provider.
            strSQL.Append("True, ")
            strSQL.Append("'None', ")
            strSQL.Append("'', ")
            strSQL.Append("'', ")
            ' Incremented before use, so with an existing highest panel id of 0 this first sample
            ' gets 1 and the five samples take 1 through 5.
            intPanelID = intPanelID + 1
            strSQL.Append("'" & intPanelID & "', ")
            ' Default column 1, row 1 on Home, matching this panel's tblSMDashboardPanelUser
            ' placement further down.
            strSQL.Append("'1', ")
            strSQL.Append("'1', ")
            strSQL.Append("'Home', ")
            strSQL.Append("'375', ")
            strSQL.Append("'" & EscapeSqlText(_gstrUserName) & "')")
            cmd.CommandText = strSQL.ToString
            cmd.ExecuteNonQuery()

            'Update the tblSMDashboardPanelColumn Sales Revenue Grid
            intColumnID = intColumnID + 1
            ' Grid columns for this panel: four rows with intSort 1 to 4 that set caption, width,
            ' alignment, display format and footer aggregate (Count on the date, Sum on the
            ' amount) for each field of the query.
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Sales Revenue', " & _
"  'dtmOrderDate', " & _
"  'Order Date', " & _
"  '125', " & _
"  'Left', " & _
"  'Date', " & _
"  '', " & _
"  '', " & _
"  'Count', " & _
"  '', " & _
"  True, " & _
"  '1', " & _
"  'Grid', " & _
"  '', " & _
"  '', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Sales Revenue', " & _
"  'strCompanyName', " & _
"  'Company Name', " & _
"  '200', " & _
"  'Left', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  True, " & _
"  '2', " & _
"  'Grid', " & _
"  '', " & _
"  '', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Sales Revenue', " & _
"  'ysnIsPaid', " & _
"  'Paid', " & _
"  '50', " & _
"  'Left', " & _
"  'Yes/No', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  True, " & _
"  '3', " & _
"  'Grid', " & _
"  '', " & _
"  '', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Sales Revenue', " & _
"  'dblOrderAmount', " & _
"  'Order Amount', " & _
"  '125', " & _
"  'Right', " & _
"  '#,##0.00', " & _
"  '', " & _
"  '', " & _
"  'Sum', " & _
"  '', " & _
"  True, " & _
"  '4', " & _
"  'Grid', " & _
"  '', " & _
"  '', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            'Update the tblSMDashboardPanelColumn Sales Revenue Chart
            intColumnID = intColumnID + 1
            ' Chart rows reuse the same source fields with intSort restarting at 1; strAxis puts
            ' company names on the X axis and the amount on the Y axis of series 1.
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Sales Revenue', " & _
"  'strCompanyName', " & _
"  'Company', " & _
"  '125', " & _
"  'Left', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  True, " & _
"  '1', " & _
"  'Chart', " & _
"  '', " & _
"  'Series1AxisX', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Sales Revenue', " & _
"  'dblOrderAmount', " & _
"  'Total', " & _
"  '125', " & _
"  'Left', " & _
"  'Number', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  True, " & _
"  '2', " & _
"  'Chart', " & _
"  '', " & _
"  'Series1AxisY', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            'Update the tblSMDashboardPanelColumn Sales Revenue Pivot Grid
            intColumnID = intColumnID + 1
            ' Pivot rows use strArea instead of strAxis: company and date go to Row areas and
            ' amount and paid flag to Data areas, again with intSort restarting at 1.
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Sales Revenue', " & _
"  'strCompanyName', " & _
"  'Company', " & _
"  '125', " & _
"  'Left', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  True, " & _
"  '1', " & _
"  'Pivot Grid', " & _
"  'Row', " & _
"  '', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Sales Revenue', " & _
"  'dtmOrderDate', " & _
"  'Date', " & _
"  '75', " & _
"  'Left', " & _
"  'Date', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  True, " & _
"  '2', " & _
"  'Pivot Grid', " & _
"  'Row', " & _
"  '', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Sales Revenue', " & _
"  'dblOrderAmount', " & _
"  'Amount', " & _
"  '75', " & _
"  'Left', " & _
"  '#,##0.00', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  True, " & _
"  '3', " & _
"  'Pivot Grid', " & _
"  'Data', " & _
"  '', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Sales Revenue', " & _
"  'ysnIsPaid', " & _
"  'Paid', " & _
"  '50', " & _
"  'Left', " & _
"  'Yes/No', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  True, " & _
"  '4', " & _
"  'Pivot Grid', " & _
"  'Data', " & _
"  '', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            ' Format ids advance like column ids. This rule targets the ysnIsPaid cell when its
            ' value equals False, applying bold and the stored colours to that single cell.
            intFormatID = intFormatID + 1
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelFormat (strPanelName, strColumn, strCondition, strValue1, strValue2, intBackColor, strFontStyle, intFontColor, strApplyTo, ysnVisible, intSort, strType, intID, strUserName) VALUES (" & _
"'SAMPLE Sales Revenue', " & _
"  'ysnIsPaid', " & _
"  '=', " & _
"  'False', " & _
"  '', " & _
"  '-1', " & _
"  'Bold', " & _
"  '-65536', " & _
"  'Cell', " & _
"  True, " & _
"  '1', " & _
"  'Grid', " & _
"  '" & intFormatID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            intFormatID = intFormatID + 1
            ' Second rule for the same panel: order amounts below 1000 get bold and their own
            ' colours; intSort 2 places it after the paid rule.
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelFormat (strPanelName, strColumn, strCondition, strValue1, strValue2, intBackColor, strFontStyle, intFontColor, strApplyTo, ysnVisible, intSort, strType, intID, strUserName) VALUES (" & _
"'SAMPLE Sales Revenue', " & _
"  'dblOrderAmount', " & _
"  '<', " & _
"  '1000', " & _
"  '', " & _
"  '-16192', " & _
"  'Bold', " & _
"  '-16777088', " & _
"  'Cell', " & _
"  True, " & _
"  '2', " & _
"  'Grid', " & _
"  '" & intFormatID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' Errors from any step of this panel print to the console and the method moves on to
            ' the next panel.
            Console.Write(ex.Message)
        End Try

        'Update the tblSMDashboardPanel Panel Monthly Sales Revenue
        Try
            strSQL.Length = 0
            ' Chart-style panel on the order table; its default position, column 2 row 1, matches
            ' its Home placement below.
            strSQL.Append("INSERT INTO tblSMDashboardPanel (strPanelName, strPanelNameDuplicate, strClass, strPanelType, strCaption, strDatasource, strDatasource2, strDateCondition, strDateCondition2, strDateFieldName, strDateFieldName2, strDateVariable, strDateVariable2, strDescription, strConnectionName, strStyle, intRowsReturned, intRowsVisible, strChart, strChartPosition, strChartColor, intChartZoom, intChartHeight, ysnChartLegend, strDrillDownPanel, imgLayoutGrid, imgLayoutPivotGrid, intID, intDefaultColumn, intDefaultRow, strDefaultTab, intDefaultWidth, strUserName) VALUES (")
            strSQL.Append("'SAMPLE Sales Totals', ")
            strSQL.Append("'', ")
            strSQL.Append("'Master', ")
            strSQL.Append("'Sample Panel', ")
            strSQL.Append("'12 Month Sales Totals', ")
            strSQL.Append("""SELECT dtmDate, strOrderNumber, dblOrderTotal FROM tblOrder WHERE @DATE@"", ")
            strSQL.Append("'', ")
            strSQL.Append("'All Dates', ")
            strSQL.Append("'None', ")
            strSQL.Append("'dtmDate', ")
            strSQL.Append("'', ")
            strSQL.Append("'@DATE@', ")
            strSQL.Append("'@DATE@', ")
            strSQL.Append("'12 Month Sales Totals', ")
            strSQL.Append("'Sample', ")
            strSQL.Append("'Chart', ")
            strSQL.Append("'12', ")
            strSQL.Append("'12', ")
            strSQL.Append("'Spline', ")
            strSQL.Append("'Hide Overlapped', ")
            strSQL.Append("'Chameleon', ")
            strSQL.Append("'130', ")
            strSQL.Append("'250', ")
            strSQL.Append("False, ")
            strSQL.Append("'None', ")
            strSQL.Append("'', ")
            strSQL.Append("'', ")
            intPanelID = intPanelID + 1
            strSQL.Append("'" & intPanelID & "', ")
            strSQL.Append("'2', ")
            strSQL.Append("'1', ")
            strSQL.Append("'Home', ")
            strSQL.Append("'375', ")
            strSQL.Append("'" & EscapeSqlText(_gstrUserName) & "')")
            cmd.CommandText = strSQL.ToString
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            ' The X column applies the Month format to dtmDate, and the Y column below shows
            ' dblOrderTotal as a number.
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
                              "VALUES ('SAMPLE Sales Totals', " & _
                              "  'dtmDate', " & _
                              "  'Month', " & _
                              "  '125', " & _
                              "  'Left', " & _
                              "  'Month', " & _
                              "  '', " & _
                              "  '', " & _
                              "  '', " & _
                              "  '', " & _
                              "  True, " & _
                              "  '1', " & _
                              "  'Chart', " & _
                              "  '', " & _
                              "  'Series1AxisX', " & _
                              "  '" & intColumnID & "', " & _
                              "  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            ' The Y series column is stored with ysnVisible False while its X column is True.
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
                              "VALUES ('SAMPLE Sales Totals', " & _
                              "  'dblOrderTotal', " & _
                              "  'Total', " & _
                              "  '125', " & _
                              "  'Left', " & _
                              "  'Number', " & _
                              "  '', " & _
                              "  '', " & _
                              "  '', " & _
                              "  '', " & _
                              "  False, " & _
                              "  '2', " & _
                              "  'Chart', " & _
                              "  '', " & _
                              "  'Series1AxisY', " & _
                              "  '" & intColumnID & "', " & _
                              "  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

        Catch ex As Exception

        End Try

        'Update the tblSMDashboardPanel Panel Revenue vs Expenses
        Try
            strSQL.Length = 0
            strSQL.Append("INSERT INTO tblSMDashboardPanel (strPanelName, strPanelNameDuplicate, strClass, strPanelType, strCaption, strDatasource, strDatasource2, strDateCondition, strDateCondition2, strDateFieldName, strDateFieldName2, strDateVariable, strDateVariable2, strDescription, strConnectionName, strStyle, intRowsReturned, intRowsVisible, strChart, strChartPosition, strChartColor, intChartZoom, intChartHeight, ysnChartLegend, strDrillDownPanel, imgLayoutGrid, imgLayoutPivotGrid, intID, intDefaultColumn, intDefaultRow, strDefaultTab, intDefaultWidth, strUserName) VALUES (")
            strSQL.Append("'SAMPLE Revenue Expenses', ")
            strSQL.Append("'', ")
            strSQL.Append("'Master', ")
            strSQL.Append("'Sample Panel', ")
            strSQL.Append("'Revenue vs. Expenses', ")
            ' Two data sources: the first sums debit minus credit of expense accounts per month,
            ' the second sums posted invoice totals per month; both group by year, month number
            ' and three-letter month name. Example: debits of 500 and credits of 100 in one month
            ' give a total of 400.
            strSQL.Append("""SELECT Year([dtmDate]) AS dtmYear, Month([dtmDate]) AS dtmMonth, Format(([dtmDate]),'mmm') AS dtmMonthName, Sum(([dblDebit]-[dblCredit])) AS dblTotal FROM tblGL WHERE (((tblGL.strAccountType)='Expense')) GROUP BY Year([dtmDate]), Month([dtmDate]), Format(([dtmDate]),'mmm')"", ")
            strSQL.Append("""SELECT Year([dtmDate]) AS dtmYear, Month([dtmDate]) AS dtmMonth, Format(([dtmDate]),'mmm') AS dtmMonthName, Sum(tblInvoice.dblTotal) AS dblTotal FROM(tblInvoice) WHERE(ysnPosted = True) GROUP BY Year([dtmDate]), Month([dtmDate]), Format(([dtmDate]),'mmm')"", ")
            ' Both date conditions are 'None' and neither query contains @DATE@, so no date
            ' filtering is recorded for this panel.
            strSQL.Append("'None', ")
            strSQL.Append("'None', ")
            strSQL.Append("'', ")
            strSQL.Append("'', ")
            strSQL.Append("'@DATE@', ")
            strSQL.Append("'@DATE@', ")
            strSQL.Append("'Company Revenue vs. Expenses (Chart)', ")
            strSQL.Append("'Sample', ")
            strSQL.Append("'Chart', ")
            strSQL.Append("'10', ")
            strSQL.Append("'10', ")
            strSQL.Append("'Bar', ")
            strSQL.Append("'Hide Overlapped', ")
            strSQL.Append("'Chameleon', ")
            strSQL.Append("'130', ")
            strSQL.Append("'250', ")
            strSQL.Append("True, ")
            strSQL.Append("'None', ")
            strSQL.Append("'', ")
            strSQL.Append("'', ")
            intPanelID = intPanelID + 1
            ' Default column 1, row 2, below the sales revenue panel in the same column.
            strSQL.Append("'" & intPanelID & "', ")
            strSQL.Append("'1', ")
            strSQL.Append("'2', ")
            strSQL.Append("'Home', ")
            strSQL.Append("'375', ")
            strSQL.Append("'" & EscapeSqlText(_gstrUserName) & "')")
            cmd.CommandText = strSQL.ToString
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Revenue Expenses', " & _
"  'dtmMonthName', " & _
"  'Month', " & _
"  '125', " & _
"  'Left', " & _
"  'Month', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  True, " & _
"  '1', " & _
"  'Chart', " & _
"  '', " & _
"  'Series1AxisX', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            ' Series 1 is captioned Expenses and series 2 Revenue, matching the order of the two
            ' queries; each series gets its own X and Y column rows on the same field names.
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Revenue Expenses', " & _
"  'dblTotal', " & _
"  'Expenses', " & _
"  '125', " & _
"  'Left', " & _
"  'Number', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  True, " & _
"  '2', " & _
"  'Chart', " & _
"  '', " & _
"  'Series1AxisY', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Revenue Expenses', " & _
"  'dtmMonthName', " & _
"  'Month', " & _
"  '125', " & _
"  'Left', " & _
"  'Month', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  True, " & _
"  '1', " & _
"  'Chart', " & _
"  '', " & _
"  'Series2AxisX', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Revenue Expenses', " & _
"  'dblTotal', " & _
"  'Revenue', " & _
"  '125', " & _
"  'Left', " & _
"  'Number', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  True, " & _
"  '2', " & _
"  'Chart', " & _
"  '', " & _
"  'Series2AxisY', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        'Update the tblSMDashboardPanel Panel Top Customers
        Try
            strSQL.Length = 0
            strSQL.Append("INSERT INTO tblSMDashboardPanel (strPanelName, strPanelNameDuplicate, strClass, strPanelType, strCaption, strDatasource, strDatasource2, strDateCondition, strDateCondition2, strDateFieldName, strDateFieldName2, strDateVariable, strDateVariable2, strDescription, strConnectionName, strStyle, intRowsReturned, intRowsVisible, strChart, strChartPosition, strChartColor, intChartZoom, intChartHeight, ysnChartLegend, strDrillDownPanel, imgLayoutGrid, imgLayoutPivotGrid, intID, intDefaultColumn, intDefaultRow, strDefaultTab, intDefaultWidth, strUserName) VALUES (")
            strSQL.Append("'SAMPLE Top Customers', ")
            strSQL.Append("'', ")
            strSQL.Append("'Master', ")
            strSQL.Append("'Sample Panel', ")
            strSQL.Append("'Top Customers', ")
            ' Groups invoice totals per customer and sorts them descending, so the largest
            ' customers come first.
            strSQL.Append("""SELECT tblCustomer.strCustomerID, tblCustomer.strCompanyName, Sum(tblInvoice.dblTotal) AS dblTotal FROM tblCustomer INNER JOIN tblInvoice ON tblCustomer.strCustomerID = tblInvoice.strCustomerID GROUP BY tblCustomer.strCustomerID, tblCustomer.strCompanyName ORDER BY Sum(tblInvoice.dblTotal) DESC"", ")
            strSQL.Append("'', ")
            strSQL.Append("'None', ")
            strSQL.Append("'None', ")
            strSQL.Append("'', ")
            strSQL.Append("'', ")
            strSQL.Append("'@DATE@', ")
            strSQL.Append("'@DATE@', ")
            strSQL.Append("'Top Customers', ")
            strSQL.Append("'Sample', ")
            strSQL.Append("'Grid', ")
            strSQL.Append("'10', ")
            strSQL.Append("'10', ")
            strSQL.Append("'Pie', ")
            strSQL.Append("'Outside', ")
            strSQL.Append("'Chameleon', ")
            strSQL.Append("'120', ")
            strSQL.Append("'250', ")
            strSQL.Append("False, ")
            ' The drill-down target is named, not referenced by id, so it can point at the Top
            ' Invoices sample that is inserted later in this method.
            strSQL.Append("'SAMPLE Top Invoices', ")
            strSQL.Append("'', ")
            strSQL.Append("'', ")
            intPanelID = intPanelID + 1
            strSQL.Append("'" & intPanelID & "', ")
            ' Default column 2, row 2, below the sales totals panel.
            strSQL.Append("'2', ")
            strSQL.Append("'2', ")
            strSQL.Append("'Home', ")
            strSQL.Append("'375', ")
            strSQL.Append("'" & EscapeSqlText(_gstrUserName) & "')")
            cmd.CommandText = strSQL.ToString
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            ' strDrillDownColumn on this row names strCustomerID, a field that the Top Invoices
            ' query also returns.
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Top Customers', " & _
"  'strCustomerID', " & _
"  'Customer ID', " & _
"  '100', " & _
"  'Left', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  'strCustomerID', " & _
"  True, " & _
"  '1', " & _
"  'Grid', " & _
"  '', " & _
"  '', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Top Customers', " & _
"  'strCompanyName', " & _
"  'Company Name', " & _
"  '150', " & _
"  'Left', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  True, " & _
"  '2', " & _
"  'Grid', " & _
"  '', " & _
"  '', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Top Customers', " & _
"  'dblTotal', " & _
"  'Total Revenue', " & _
"  '100', " & _
"  'Right', " & _
"  '#,##0.00', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  True, " & _
"  '3', " & _
"  'Grid', " & _
"  '', " & _
"  '', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        'Update the tblSMDashboardPanel Panel Customer List
        Try
            strSQL.Length = 0
            strSQL.Append("INSERT INTO tblSMDashboardPanel (strPanelName, strPanelNameDuplicate, strClass, strPanelType, strCaption, strDatasource, strDatasource2, strDateCondition, strDateCondition2, strDateFieldName, strDateFieldName2, strDateVariable, strDateVariable2, strDescription, strConnectionName, strStyle, intRowsReturned, intRowsVisible, strChart, strChartPosition, strChartColor, intChartZoom, intChartHeight, ysnChartLegend, strDrillDownPanel, imgLayoutGrid, imgLayoutPivotGrid, intID, intDefaultColumn, intDefaultRow, strDefaultTab, intDefaultWidth, strUserName) VALUES (")
            strSQL.Append("'SAMPLE Customer List', ")
            strSQL.Append("'', ")
            strSQL.Append("'Master', ")
            strSQL.Append("'Sample Panel', ")
            strSQL.Append("'Customer List', ")
            strSQL.Append("""SELECT strCustomerID, strCompanyName, strCustomerType, strFirstName, strLastName, strAddress, strCity, strState, strZip, strCountry, strPhone, strEmail, strWebsite FROM tblCustomer ORDER BY strCompanyName"", ")
            strSQL.Append("'', ")
            strSQL.Append("'None', ")
            strSQL.Append("'None', ")
            strSQL.Append("'', ")
            strSQL.Append("'', ")
            strSQL.Append("'@DATE@', ")
            strSQL.Append("'@DATE@', ")
            strSQL.Append("'Customer List', ")
            strSQL.Append("'Sample', ")
            strSQL.Append("'Grid', ")
            strSQL.Append("'10', ")
            strSQL.Append("'10', ")
            strSQL.Append("'Pie', ")
            strSQL.Append("'Outside', ")
            strSQL.Append("'Chameleon', ")
            strSQL.Append("'120', ")
            strSQL.Append("'250', ")
            strSQL.Append("False, ")
            strSQL.Append("'None', ")
            strSQL.Append("'', ")
            strSQL.Append("'', ")
            intPanelID = intPanelID + 1
            strSQL.Append("'" & intPanelID & "', ")
            ' Null default column, row and width with an empty default tab: this panel, like Top
            ' Invoices, gets no Home placement row below and therefore does not appear in
            ' qrySMDashboardUser.
            strSQL.Append("Null, ")
            strSQL.Append("Null, ")
            strSQL.Append("'', ")
            strSQL.Append("Null, ")
            strSQL.Append("'" & EscapeSqlText(_gstrUserName) & "')")
            cmd.CommandText = strSQL.ToString
            cmd.ExecuteNonQuery()

            'Update the tblSMDashboardPanelColumn Customer List
            intColumnID = intColumnID + 1
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Customer List', " & _
"  'strCustomerID', " & _
"  'ID', " & _
"  '75', " & _
"  'Left', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  True, " & _
"  '1', " & _
"  'Grid', " & _
"  '', " & _
"  '', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Customer List', " & _
"  'strCompanyName', " & _
"  'Company Name', " & _
"  '150', " & _
"  'Left', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  True, " & _
"  '2', " & _
"  'Grid', " & _
"  '', " & _
"  '', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Customer List', " & _
"  'strCustomerType', " & _
"  'Type', " & _
"  '75', " & _
"  'Left', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  True, " & _
"  '3', " & _
"  'Grid', " & _
"  '', " & _
"  '', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            ' The website column uses the Hyperlink format; the three columns before it have no
            ' format.
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Customer List', " & _
"  'strWebsite', " & _
"  'Website', " & _
"  '125', " & _
"  'Left', " & _
"  'Hyperlink', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  True, " & _
"  '4', " & _
"  'Grid', " & _
"  '', " & _
"  '', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try

        'Update the tblSMDashboardPanel Panel Top Invoices
        Try
            strSQL.Length = 0
            strSQL.Append("INSERT INTO tblSMDashboardPanel (strPanelName, strPanelNameDuplicate, strClass, strPanelType, strCaption, strDatasource, strDatasource2, strDateCondition, strDateCondition2, strDateFieldName, strDateFieldName2, strDateVariable, strDateVariable2, strDescription, strConnectionName, strStyle, intRowsReturned, intRowsVisible, strChart, strChartPosition, strChartColor, intChartZoom, intChartHeight, ysnChartLegend, strDrillDownPanel, imgLayoutGrid, imgLayoutPivotGrid, intID, intDefaultColumn, intDefaultRow, strDefaultTab, intDefaultWidth, strUserName) VALUES (")
            strSQL.Append("'SAMPLE Top Invoices', ")
            strSQL.Append("'', ")
            strSQL.Append("'Master', ")
            strSQL.Append("'Sample Panel', ")
            strSQL.Append("'Customer Invoices', ")
            ' Lists invoices filtered through the @DATE@ token on dtmDate and ordered by total
            ' descending, with 5 rows returned and visible.
            strSQL.Append("""SELECT dtmDate, strOrderNumber, strCustomerID, strCompanyName, dblTotal, dblAmountPaid, dblAmountDue, ysnPosted, ysnPaid FROM tblInvoice WHERE @DATE@ ORDER BY tblInvoice.dblTotal DESC"", ")
            strSQL.Append("'', ")
            strSQL.Append("'All Dates', ")
            strSQL.Append("'None', ")
            strSQL.Append("'dtmDate', ")
            strSQL.Append("'', ")
            strSQL.Append("'@DATE@', ")
            strSQL.Append("'@DATE@', ")
            strSQL.Append("'Customer Invoices', ")
            strSQL.Append("'Sample', ")
            strSQL.Append("'Grid', ")
            strSQL.Append("'5', ")
            strSQL.Append("'5', ")
            strSQL.Append("'Pie', ")
            strSQL.Append("'Outside', ")
            strSQL.Append("'Chameleon', ")
            strSQL.Append("'120', ")
            strSQL.Append("'250', ")
            strSQL.Append("False, ")
            strSQL.Append("'None', ")
            strSQL.Append("'', ")
            strSQL.Append("'', ")
            intPanelID = intPanelID + 1
            strSQL.Append("'" & intPanelID & "', ")
            strSQL.Append("Null, ")
            strSQL.Append("Null, ")
            strSQL.Append("'', ")
            strSQL.Append("Null, ")
            strSQL.Append("'" & EscapeSqlText(_gstrUserName) & "')")
            cmd.CommandText = strSQL.ToString
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Top Invoices', " & _
"  'dtmDate', " & _
"  'Date', " & _
"  '100', " & _
"  'Left', " & _
"  'Date', " & _
"  '', " & _
"  '', " & _
"  'Count', " & _
"  '', " & _
"  True, " & _
"  '1', " & _
"  'Grid', " & _
"  '', " & _
"  '', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Top Invoices', " & _
"  'strCustomerID', " & _
"  'Customer ID', " & _
"  '100', " & _
"  'Left', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  '', " & _
"  True, " & _
"  '2', " & _
"  'Grid', " & _
"  '', " & _
"  '', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Top Invoices', " & _
"  'dblTotal', " & _
"  'Total', " & _
"  '100', " & _
"  'Right', " & _
"  '#,##0.00', " & _
"  '', " & _
"  '', " & _
"  'Sum', " & _
"  '', " & _
"  True, " & _
"  '3', " & _
"  'Grid', " & _
"  '', " & _
"  '', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Top Invoices', " & _
"  'dblAmountPaid', " & _
"  'Amount Paid', " & _
"  '100', " & _
"  'Right', " & _
"  '#,##0.00', " & _
"  '', " & _
"  '', " & _
"  'Sum', " & _
"  '', " & _
"  True, " & _
"  '4', " & _
"  'Grid', " & _
"  '', " & _
"  '', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

            intColumnID = intColumnID + 1
            ' Yes/No format with strFormatTrue and strFormatFalse set, the one sample column that
            ' supplies text for both boolean states.
            cmd.CommandText = "INSERT INTO tblSMDashboardPanelColumn (strPanelName, strColumn, strCaption, intWidth, strAlignment, strFormat, strFormatTrue, strFormatFalse, strFooter, strDrillDownColumn, ysnVisible, intSort, strType, strArea, strAxis, intID, strUserName) " & _
"VALUES ('SAMPLE Top Invoices', " & _
"  'ysnPaid', " & _
"  'Paid', " & _
"  '70', " & _
"  'Right', " & _
"  'Yes/No', " & _
"  'Yes', " & _
"  'No', " & _
"  '', " & _
"  '', " & _
"  True, " & _
"  '5', " & _
"  'Grid', " & _
"  '', " & _
"  '', " & _
"  '" & intColumnID & "', " & _
"  '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()

        Catch ex As Exception
        End Try

        'Update the tblSMDashboardpanelUser table
        Try
            ' Placements are skipped when blnUpdateOnly is True, which is how
            ' DashboardDatabaseCreateTables seeds panels without placing them.
            If blnUpdateOnly = False Then
                ' One Max lookup, then four consecutive ids; the rows lay out a two-by-two grid on
                ' Home: sales revenue and revenue/expenses in column 1, sales totals and top
                ' customers in column 2, with intSort 1 and 2 within each column.
                intID = GetDefaultValue("SELECT Max(intID) AS intMax FROM tblSMDashboardPanelUser") 'get the MAX intID column value
                intID = intID + 1
                ' The user name here is read through DashboardData._gstrUserName, the same global
                ' the other inserts use unqualified.
                cmd.CommandText = "INSERT INTO tblSMDashboardPanelUser (strUserName, strTabName, strPanelName, intColumn, intSort, intID) VALUES ('" & _
                                       EscapeSqlText(DashboardData._gstrUserName) & "', " & _
                                    "        'Home', " & _
                                    "        'SAMPLE Sales Revenue', " & _
                                    "        '1', " & _
                                    "        '1', " & _
                                    "        '" & intID & "' )"
                cmd.ExecuteNonQuery()

                intID = intID + 1
                cmd.CommandText = "INSERT INTO tblSMDashboardPanelUser (strUserName, strTabName, strPanelName, intColumn, intSort, intID) VALUES ('" & _
                                       EscapeSqlText(DashboardData._gstrUserName) & "', " & _
                                    "        'Home', " & _
                                    "        'SAMPLE Sales Totals', " & _
                                    "        '2', " & _
                                    "        '1', " & _
                                    "        '" & intID & "' )"
                cmd.ExecuteNonQuery()

                intID = intID + 1
                cmd.CommandText = "INSERT INTO tblSMDashboardPanelUser (strUserName, strTabName, strPanelName, intColumn, intSort, intID) VALUES ('" & _
                                       EscapeSqlText(DashboardData._gstrUserName) & "', " & _
                                    "        'Home', " & _
                                    "        'SAMPLE Revenue Expenses', " & _
                                    "        '1', " & _
                                    "        '2', " & _
                                    "        '" & intID & "' )"
                cmd.ExecuteNonQuery()

                intID = intID + 1
                ' Last placement, column 2 sort 2, matching the Top Customers panel's default row
                ' and column.
                cmd.CommandText = "INSERT INTO tblSMDashboardPanelUser (strUserName, strTabName, strPanelName, intColumn, intSort, intID) VALUES ('" & _
                                       EscapeSqlText(DashboardData._gstrUserName) & "', " & _
                                    "        'Home', " & _
                                    "        'SAMPLE Top Customers', " & _
                                    "        '2', " & _
                                    "        '2', " & _
                                    "        '" & intID & "' )"
                cmd.ExecuteNonQuery()

            End If
        Catch ex As Exception
        End Try

        Try
            If blnUpdateOnly = False Then
                ' The General group matches strDefaultGroupName in the settings row and the group
                ' of the sample report below.
                intID = GetDefaultValue("SELECT Max(intID) AS intMax FROM tblSMReportGroup")
                strSQL.Length = 0
                strSQL.Append("INSERT INTO tblSMReportGroup (strGroup, strRenameGroup, intSort, intID, strUserName) VALUES (")
                strSQL.Append("'General', ")
                strSQL.Append("'General', ")
                strSQL.Append("'1', ")
                intID = intID + 1
                strSQL.Append("'" & intID & "', ")
                strSQL.Append("'" & EscapeSqlText(_gstrUserName) & "')")
                cmd.CommandText = strSQL.ToString
                cmd.ExecuteNonQuery()

            End If
        Catch ex As Exception
        End Try

        Try
            ' The report row is inserted even when only updating. Its filter shares this Try, so
            ' if the report insert fails the filter is skipped as well.
            intID = GetDefaultValue("SELECT Max(intID) AS intMax FROM tblSMReport")
            strSQL.Length = 0
            strSQL.Append("INSERT INTO tblSMReport (strReportName, strDescription, strReportType, strGroup, strConnectionName, strDataSource, oleReport, dtmDateModified, strSize, intSort, intID, strUSerName) VALUES (")
            strSQL.Append("'SAMPLE Customer Invoices', ")
            strSQL.Append("'Customer Invoices', ")
            strSQL.Append("'User', ")
            strSQL.Append("'General', ")
            strSQL.Append("'Sample', ")
            strSQL.Append("'SELECT * FROM tblInvoice', ")
            strSQL.Append("'', ")
            strSQL.Append("'11/13/2011 10:01:13 PM', ")
            strSQL.Append("'13 KB', ")
            strSQL.Append("'1', ")
            ' The report id is Max(intID) of tblSMReport plus one, computed just before it is
            ' appended.
            intID = intID + 1
            strSQL.Append("'" & intID & "', ")
            strSQL.Append("'" & EscapeSqlText(_gstrUserName) & "')")
            cmd.CommandText = strSQL.ToString
            cmd.ExecuteNonQuery()

            ' One filter row: dtmDate with condition 'All Dates', joined with And, sort 1, tied to
            ' the report by name.
            intID = GetDefaultValue("SELECT Max(intID) AS intMax FROM tblSMReportFilter")
            intID = intID + 1
            cmd.CommandText = "INSERT INTO tblSMReportFilter (strReportName, strColumn, strDataType, strCondition, strCriteria, strCriteria2, strJoin, intSort, intID, strUserName) " & _
                "VALUES ('SAMPLE Customer Invoices',  'dtmDate',      'Date',         'All Dates',    '',             '',             'And',      '1',        '" & intID & "',   '" & EscapeSqlText(_gstrUserName) & "')"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Console.Write(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Runs a scalar query on a new connection and returns the first column of the first row as
    ''' text; callers store it in Integer variables through implicit conversion, so a Max(intID) of
    ''' 12 arrives as "12" and becomes 12.
    ''' </summary>
    Public Function GetDefaultValue(ByVal strCommandText As String) As String
        Dim connDashboard As OleDbConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Application.Info.DirectoryPath & "\" & "Dashboard.ddb")
        ' Open sits outside the Try, so a missing or locked file raises to the caller instead of
        ' being logged; this connection is separate from any the caller holds open.
        connDashboard.Open()
        Dim cmdScalar As OleDbCommand = connDashboard.CreateCommand
        Try
            cmdScalar.CommandText = strCommandText 'get the MAX intID column value
            ' On an empty table Max returns Null, which arrives as DBNull and cannot convert to
            ' String; that throws inside the Try, the catch logs it and returns Nothing, an
            ' Integer caller reads that as 0, and the next id becomes 1.
            Dim strValue As String = cmdScalar.ExecuteScalar
            Return strValue
        Catch ex As Exception
            Log.UpdateLog("GetDefaultValue - " & ex.Message, "")
            Return Nothing
        Finally
            ' Closes the connection after either return path.
            connDashboard.Close()
        End Try

    End Function

    ''' <summary>
    ''' Adds one column whose Jet type is chosen from a type name; intSize is text and only the Text
    ''' case uses it. The caller owns conn, which must be open, and when strUpdateData is given
    ''' every existing row receives that value in the new column.
    ''' </summary>
    Public Sub DashboardDatabaseAddField(ByVal conn As OleDbConnection, ByVal strTableName As String, ByVal strFieldName As String, _
                                         ByVal strDataType As String, Optional ByVal intSize As String = "25", _
                                         Optional ByVal strDefaultData As String = "", Optional ByVal strUpdateData As String = "")
        Dim cmd As OleDbCommand

        cmd = conn.CreateCommand

        Try
            'Create the appropriate field strDataType
            If strDataType = "Text" Then
                ' A Text default is written between double quotes with each double quote in it
                ' doubled, so a default of Say "Hi" becomes "Say ""Hi""".
                If strDefaultData.Length > 0 Then
                    cmd.CommandText = "ALTER TABLE " & strTableName & " ADD " & strFieldName & " NVARCHAR(" & intSize & ") DEFAULT """ & EscapeSqlText(strDefaultData, """") & """"
                Else
                    cmd.CommandText = "ALTER TABLE " & strTableName & " ADD " & strFieldName & " NVARCHAR(" & intSize & ")"
                End If
            ElseIf strDataType = "Integer" Then
                ' Integer maps to 16-bit SMALLINT and Long to 32-bit INT, so values above 32767
                ' need Long.
                cmd.CommandText = "ALTER TABLE " & strTableName & " ADD " & strFieldName & " SMALLINT"  '16 bit 
            ElseIf strDataType = "Long" Then
                cmd.CommandText = "ALTER TABLE " & strTableName & " ADD " & strFieldName & " INT"      '32 bit
            ElseIf strDataType = "Double" Then
                If strDefaultData.Length > 0 Then
                    ' The Double default uses single quotes with the default single-quote
                    ' escaping, unlike the Text case.
                    cmd.CommandText = "ALTER TABLE " & strTableName & " ADD " & strFieldName & " FLOAT DEFAULT '" & EscapeSqlText(strDefaultData) & "'"
                Else
                    cmd.CommandText = "ALTER TABLE " & strTableName & " ADD " & strFieldName & " FLOAT" '64 bit
                End If
            ElseIf strDataType = "YesNo" Or strDataType = "BIT" Then
                cmd.CommandText = "ALTER TABLE " & strTableName & " ADD " & strFieldName & " BIT"      '1 bit
            ElseIf strDataType = "Date" Then
                cmd.CommandText = "ALTER TABLE " & strTableName & " ADD " & strFieldName & " DATETIME" '64 bit (8 byte)
            ElseIf strDataType = "Currency" Then
                cmd.CommandText = "ALTER TABLE " & strTableName & " ADD " & strFieldName & " MONEY"    '64 bit (8 byte)
            ElseIf strDataType = "Memo" Then
                cmd.CommandText = "ALTER TABLE " & strTableName & " ADD " & strFieldName & " TEXT"     '2 bytes/char up to 1 GB
            ElseIf strDataType = "Image" Then
                cmd.CommandText = "ALTER TABLE " & strTableName & " ADD " & strFieldName & " IMAGE"
            ElseIf strDataType = "Counter" Then
                ' Counter adds an auto-numbering column that starts at 1 and steps by 1.
                cmd.CommandText = "ALTER TABLE " & strTableName & " ADD " & strFieldName & " int IDENTITY (1, 1) NOT NULL" 'intID
            End If

            ' An unrecognised strDataType leaves CommandText empty, and executing it throws; the
            ' catch logs it, so nothing is added and no error reaches the caller.
            cmd.ExecuteNonQuery()

            ' Fills the new column through DashboardDatabaseUpdateData with no WHERE field, so
            ' every row gets the quoted value; it runs only after the ALTER succeeded, since a
            ' failed ALTER jumps to the catch.
            If strUpdateData <> "" Then
                DashboardDatabaseUpdateData(conn, strTableName, strFieldName, strUpdateData)
            End If
        Catch oleError As OleDbException
            Log.UpdateLog("DashboardDatabaseAddField - " & oleError.Message, "")
        Catch ex As Exception
            Log.UpdateLog("DashboardDatabaseAddField - " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Resizes a text column with ALTER COLUMN on the caller's open connection. Only the Text type
    ''' builds a statement; any other value leaves CommandText empty, so execution throws and is
    ''' logged. Log entries from this method carry the DashboardDatabaseAddField prefix.
    ''' </summary>
    Public Sub DashboardDatabaseAlterTextFieldSize(ByVal conn As OleDbConnection, ByVal strTableName As String, ByVal strFieldName As String, _
                                         ByVal strDataType As String, Optional ByVal intSize As String = "25")
        Dim cmd As OleDbCommand

        cmd = conn.CreateCommand

        Try
            'Create the appropriate field strDataType
            If strDataType = "Text" Then
                ' Example: table tblSMDashboardPanel, field strCaption and size "100" give ALTER
                ' TABLE tblSMDashboardPanel ALTER COLUMN strCaption NVARCHAR(100).
                cmd.CommandText = "ALTER TABLE " & strTableName & " ALTER COLUMN " & strFieldName & " NVARCHAR(" & intSize & ")"
            End If

            cmd.ExecuteNonQuery()

        Catch oleError As OleDbException
            Log.UpdateLog("DashboardDatabaseAddField - " & oleError.Message, "")
        Catch ex As Exception
            Log.UpdateLog("DashboardDatabaseAddField - " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' strDataType is placed verbatim after the column name, so it must be a complete Jet type such
    ''' as NVARCHAR(50); like the resize method, its log entries are tagged
    ''' DashboardDatabaseAddField.
    ''' </summary>
    Public Sub DashboardDatabaseAlterDataType(ByVal conn As OleDbConnection, ByVal strTableName As String, ByVal strFieldName As String, _
                                         ByVal strDataType As String, Optional ByVal intSize As String = "25")
        Dim cmd As OleDbCommand

        cmd = conn.CreateCommand

        Try
            'Change the field to the given strDataType
            cmd.CommandText = "ALTER TABLE " & strTableName & " ALTER COLUMN " & strFieldName & " " & strDataType & ""
            cmd.ExecuteNonQuery()

        Catch oleError As OleDbException
            Log.UpdateLog("DashboardDatabaseAddField - " & oleError.Message, "")
        Catch ex As Exception
            Log.UpdateLog("DashboardDatabaseAddField - " & ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes a field from a specified table.
    ''' </summary>
    ''' <param name="conn">The connection object.</param>
    ''' <param name="strTableName">The specified table.</param>
    ''' <param name="strFieldName">The field name to delete.</param>
    Public Sub DashboardDatabaseDeleteField(ByVal conn As OleDbConnection, ByVal strTableName As String, ByVal strFieldName As String)

        ' Table and field names are concatenated unquoted, so a name containing spaces must be
        ' passed with its own brackets; the caller's connection stays open.
        Dim cmd As OleDbCommand

        cmd = conn.CreateCommand

        Try
            'Drop the field
            cmd.CommandText = "ALTER TABLE " & strTableName & " DROP COLUMN " & strFieldName & ""
            cmd.ExecuteNonQuery()

        Catch oleError As OleDbException
            Log.UpdateLog("DashboardDatabaseDeleteField - " & oleError.Message, "")
        Catch ex As Exception
            Log.UpdateLog("DashboardDatabaseDeleteField - " & ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Updates the field or the value in the specified field.
    ''' </summary>
    ''' <param name="conn">The connection object.</param>
    ''' <param name="strTableName">The specified table.</param>
    ''' <param name="strFieldName">The field name of the field to be updated.</param>
    ''' <param name="strUpdateData">The data to update.</param>
    ''' <param name="blnUpdateField">Optional. The flag to determine whether to update the field (True) or the data in the field (False). Default is False.</param>
    ''' <param name="strWHEREFieldName">Optional. The field name of the WHERE clause. This is optional if not passed in.</param>
    ''' <param name="strWHEREData">Optional. The data to update when in the WHERE clause of the SQL statement.</param>
    Public Sub DashboardDatabaseUpdateData(ByVal conn As OleDbConnection, ByVal strTableName As String, ByVal strFieldName As String, _
                                           ByVal strUpdateData As String, Optional ByVal blnUpdateField As Boolean = False, _
                                           Optional ByVal strWHEREFieldName As String = "", Optional ByVal strWHEREData As String = "")

        Dim cmd As OleDbCommand

        cmd = conn.CreateCommand

        Try

            ' With blnUpdateField False, strUpdateData is written as a double-quoted, escaped text
            ' literal; with True it is inserted raw as an SQL expression, such as a number, True
            ' or another column's name, so it must then be valid SQL.
            If blnUpdateField = False Then
                'Update the data in the field
                If strWHEREFieldName.Length > 0 Then
                    ' The criterion "Is Null" runs two updates: rows whose WHERE field is Null,
                    ' then rows where it equals an empty string. Example: field strStyle, value
                    ' Grid, WHERE field strPanelType with "Is Null" sets strStyle to Grid on rows
                    ' whose panel type is Null or "".
                    If strWHEREData = "Is Null" Then
                        cmd.CommandText = "UPDATE " & strTableName & " SET " & strFieldName & " = """ & EscapeSqlText(strUpdateData, """") & """ WHERE " & strWHEREFieldName & " Is Null"
                        cmd.ExecuteNonQuery()
                        ' This second statement is not executed here; it runs at the shared
                        ' ExecuteNonQuery after the branches.
                        cmd.CommandText = "UPDATE " & strTableName & " SET " & strFieldName & " = """ & EscapeSqlText(strUpdateData, """") & """ WHERE " & strWHEREFieldName & " = """""
                    Else
                        ' Any other criterion is matched by equality against a double-quoted,
                        ' escaped literal.
                        cmd.CommandText = "UPDATE " & strTableName & " SET " & strFieldName & " = """ & EscapeSqlText(strUpdateData, """") & """ WHERE " & strWHEREFieldName & " = """ & EscapeSqlText(strWHEREData, """") & """"
                    End If

                Else
                    ' With no WHERE field every row of the table is updated;
                    ' DashboardDatabaseAddField relies on this to fill a new column.
                    cmd.CommandText = "UPDATE " & strTableName & " SET " & strFieldName & " = """ & EscapeSqlText(strUpdateData, """") & """"
                End If
            Else
                If strWHEREFieldName.Length > 0 Then
                    If strWHEREData = "Is Null" Then
                        ' Same two-pass Null-or-empty handling as the text branch, with the value
                        ' left raw.
                        cmd.CommandText = "UPDATE " & strTableName & " SET " & strFieldName & " = " & strUpdateData & " WHERE " & strWHEREFieldName & " Is Null"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "UPDATE " & strTableName & " SET " & strFieldName & " = " & strUpdateData & " WHERE " & strWHEREFieldName & " = """""
                    Else
                        cmd.CommandText = "UPDATE " & strTableName & " SET " & strFieldName & " = " & strUpdateData & " WHERE " & strWHEREFieldName & " = """ & EscapeSqlText(strWHEREData, """") & """"
                    End If
                Else
                    cmd.CommandText = "UPDATE " & strTableName & " SET " & strFieldName & " = " & strUpdateData & ""
                End If
            End If

            ' Executes whichever statement the branches left in CommandText; a failure is logged,
            ' and in the Is Null case the Null rows have already been updated by then.
            cmd.ExecuteNonQuery()

        Catch oleError As OleDbException
            Log.UpdateLog("DashboardDatabaseUpdateData - " & oleError.Message, "")
        Catch ex As Exception
            Log.UpdateLog("DashboardDatabaseUpdateData - " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes data from a specified table.
    ''' </summary>
    ''' <param name="conn">The connection object.</param>
    ''' <param name="strTableName">The specified table.</param>
    ''' <param name="strWhereClause">Optional. The WHERE clause for specifying the delete.</param>
    ''' <remarks>If the strWhereClause is passed in, only the matching records are deleted. If the WHERE clause is not specified
    ''' all records are deleted from the table. Use with caution.</remarks>
    Public Sub DashboardDatabaseDeleteData(ByVal conn As OleDbConnection, ByVal strTableName As String, Optional ByVal strWhereClause As String = "")

        Dim cmd As OleDbCommand

        cmd = conn.CreateCommand

        Try
            ' strWhereClause is appended raw, so it must be a complete Jet condition with its own
            ' quoting, for example strUserName = 'x'.
            If strWhereClause.Length > 0 Then
                ' Jet accepts the DELETE * FROM form; whole matching rows are removed.
                cmd.CommandText = "DELETE * FROM " & strTableName & " WHERE " & strWhereClause
            Else
                cmd.CommandText = "DELETE * FROM " & strTableName & ""
            End If
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Log.UpdateLog("DashboardDatabaseDeleteData - " & ex.Message, "")
        End Try
    End Sub


    ''' <summary>
    ''' Adds a primary key to a table.
    ''' </summary>
    ''' <param name="conn">The connection object.</param>
    ''' <param name="strTableName">The table to add the primary key.</param>
    ''' <param name="strPrimaryKeyName">The name of the primary key.</param>
    ''' <param name="strPrimaryKeyFields"> The fields that make up the primary key.</param>
    Public Sub DashboardDatabaseAddPrimaryKey(ByVal conn As OleDbConnection, ByVal strTableName As String, ByVal strPrimaryKeyName As String, _
                                              ByVal strPrimaryKeyFields As String)
        Dim cmd As OleDbCommand

        cmd = conn.CreateCommand

        Try
            ' Jet builds the key as a unique index marked WITH PRIMARY; strPrimaryKeyFields is a
            ' comma-separated list such as "strUserName, strPanelName". It fails, and is logged,
            ' if existing rows hold duplicates or the table already has a primary key.
            cmd.CommandText = "CREATE UNIQUE INDEX " & strPrimaryKeyName & " ON " & strTableName & " (" & strPrimaryKeyFields & ") WITH PRIMARY"
            cmd.ExecuteNonQuery()

        Catch oleError As OleDbException
            Log.UpdateLog("DashboardDatabaseAddPrimaryKey - " & oleError.Message, "")
        Catch ex As Exception
            Log.UpdateLog("DashboardDatabaseAddPrimaryKey - " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Drops an index in the given table.
    ''' </summary>
    ''' <param name="conn">The connection object.</param>
    ''' <param name="strTableName">The table to work with.</param>
    ''' <param name="strIndexName">The index name to delete.</param>
    Public Sub DashboardDatabaseDropIndex(ByVal conn As OleDbConnection, _
                                    ByVal strTableName As String, ByVal strIndexName As String)
        Dim cmd As OleDbCommand

        cmd = conn.CreateCommand

        Try

            ' Jet's DROP INDEX names the table after ON; a missing index is logged rather than
            ' raised.
            cmd.CommandText = "DROP INDEX " & strIndexName & " ON " & strTableName & ""
            cmd.ExecuteNonQuery()

        Catch oleError As OleDbException
            Log.UpdateLog("DashboardDatabaseDropIndex - " & oleError.Message, "")
        Catch ex As Exception
            Log.UpdateLog("DashboardDatabaseDropIndex - " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a primary key from a table.
    ''' </summary>
    ''' <param name="conn">The connection object.</param>
    ''' <param name="strTableName">The table to delete the primary key.</param>
    ''' <param name="strPrimaryKeyName">The name of the primary key constraint to delete.</param>
    Public Sub DashboardDatabaseDeletePrimaryKey(ByVal conn As OleDbConnection, ByVal strTableName As String, ByVal strPrimaryKeyName As String)
        Dim cmd As OleDbCommand

        cmd = conn.CreateCommand

        Try
            ' Drops the constraint by name, such as pk_intID, which several tables above are
            ' created with; the statement names the table, so only that table's constraint is
            ' dropped.
            cmd.CommandText = "ALTER TABLE " & strTableName & " DROP CONSTRAINT " & strPrimaryKeyName & ""
            cmd.ExecuteNonQuery()

        Catch oleError As OleDbException
            Log.UpdateLog("DashboardDatabaseDeletePrimaryKey - " & oleError.Message, "")
        Catch ex As Exception
            Log.UpdateLog("DashboardDatabaseDeletePrimaryKey - " & ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Doubles the quote character in a value that is placed inside a quoted SQL literal.
    ''' </summary>
    Private Function EscapeSqlText(ByVal strValue As String, Optional ByVal strQuote As String = "'") As String
        ' Null and empty input come back unchanged; concatenated into a literal, Nothing then
        ' reaches the SQL as empty text.
        If String.IsNullOrEmpty(strValue) Then Return strValue
        ' Doubles each occurrence of the delimiter, so it's becomes it''s inside single quotes;
        ' with strQuote set to a double quote, the doubled form suits the double-quoted literals
        ' used by the update and add-field helpers.
        Return strValue.Replace(strQuote, strQuote & strQuote)
    End Function
End Module
