' The Jet stand-in (stubs/Jet) run with the kinds of statements the program sends.
Public Class JetTests
    ''' <summary>
    ''' Writes an empty file under the base directory, replacing any file from an earlier run, and
    ''' returns an unopened connection to it. The connection reaches the file through
    ''' |DataDirectory|, so that token must point at the same folder.
    ''' </summary>
    Private Shared Function NewDatabase(name As String) As OleDbConnection
        Dim strPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name)
        File.WriteAllBytes(strPath, New Byte() {})
        Return New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\" & name)
    End Function

    ''' <summary>
    ''' Returns the number of rows the statement affected. The DELETE checks below rely on that
    ''' count.
    ''' </summary>
    Private Shared Function Run(conn As OleDbConnection, sql As String) As Integer
        Dim cmd As OleDbCommand = conn.CreateCommand()
        cmd.CommandText = sql
        Return cmd.ExecuteNonQuery()
    End Function

    ''' <summary>
    ''' Fill opens a closed connection and closes it again afterwards. That is why callers can pass
    ''' a connection they never opened.
    ''' </summary>
    Private Shared Function Query(conn As OleDbConnection, sql As String) As DataTable
        Dim dt As New DataTable
        Dim da As New OleDbDataAdapter(sql, conn)
        da.Fill(dt)
        Return dt
    End Function

    <Fact>
    Public Sub SchemaAndDataStatements_RunAsJetRunsThem()
        Using conn = NewDatabase("JetSchema.ddb")
            conn.Open()
            Run(conn, "CREATE TABLE tblT (strName NVARCHAR(30), intID COUNTER, ysnOn BIT, dtmWhen DATETIME, imgLayout IMAGE, " &
                      "intSort SMALLINT, strUserName NVARCHAR(50), CONSTRAINT [pk_intID] PRIMARY KEY (intID))")
            ' The positional insert gives the COUNTER and SMALLINT columns string values such as
            ' '1' and '2', and each must be converted to the column's type.
            Run(conn, "INSERT INTO tblT VALUES ('Home', '1', True, '11/13/2011 10:01:13 PM', '', '2', 'demo')")
            ' This row uses a double-quoted literal holding an apostrophe and a #month-day-year#
            ' date. intID is left out, so the counter gives it 2, as the row check below expects.
            Run(conn, "INSERT INTO tblT (strName, ysnOn, dtmWhen, strUserName) VALUES (""it's"", False, #01-31-2024#, 'Demo')")
            ' The DEFAULT also fills rows that already exist: the second row reads "Grid". The
            ' first row reads "Home" only because the UPDATE below overwrites it.
            Run(conn, "ALTER TABLE tblT ADD strStyle NVARCHAR(25) DEFAULT ""Grid""")
            ' Adding an identity column numbers the rows already there, giving 1 and 2.
            Run(conn, "ALTER TABLE tblT ADD intNo int IDENTITY (1, 1) NOT NULL")
            Run(conn, "ALTER TABLE tblT ALTER COLUMN intSort INT")
            Run(conn, "UPDATE tblT SET tblT.strStyle = tblT.strName WHERE strName = ""Home""")
            Run(conn, "CREATE VIEW qryT AS SELECT strName FROM tblT")
            ' The view is dropped with DROP TABLE, and the SELECT on qryT further down must then
            ' throw.
            Run(conn, "DROP TABLE qryT")
            Run(conn, "CREATE UNIQUE INDEX pk_ID ON tblT (intID) WITH PRIMARY")
            Run(conn, "DROP INDEX pk_ID ON tblT")
            Run(conn, "ALTER TABLE tblT DROP COLUMN imgLayout")

            ' 'DEMO' matches both 'demo' and 'Demo', so this string comparison ignores case.
            Dim dt As DataTable = Query(conn, "SELECT * FROM tblT WHERE strUserName = 'DEMO' ORDER BY intID")
            ' The column list shows the dropped imgLayout is gone, while the added columns come
            ' last, in the order they were added.
            Assert.Equal({"strName", "intID", "ysnOn", "dtmWhen", "intSort", "strUserName", "strStyle", "intNo"}, dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
            Assert.Equal(GetType(Integer), dt.Columns("intSort").DataType)
            ' Counter and identity values come back as Long, hence 1L and 2L.
            Assert.Equal({"Home", 1L, True, #11/13/2011 10:01:13 PM#, "Home", 1L}, {dt.Rows(0)("strName"), dt.Rows(0)("intID"), dt.Rows(0)("ysnOn"), dt.Rows(0)("dtmWhen"), dt.Rows(0)("strStyle"), dt.Rows(0)("intNo")})
            Assert.Equal({"it's", 2L, False, #1/31/2024#, "Grid", 2L}, {dt.Rows(1)("strName"), dt.Rows(1)("intID"), dt.Rows(1)("ysnOn"), dt.Rows(1)("dtmWhen"), dt.Rows(1)("strStyle"), dt.Rows(1)("intNo")})
            Assert.Throws(Of OleDbException)(Sub() Query(conn, "SELECT * FROM qryT"))

            Assert.Equal(1, Run(conn, "DELETE * FROM tblT WHERE intID = 2"))
            ' The field list after DELETE is ignored, and the whole remaining row is removed, so
            ' the count is 1 and the table ends up empty.
            Assert.Equal(1, Run(conn, "DELETE strName, intID FROM tblT"))
            Dim cmd As OleDbCommand = conn.CreateCommand()
            cmd.CommandText = "SELECT Max(intID) AS intMax FROM tblT"
            ' Max over an empty table yields DBNull, not Nothing.
            Assert.IsType(Of DBNull)(cmd.ExecuteScalar())
        End Using
        Dim connMissing As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\NoSuch.ddb")
        ' Opening a file that does not exist must fail. That is why NewDatabase writes the file
        ' before returning.
        Assert.Throws(Of OleDbException)(Sub() connMissing.Open())
    End Sub

    <Fact>
    Public Sub SampleQueries_DateLiteralsTopAndJetFunctions_ReturnTheSampleRows()
        ' SampleData.ddb as the build makes it beside iGuide.exe
        Dim strBin As String = AppDomain.CurrentDomain.BaseDirectory
        File.Copy(Path.Combine(strBin, "..", "..", "..", "..", "src", "bin", New DirectoryInfo(strBin).Name, "SampleData.ddb"), Path.Combine(strBin, "SampleData.ddb"), True)
        Using conn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\SampleData.ddb")
            Dim strAll As String = "dtmDate>=#01-01-1900# AND dtmDate<=#01-01-2100#"
            ' Jet # literals are read month first, so the bounds are formatted as two-digit month,
            ' day, then four-digit year.
            Dim strThisYear As String = "dtmDate>=#" & Format(New Date(Today.Year, 1, 1), "MM-dd-yyyy") & "# AND dtmDate<=#" & Format(New Date(Today.Year, 12, 31), "MM-dd-yyyy") & "#"
            Dim strToday As String = "dtmDate=#" & Format(Today, "MM-dd-yyyy") & "#"
            Dim strInvoices As String = "SELECT dtmDate, strOrderNumber, strCustomerID, strCompanyName, dblTotal, dblAmountPaid, dblAmountDue, ysnPosted, ysnPaid FROM tblInvoice WHERE @DATE@ ORDER BY tblInvoice.dblTotal DESC"
            Assert.Equal(7, Query(conn, strInvoices.Replace("@DATE@", strAll)).Rows.Count)
            Dim dt As DataTable = Query(conn, strInvoices.Replace("@DATE@", strThisYear))
            Assert.Equal(3, dt.Rows.Count)
            Assert.All(dt.Rows.Cast(Of DataRow), Sub(r) Assert.Equal(Today.Year, CDate(r("dtmDate")).Year))
            Assert.NotEmpty(Query(conn, strInvoices.Replace("@DATE@", strToday)).Rows)
            Assert.Equal(2, Query(conn, "SELECT TOP 2 dtmDate FROM tblInvoice WHERE " & strAll & " ORDER BY dtmDate DESC").Rows.Count)

            ' The parenthesised FROM(tblInvoice) and WHERE(...) forms and Format(..., 'mmm') must
            ' all parse. 'mmm' yields a short month name such as "Jan".
            dt = Query(conn, "SELECT Year([dtmDate]) AS dtmYear, Month([dtmDate]) AS dtmMonth, Format(([dtmDate]),'mmm') AS dtmMonthName, Sum(tblInvoice.dblTotal) AS dblTotal FROM(tblInvoice) WHERE(ysnPosted = True) GROUP BY Year([dtmDate]), Month([dtmDate]), Format(([dtmDate]),'mmm')")
            Dim rThis As DataRow = dt.Select("dtmYear = " & Today.Year & " AND dtmMonth = 1").Single()
            Assert.Equal("Jan", rThis("dtmMonthName"))
            Assert.True(CDbl(rThis("dblTotal")) >= 830.5)
            ' Posted invoices must fall in exactly three years: the two before the current year
            ' and the current year itself.
            Assert.Equal(New Integer() {Today.Year - 2, Today.Year - 1, Today.Year}, dt.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("dtmYear"))).Distinct().OrderBy(Function(y) y))
            Assert.NotEmpty(Query(conn, "SELECT Year([dtmDate]) AS dtmYear, Month([dtmDate]) AS dtmMonth, Format(([dtmDate]),'mmm') AS dtmMonthName, Sum(([dblDebit]-[dblCredit])) AS dblTotal FROM tblGL WHERE (((tblGL.strAccountType)='Expense')) GROUP BY Year([dtmDate]), Month([dtmDate]), Format(([dtmDate]),'mmm')").Rows)
            Assert.NotEmpty(Query(conn, "SELECT tblCustomer.strCustomerID, tblCustomer.strCompanyName, Sum(tblInvoice.dblTotal) AS dblTotal FROM tblCustomer INNER JOIN tblInvoice ON tblCustomer.strCustomerID = tblInvoice.strCustomerID GROUP BY tblCustomer.strCustomerID, tblCustomer.strCompanyName ORDER BY Sum(tblInvoice.dblTotal) DESC").Rows)
            Assert.NotEmpty(Query(conn, "SELECT dtmOrderDate, strCompanyName, ysnIsPaid, dblOrderAmount FROM tblAR WHERE " & strAll.Replace("dtmDate", "dtmOrderDate")).Rows)
            Assert.NotEmpty(Query(conn, "SELECT dtmDate, strOrderNumber, dblOrderTotal FROM tblOrder WHERE " & strThisYear).Rows)
        End Using
    End Sub

    <Fact>
    Public Sub AdapterAndCommandBuilder_WriteChangesInsertsAndDeletesBack()
        Using conn = NewDatabase("JetAdapter.ddb")
            conn.Open()
            Run(conn, "CREATE TABLE tblT (strName NVARCHAR(30), dtmWhen DATETIME, ysnOn BIT, intID COUNTER, strUserName NVARCHAR(50), CONSTRAINT [pk_intID] PRIMARY KEY (intID))")
            ' intID is given explicitly as a string, so the counter column takes the values 1, 2
            ' and 3.
            Run(conn, "INSERT INTO tblT (strName, dtmWhen, ysnOn, intID, strUserName) VALUES ('a', #01-02-2020#, True, '1', 'demo')")
            Run(conn, "INSERT INTO tblT (strName, dtmWhen, ysnOn, intID, strUserName) VALUES ('b', #01-03-2020#, False, '2', 'demo')")
            Run(conn, "INSERT INTO tblT (strName, dtmWhen, ysnOn, intID, strUserName) VALUES ('c', #01-04-2020#, False, '3', 'other')")
            conn.Close()
        End Using
        Dim strConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\JetAdapter.ddb"
        Dim ds As New DataSet
        Dim dtmNow As Date = New Date(2025, 6, 7, 8, 9, 10)
        Using conn As New OleDbConnection(strConn)
            Dim da As New OleDbDataAdapter("SELECT * FROM tblT WHERE strUserName = ?", conn)
            ' The parameter "Demo" still matches the two 'demo' rows and leaves out 'other',
            ' because the comparison ignores case.
            da.SelectCommand.Parameters.AddWithValue("strUserName", "Demo")
            da.Fill(ds, "tblT")
        End Using
        Dim dt As DataTable = ds.Tables("tblT")
        Assert.Equal(2, dt.Rows.Count)
        dt.Rows(0)("strName") = "changed"
        dt.Rows(0)("dtmWhen") = dtmNow
        dt.Rows(1).Delete()
        ' The values are listed in column order: strName, dtmWhen, ysnOn, intID and strUserName.
        dt.Rows.Add("added", dtmNow, True, 9, "demo")
        Using conn As New OleDbConnection(strConn)
            Dim da As New OleDbDataAdapter("SELECT * FROM tblT WHERE strUserName = ?", conn)
            da.SelectCommand.Parameters.AddWithValue("strUserName", "demo")
            ' The builder is never used by name. It hooks onto the adapter and makes the insert,
            ' update and delete commands from the SELECT.
            Dim cb As New OleDbCommandBuilder(da)
            ' Three rows are written: one changed, one deleted and one added.
            Assert.Equal(3, da.Update(ds, "tblT"))
            ' The datetime literal includes seconds, so it matches the changed and added rows only
            ' if the time was stored exactly. Sorting by intID gives 1, 3 and 9, which is changed,
            ' c, added.
            dt = Query(conn, "SELECT strName, dtmWhen, ysnOn FROM tblT WHERE dtmWhen = #06-07-2025 8:09:10 AM# OR strName = 'c' ORDER BY intID")
        End Using
        Assert.Equal({"changed", "c", "added"}, dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("strName"))))
        Assert.Equal(dtmNow, dt.Rows(2)("dtmWhen"))
        Assert.Equal(True, dt.Rows(2)("ysnOn"))
    End Sub
End Class
