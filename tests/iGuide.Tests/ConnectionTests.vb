Imports System.Windows.Forms

' The Connection window and the rules it rests on: GetConnectionString and TestConnection, against the
' MariaDB on 127.0.0.1 and its DSN iGuideMariaDB (.ci/hosts) and a .ddb made by the Jet stand-in.
Public Class ConnectionTests
    ''' <summary>
    ''' The values bind to the ? markers in order, after the fixed timeout of 30: name, type, DSN,
    ''' authentication, the user ID and password encrypted with key 13231, then the database. The
    ''' tests hand that same key to Crypto.Decrypt. Every row belongs to demo, so it is found only
    ''' while demo is the user.
    ''' </summary>
    Private Shared Sub AddConnection(strName As String, strType As String, strDSN As String, strUser As String, strPassword As String, strDatabase As String, Optional strAuthentication As String = "")
        Execute("INSERT INTO tblSMDashboardConnection (strConnectionName, strDataType, intTimeout, strDSN, strAuthentication, strUserID, strPassword, strDatabase, strUserName) VALUES (?, ?, 30, ?, ?, ?, ?, ?, 'demo')",
                strName, strType, strDSN, strAuthentication, Crypto.Encrypt(strUser, 13231), Crypto.Encrypt(strPassword, 13231), strDatabase)
    End Sub

    ' A user's own Access file, made by the Jet stand-in.
    Private Shared Function NewAccessFile() As String
        Dim strFile As String = strDir & "/Sales.ddb"
        File.WriteAllBytes(strFile, New Byte() {})
        Using conn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFile)
            conn.Open()
            Dim cmd As OleDbCommand = conn.CreateCommand()
            cmd.CommandText = "CREATE TABLE tblSales (dtmDate DATETIME, strRegion TEXT(30), dblAmount DOUBLE)"
            cmd.ExecuteNonQuery()
            ' This is the row that the TestConnection test later reads back as West.
            cmd.CommandText = "INSERT INTO tblSales VALUES (#12/01/2026#, 'West', 310.5)"
            cmd.ExecuteNonQuery()
        End Using
        Return strFile
    End Function

    Private Shared Function Stored(strName As String) As DataRow
        ' SingleOrDefault gives Nothing when no row has the name, which the rename and delete
        ' checks rely on. It throws if two rows share the name.
        Return DashboardData.DashboardDatabaseOpen("tblSMDashboardConnection").Tables(0).Select("strConnectionName = '" & strName & "'").SingleOrDefault()
    End Function

    <Fact>
    Public Sub ConnectionWindow_AddTestMoveWithThePromptAndDelete_OnMariaDBAndTheDSN()
        NewDashboard(False)
        ' This field is shared and kept between tests in this process, so it is cleared before the
        ' window opens.
        DashboardLoad._gstrConnection = Nothing
        Dim frm As New Connection
        frm.Show()
        ' Each entry holds the name, the server type, what goes in the DSN box and a caption the
        ' test dialog must show. MySQL takes the host, XDBC the DSN name.
        For Each c In {({"Maria", "MySQL", "127.0.0.1", "MySQL Connection Successful"}), ({"MariaODBC", "XDBC", "iGuideMariaDB", "XDBC Connection Successful"})}
            frm.btnNew.PerformClick()
            frm.txtConnectionName.Text = c(0)
            frm.cboServerType.Text = c(1)
            frm.txtDSN.Text = c(2)
            frm.txtUserID.Text = "iguide"
            frm.txtPassword.Text = "iguide"
            frm.txtDatabase.Text = "iguide"
            ' No Save is clicked: the stored-row checks that follow show that testing the
            ' connection also writes the row.
            Assert.Contains(c(3), Answering(DialogResult.OK, AddressOf frm.btnTestConnection.PerformClick))
            Assert.Equal(c(2), Stored(c(0))("strDSN"))
            ' The password is kept encrypted, and decrypting with the same key gives back the
            ' typed text.
            Assert.NotEqual("iguide", Stored(c(0))("strPassword"))
            Assert.Equal("iguide", Crypto.Decrypt(Stored(c(0))("strPassword"), 13231))
        Next
        ' Both reach the same table.
        Dim ds As DataSet = DashboardData.DashboardDatabaseOpen("ALL")
        ' The same query, once through the MySQL driver and once through the DSN, must find the
        ' same number of rows.
        Dim intRows As Integer = DashboardData.GetDashboardData(ds, "SELECT strRegion, dblAmount FROM tblSales", "Maria").Rows.Count
        Assert.True(intRows > 0)
        Assert.Equal(intRows, DashboardData.GetDashboardData(ds, "SELECT strRegion, dblAmount FROM tblSales", "MariaODBC").Rows.Count)
        ' XDBC's yyyyMMdd text becomes a date column; a later zero date is left empty.
        Dim dtDates As DataTable = DashboardData.GetDashboardData(ds, "SELECT '20240305' AS strDate UNION ALL SELECT '00000000'", "MariaODBC")
        Assert.Equal(GetType(DateTime), dtDates.Columns("strDate").DataType)
        Assert.Equal(New Date(2024, 3, 5), dtDates.Rows(0)("strDate"))
        Assert.True(IsDBNull(dtDates.Rows(1)("strDate")))

        ' A rename, then a move: the prompt saves it, and the other row shows its own credentials.
        frm.txtConnectionName.Text = "MariaDSN"
        ' Moving off a changed row asks first, and Yes saves the rename before the window moves on
        ' to Maria.
        Assert.Contains("Save Connection", Answering(DialogResult.Yes, AddressOf frm.BindingNavigatorMovePreviousItem.PerformClick))
        Assert.NotNull(Stored("MariaDSN"))
        Assert.Equal("Maria", frm.txtConnectionName.Text)
        Assert.Equal("iguide", frm.txtUserID.Text)
        ' Maria was added in this window: back on it, it shows its timeout and saves; a new timeout
        ' saved by the prompt is shown when it is visited again.
        Assert.Equal("30", frm.cboTimeout.Text)
        ' An unchanged row saves without any dialog, so no caption is collected.
        Assert.Empty(Answering(DialogResult.OK, AddressOf frm.btnSave.PerformClick))
        frm.cboTimeout.Text = "60"
        Answering(DialogResult.Yes, AddressOf frm.BindingNavigatorMoveNextItem.PerformClick)
        ' This move back is made without Answering, since the row just left has nothing unsaved.
        ' Both the box and the stored row then hold 60.
        frm.BindingNavigatorMovePreviousItem.PerformClick()
        Assert.Equal("60", frm.cboTimeout.Text)
        Assert.Equal(60, Stored("Maria")("intTimeout"))
        ' A rename saved, then a second save: the second finds the row by its new name.
        frm.txtConnectionName.Text = "Maria2"
        ' The first save renames the row to Maria2. The second must update that same row rather
        ' than add one, so only Maria remains.
        Answering(DialogResult.OK, AddressOf frm.btnSave.PerformClick)
        frm.txtConnectionName.Text = "Maria"
        Answering(DialogResult.OK, AddressOf frm.btnSave.PerformClick)
        Assert.NotNull(Stored("Maria"))
        Assert.Null(Stored("Maria2"))

        ' Maria's panel is on the Home tab, so Maria stays; MariaDSN goes.
        Execute("INSERT INTO tblSMDashboardPanel (strPanelName, strConnectionName, strUserName) VALUES ('Sales', 'Maria', 'demo')")
        Execute("INSERT INTO tblSMDashboardPanelUser (strUserName, strTabName, strPanelName, intColumn, intSort) VALUES ('demo', 'Home', 'Sales', 1, 1)")
        ' Even with Yes given, the panel on demo's Home tab uses Maria. The delete is refused with
        ' a Delete Error caption and the row stays.
        Assert.Contains("Delete Error", Answering(DialogResult.Yes, AddressOf frm.btnDelete.PerformClick))
        Assert.NotNull(Stored("Maria"))
        ' MariaDSN is the next row and no panel uses it, so Yes deletes it while Maria stays.
        frm.BindingNavigatorMoveNextItem.PerformClick()
        Answering(DialogResult.Yes, AddressOf frm.btnDelete.PerformClick)
        Assert.Null(Stored("MariaDSN"))
        Assert.NotNull(Stored("Maria"))
        ' Any dialog raised on closing is answered No.
        Answering(DialogResult.No, AddressOf frm.Close)
    End Sub

    <Fact>
    Public Sub GetConnectionString_BuildsEachKindsStringFromTheStoredRowWithTheCredentialsDecrypted()
        NewDashboard(False)
        AddConnection("x", "XDBC", "iGuideMariaDB", "u", "p", "")
        AddConnection("m", "MySQL", "127.0.0.1", "u", "p", "iguide")
        AddConnection("d", "DB2", "db2host", "u", "p", "SALES")
        AddConnection("sw", "SQL Server", "sqlhost", "u", "p", "Sales", "Windows Authentication")
        AddConnection("ss", "SQL Server 6.5", "sqlhost", "u", "p", "Sales", "SQL Authentication")
        AddConnection("o", "Oracle", "orahost:1521", "u", "p", "")
        AddConnection("a", "MS Access", "", "u", "p", "/tmp/Sales.ddb")
        Assert.Equal("DSN=iGuideMariaDB;UID=u;PWD=p;", DashboardData.GetConnectionString("x"))
        ' The MySQL string adds Allow Zero Datetime=True after the database.
        Assert.Equal("server=127.0.0.1;uid=u;pwd=p;database=iguide;Allow Zero Datetime=True;", DashboardData.GetConnectionString("m"))
        Assert.Equal("Server=db2host;Database=SALES;UID=u;PWD=p", DashboardData.GetConnectionString("d"))
        ' Windows Authentication drops the user and password for Integrated Security=True and sets
        ' the shared _gblnWinAuth. The next call, with SQL Authentication, clears it, so each flag
        ' is checked right after its own call.
        Assert.Equal("Server=sqlhost;Database=Sales;Integrated Security=True", DashboardData.GetConnectionString("sw"))
        Assert.True(DashboardData._gblnWinAuth)
        Assert.Equal("Server=sqlhost;Database=Sales;UID=u;PWD=p;Integrated Security=False", DashboardData.GetConnectionString("ss"))
        Assert.False(DashboardData._gblnWinAuth)
        ' Oracle takes host:port as its Data Source and has no database part.
        Assert.Equal("Data Source=orahost:1521;User ID=u;Password=p;Integrated Security=no", DashboardData.GetConnectionString("o"))
        ' For MS Access the stored database is the file path; the empty DSN and the credentials do
        ' not appear.
        Assert.Equal("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=/tmp/Sales.ddb", DashboardData.GetConnectionString("a"))
        ' Sample has no string of its own, and another user's connection is not found.
        Assert.Equal("", DashboardData.GetConnectionString("Sample"))
        DashboardData._gstrUserName = "bob"
        Assert.Equal("", DashboardData.GetConnectionString("x"))
    End Sub

    <Fact>
    Public Sub TestConnection_OpensMySQLTheDSNAndAnAccessFileWithTheirSuccessMessages()
        NewDashboard(False)
        AddConnection("m", "MySQL", "127.0.0.1", "iguide", "iguide", "iguide")
        AddConnection("x", "XDBC", "iGuideMariaDB", "iguide", "iguide", "")
        ' Access gets no credentials; its database field holds the file that NewAccessFile made.
        AddConnection("a", "MS Access", "", "", "", NewAccessFile())
        For Each c In {({"m", "Connection to MySQL Server was successful."}), ({"x", "Connection to XDBC server was successful."}), ({"a", "Connection to MS Access was successful."})}
            Dim blnResult As Boolean
            ' Called with its defaults, TestConnection shows exactly one dialog, whose caption
            ' ends in Connection Successful for each kind.
            Dim captions = Answering(DialogResult.OK, Sub() blnResult = DashboardData.TestConnection(c(0)))
            Assert.True(blnResult, c(0))
            Assert.Single(captions)
            Assert.EndsWith("Connection Successful", captions(0))
        Next
        ' Without the message when asked so; a query runs on the file.
        Assert.Empty(Answering(DialogResult.OK, Sub() Assert.True(DashboardData.TestConnection("a", "", False))))
        ' The row that NewAccessFile wrote comes back through the stored connection a.
        Assert.Equal("West", DashboardData.GetDashboardData(DashboardData.DashboardDatabaseOpen("ALL"), "SELECT strRegion FROM tblSales", "a").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub TestConnection_WrongPasswordMissingDSNOrMissingFile_FailsWithTheFailureMessage()
        NewDashboard(False)
        AddConnection("m", "MySQL", "127.0.0.1", "iguide", "wrong", "iguide")
        AddConnection("x", "XDBC", "NoSuchDSN", "iguide", "iguide", "")
        AddConnection("a", "MS Access", "", "", "", strDir & "/Missing.ddb")
        For Each c In {({"m", "MySQL Connection Failed"}), ({"x", "XDBC Connection Failed"}), ({"a", "MS Access Connection Failed"})}
            Dim blnResult As Boolean = True
            ' The False turns off only the success message. A failure still shows its dialog,
            ' whose caption must contain that kind's failure text.
            Assert.Contains(c(1), Answering(DialogResult.OK, Sub() blnResult = DashboardData.TestConnection(c(0), "", False)))
            Assert.False(blnResult)
        Next
        Assert.False(File.Exists(strDir & "/Missing.ddb"))
    End Sub
End Class
