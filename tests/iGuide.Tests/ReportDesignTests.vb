Imports System.Windows.Forms

' The sample report designed, saved, previewed and filtered through the program's forms; the checks before
' a preview; the WHERE conditions Reports.BuildWhereClause makes of a report's filter rows.
Public Class ReportDesignTests
    ''' <summary>
    ''' Each call opens its own connection to Dashboard.ddb and returns the first column of the
    ''' first row. Each check therefore sees what the forms have written by that moment rather than
    ''' a DataSet loaded earlier.
    ''' </summary>
    Private Shared Function Run(sql As String) As Object
        Using conn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDashboard)
            conn.Open()
            Dim cmd As OleDbCommand = conn.CreateCommand()
            cmd.CommandText = sql
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' The sample report goes through one full round: designed and saved on close, previewed under
    ''' its saved filter, then rerun from the date combo and from the filter dialog. The preview's
    ''' DataSource is cast again after every step, so the rows counted are the current ones.
    ''' </summary>
    <Fact>
    Public Sub SampleReport_DesignedSavedOnClose_PreviewsItsRows_DateAndFilterDialogRerunIt()
        ' A new dashboard with sample data has exactly one report, the sample, and one filter row
        ' for it (dtmDate, All Dates). The counts below depend on that.
        NewDashboard(True)
        ' The sample connection's data as the build makes it beside iGuide.exe.
        File.Copy(Path.Combine(strDir, "..", "..", "..", "..", "src", "bin", New DirectoryInfo(strDir).Name, "SampleData.ddb"), Path.Combine(strDir, "SampleData.ddb"), True)
        ' The manager stays open through the whole test. Its Print button later previews the
        ' sample report.
        Dim mgr As New ReportManager
        mgr.Show()
        ' Settings > Designer: the sample has no layout yet, so the designer opens on the Standard template.
        Reports._gstrReport = "SAMPLE Customer Invoices"
        Dim rs As New ReportSetting
        rs.Show()
        rs.btnReportDesigner.PerformClick()
        ' Single both finds the designer and asserts that only one is open, so a designer left
        ' over from an earlier step fails here.
        Dim des As ReportDesigner = Application.OpenForms.OfType(Of ReportDesigner)().Single()
        ' The field list is taken as the first ListBox in a depth-first walk of the designer's
        ' controls. The order of the controls decides which list is found.
        Dim fields As ListBox = Descendants(des).OfType(Of ListBox)().First()
        Assert.Contains("strCompanyName", fields.Items.Cast(Of String)())
        fields.SelectedItem = "strCompanyName"
        CType(Descendants(des).First(Function(c) c.Name = "btnAddField"), Button).PerformClick()
        ' Closing the designer is what stores the layout. The two reads that follow check the size
        ' text and the layout bytes.
        des.Close()
        ' The size is stored as a whole number followed by " KB", such as "12 KB".
        Assert.Matches("^\d+ KB$", CStr(Run("SELECT strSize FROM tblSMReport WHERE strReportName = 'SAMPLE Customer Invoices'")))
        ' The stored layout bytes are read as UTF-8 text, so the added field can be found by its
        ' attribute.
        Dim layout As String = Text.Encoding.UTF8.GetString(CType(Run("SELECT oleReport FROM tblSMReport WHERE strReportName = 'SAMPLE Customer Invoices'"), Byte()))
        Assert.Contains("Field=""strCompanyName""", layout)

        ' Print: the saved layout over the query's rows after the saved filter (All Dates).
        mgr.btnPrint.PerformClick()
        Dim prev As ReportPreview = Application.OpenForms.OfType(Of ReportPreview)().Single()
        ' intAll is the row count under All Dates, the saved filter.
        Dim intAll As Integer = CType(prev.prpt.DataSource, DataTable).Rows.Count
        ' More than two rows are needed so that a 30-day window can keep at least one row and
        ' still drop one.
        Assert.True(intAll > 2)
        Assert.Equal(intAll & " records returned", prev.lblTotalRecords.Text)
        ' Changing the combo's text reruns the report at once with no button press.
        prev.cboDateCondition.Text = "Last 30 Days"
        Dim dt As DataTable = CType(prev.prpt.DataSource, DataTable)
        ' The sample data must have both recent and older invoices. With 10 rows in all, any count
        ' from 1 to 9 passes.
        Assert.InRange(dt.Rows.Count, 1, intAll - 1)
        ' Every row left is dated on or after today minus 30 days, the same lower bound
        ' BuildWhereClause gives Last 30 Days.
        Assert.All(dt.Rows.Cast(Of DataRow)(), Sub(r) Assert.True(CDate(r("dtmDate")) >= Today.AddDays(-30)))

        ' The filter dialog reruns the report with its own condition; the saved filter stays.
        prev.btnFilterReport.PerformClick()
        Dim flt As ReportFilter = Application.OpenForms.OfType(Of ReportFilter)().Single()
        ' Row 0 of the dialog is the report's one filter row, the dtmDate row.
        flt.gvwFilter.SetRowCellValue(0, "strCondition", "All Dates")
        flt.btnFilter.PerformClick()
        ' All intAll rows come back, so the dialog's condition replaced the Last 30 Days chosen in
        ' the preview.
        Assert.Equal(intAll, CType(prev.prpt.DataSource, DataTable).Rows.Count)
        ' The Last 30 Days picked in the preview was never written to tblSMReportFilter.
        Assert.Equal("All Dates", CStr(Run("SELECT strCondition FROM tblSMReportFilter WHERE strReportName = 'SAMPLE Customer Invoices'")))
        prev.Close()
        mgr.Close()
    End Sub

    ''' <summary>
    ''' Each round imports a layout through a second designer opened from the first. Closing the
    ''' first, unchanged designer afterwards must leave the imported layout in place. The first
    ''' round starts from no stored layout, the second from the first round's import.
    ''' </summary>
    <Fact>
    Public Sub ImportedLayout_IsKeptWhenTheUnchangedDesignerItCameFromClosesAfterIt()
        NewDashboard(True)
        Reports._gstrReport = "SAMPLE Customer Invoices"
        Dim rs As New ReportSetting
        rs.Show()
        ' SaveLayout rewrites this one file in each round, so the import always reads the current
        ' template.
        Dim strFile As String = strDir & "/Import.repx"
        ' First with no layout stored yet (the designer opens on the Standard template), then with the first import stored.
        For Each template As DevExpress.XtraReports.UI.XtraReport In {New XtraReport_Table, New XtraReport_Empty}
            template.SaveLayout(strFile)
            ' The layout stored before the import. The NotEqual below proves the import changed
            ' it.
            Dim before = Run("SELECT oleReport FROM tblSMReport WHERE strReportName = 'SAMPLE Customer Invoices'")
            rs.btnReportDesigner.PerformClick()
            Dim des As ReportDesigner = Application.OpenForms.OfType(Of ReportDesigner)().Single()
            ' Opening fills the file dialog with strFile and presses Open, and answers any other
            ' modal window with OK.
            Opening(strFile, AddressOf des.btnImportReport.PerformClick)
            ' The import leaves a second designer open. It is picked out as the one that is not
            ' des and closed before the stored layout is read.
            Application.OpenForms.OfType(Of ReportDesigner)().Single(Function(d) d IsNot des).Close()
            Dim imported = Run("SELECT oleReport FROM tblSMReport WHERE strReportName = 'SAMPLE Customer Invoices'")
            Assert.NotEqual(before, imported)
            des.Close()
            ' des was never changed, so its close must not write its own layout over the imported
            ' one.
            Assert.Equal(imported, Run("SELECT oleReport FROM tblSMReport WHERE strReportName = 'SAMPLE Customer Invoices'"))
        Next
        ' With no import, an unchanged designer of a report without a layout stores its template.
        Run("UPDATE tblSMReport SET oleReport = ''")
        rs.btnReportDesigner.PerformClick()
        Application.OpenForms.OfType(Of ReportDesigner)().Single().Close()
        ' More than one byte means a template was written over the emptied value.
        Assert.True(CType(Run("SELECT oleReport FROM tblSMReport WHERE strReportName = 'SAMPLE Customer Invoices'"), Byte()).Length > 1)
        rs.Close()
    End Sub

    ''' <summary>
    ''' Print needs a group and a report in it. An added group with no reports gets "Select Report".
    ''' With every group deleted it gets "Group Required". Neither case opens a preview.
    ''' </summary>
    <Fact>
    Public Sub Print_WithoutAGroupOrAReport_SaysWhatIsMissing()
        NewDashboard(True)
        ' The added group, 'Empty', belongs to demo and has no reports under it.
        Run("INSERT INTO tblSMReportGroup (strGroup, strRenameGroup, intSort, intID, strUserName) VALUES ('Empty', 'Empty', 0, 99, 'demo')")
        Dim mgr As New ReportManager
        mgr.Show()
        Assert.Contains("Select Report", Answering(DialogResult.OK, Sub() mgr.btnPrint.PerformClick()))
        ' This deletes every group row, including the one the sample report is filed under.
        Run("DELETE FROM tblSMReportGroup")
        Assert.Contains("Group Required", Answering(DialogResult.OK, Sub() mgr.btnPrint.PerformClick()))
        Assert.Empty(Application.OpenForms.OfType(Of ReportPreview)())
        mgr.Close()
    End Sub

    ''' <summary>
    ''' Each call gives one condition in parentheses, followed by the joiner in upper case and a
    ''' space, so conditions can be appended one after another.
    ''' </summary>
    <Fact>
    Public Sub BuildWhereClause_TextConditions()
        ' Like wraps the criterion in % on both sides, and a single quote inside it is doubled, so
        ' No'rth becomes 'No''rth'.
        Assert.Equal("(strRegion LIKE '%No''rth%') AND ", Reports.BuildWhereClause("MySQL", "strRegion", "Text", "Like", "No'rth", "", "And"))
        Assert.Equal("(strRegion NOT LIKE '%N%') OR ", Reports.BuildWhereClause("MySQL", "strRegion", "Text", "Not Like", "N", "", "Or"))
        ' Starts With puts % only after the criterion, and Ends With only before it.
        Assert.Equal("(strRegion LIKE 'N%') AND ", Reports.BuildWhereClause("MySQL", "strRegion", "Text", "Starts With", "N", "", "And"))
        Assert.Equal("(strRegion LIKE '%h') AND ", Reports.BuildWhereClause("MySQL", "strRegion", "Text", "Ends With", "h", "", "And"))
        Assert.Equal("(strRegion <> 'South') AND ", Reports.BuildWhereClause("MySQL", "strRegion", "Text", "<>", "South", "", "And"))
        ' Between quotes both criteria as strings, even for a Number column.
        Assert.Equal("(dblAmount BETWEEN '10' AND '99') AND ", Reports.BuildWhereClause("MySQL", "dblAmount", "Number", "Between", "10", "99", "And"))
    End Sub

    <Fact>
    Public Sub BuildWhereClause_BooleanIsOneOrZero()
        ' A Boolean criterion of Yes becomes 1 and No becomes 0, both unquoted.
        Assert.Equal("(ysnPaid = 1) AND ", Reports.BuildWhereClause("MS Access", "ysnPaid", "Boolean", "=", "Yes", "", "And"))
        Assert.Equal("(ysnPaid = 0) AND ", Reports.BuildWhereClause("MS Access", "ysnPaid", "Boolean", "=", "No", "", "And"))
    End Sub

    ''' <summary>
    ''' The first argument, the connection name, picks the date syntax: quoted yyyy-MM-dd text for
    ''' MySQL and # delimiters for the Sample connection.
    ''' </summary>
    <Fact>
    Public Sub BuildWhereClause_DatesInTheConnectionsDialect()
        ' The expected text is built from Today, so it matches only when the call runs on the same
        ' day.
        Dim strToday As String = Format(Today, "yyyy-MM-dd")
        Assert.Equal("(dtmDate='" & strToday & "') AND ", Reports.BuildWhereClause("MySQL", "dtmDate", "Date", "Today", "", "", "And"))
        ' Last 30 Days includes both ends, from today minus 30 through today.
        Assert.Equal("(dtmDate>='" & Format(Today.AddDays(-30), "yyyy-MM-dd") & "' AND dtmDate<='" & strToday & "') OR ", Reports.BuildWhereClause("MySQL", "dtmDate", "Date", "Last 30 Days", "", "", "Or"))
        ' All Dates becomes a fixed, wide range in # delimiters for this connection, not an absent
        ' condition.
        Assert.Equal("(dtmDate>=#01-01-1900# AND dtmDate<=#01-01-2100#) AND ", Reports.BuildWhereClause("Sample", "dtmDate", "Date", "All Dates", "", "", "And"))
        ' Custom quotes the two criteria as given, with no reformatting.
        Assert.Equal("(dtmDate>='2026-11-01' AND dtmDate<='2026-11-30') AND ", Reports.BuildWhereClause("MySQL", "dtmDate", "Date", "Custom", "2026-11-01", "2026-11-30", "And"))
    End Sub
End Class
