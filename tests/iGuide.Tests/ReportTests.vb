Imports System.Windows.Forms

' The reports side: a report exported to a .drp file and imported again (Reports.vb, ReportImport).
Public Class ReportTests
    Private Shared ReadOnly strFile As String = strDir & "/SAMPLE Customer Invoices.drp"

    Private Shared Function ReportNames() As String()
        Return DashboardData.ReportDatabaseOpen("ALL").Tables("tblSMReport").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("strReportName"))).OrderBy(Function(s) s).ToArray()
    End Function

    ' The sample report exported by the program, then the Import window filled in and its OK pressed.
    Private Shared Sub ImportAs(strName As String, strConnection As String, strGroup As String)
        Using frm As New ReportImport
            frm.strReportFile = strFile
            frm.Show()
            frm.txtReportName.Text = strName
            frm.cboConnectionName.EditValue = strConnection
            frm.cboGroup.EditValue = strGroup
            Answering(DialogResult.OK, AddressOf frm.btnOK.PerformClick)
        End Using
    End Sub

    Private Shared Sub NewDashboardWithExport()
        NewDashboard(True)
        File.Delete(strFile)
        Answering(DialogResult.OK, Sub() Assert.Equal(strDir & "\SAMPLE Customer Invoices.drp", Reports.ExportReport("SAMPLE Customer Invoices", False)))
        Assert.True(File.Exists(strFile))
    End Sub

    <Fact>
    Public Sub ExportThenImport_AddsTheReportAndItsFiltersUnderTheNewNameGroupAndConnection()
        NewDashboardWithExport()
        ImportAs("Imported Invoices", "MySQL", "General")
        Dim ds As DataSet = DashboardData.ReportDatabaseOpen("ALL")
        Dim r As DataRow = ds.Tables("tblSMReport").Select("strReportName = 'Imported Invoices'").Single()
        Assert.Equal("MySQL", r("strConnectionName"))
        Assert.Equal("General", r("strGroup"))
        Assert.Equal("SELECT * FROM tblInvoice", r("strDataSource"))
        Assert.Equal(2, CInt(r("intSort")))
        Dim f As DataRow = ds.Tables("tblSMReportFilter").Select("strReportName = 'Imported Invoices'").Single()
        Assert.Equal({"dtmDate", "Date", "All Dates"}, {f("strColumn"), f("strDataType"), f("strCondition")})
    End Sub

    <Fact>
    Public Sub Import_UnderAnExistingNameInAnyCase_AddsNothing()
        NewDashboardWithExport()
        Assert.Equal("Duplicate", Reports.ImportReport("sample customer INVOICES", "General", "Sample", strFile))
        ImportAs("Sample Customer Invoices", "Sample", "General")
        Assert.Equal({"SAMPLE Customer Invoices"}, ReportNames())
    End Sub

    <Fact>
    Public Sub Import_WithoutAGroup_AddsNothing()
        NewDashboardWithExport()
        ImportAs("Imported Invoices", "Sample", "")
        Assert.Equal({"SAMPLE Customer Invoices"}, ReportNames())
    End Sub
End Class
