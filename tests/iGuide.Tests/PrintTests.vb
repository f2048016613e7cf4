Imports System.Windows.Forms
Imports DevExpress.XtraPrinting

' Printing the dashboard's panels: the tab's Print button and one panel from its menus, checked on the pages the links built.
Public Class PrintTests
    ' The text on each page of the preview window that the last print opened; the window is closed.
    Private Shared Function PreviewPages() As List(Of List(Of String))
        ' Takes the last open "Print Preview" window, which is the one the latest print opened.
        Dim frm As Form = Application.OpenForms.Cast(Of Form)().Last(Function(f) f.Text = "Print Preview")
        ' The printing system is kept before the window closes, and its pages are read afterwards.
        Dim ps As PrintingSystem = frm.Controls.OfType(Of DevExpress.XtraPrinting.Control.PrintControl)().Single().PrintingSystem
        frm.Close()
        ' Keeps only the text bricks of each page, in page order.
        Return ps.Pages.Select(Function(p) p.OfType(Of TextBrick)().Select(Function(b) b.Text).ToList()).ToList()
    End Function

    Private Shared Function NewDashboardWindow() As Dashboard
        NewDashboard(True)
        ' Copies the same sample data the layout tests use, overwriting any earlier copy.
        File.Copy(Path.Combine(strDir, "..", "..", "..", "..", "src", "bin", New DirectoryInfo(strDir).Name, "SampleData.ddb"), Path.Combine(strDir, "SampleData.ddb"), True)
        ' As Login leaves it for demo: the last user, whom the main window opens for.
        Misc.SaveUserName()
        DashboardLoad._gblnShowLogin = False
        Dim frm = MainWindow()
        frm.Show()
        Return frm
    End Function

    Private Shared Function PanelRows(frm As Dashboard, strControl As String) As DataTable
        ' Walks from the tab control to the page named _gstrTabPage, then to its _gstrScrollable
        ' control, then to the named grid.
        Dim grd = CType(frm.Controls("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls(strControl), DevExpress.XtraGrid.GridControl)
        Return CType(grd.DataSource, DataTable)
    End Function

    <Fact>
    Public Sub PrintTab_PagesHoldEachPanelsTitleAndRowsUnderTheHeaderAndFooter_AlsoTheSecondTime()
        Dim frm = NewDashboardWindow()
        ' Prints twice, so the second run must produce the same pages without repeating any panel.
        For intTry As Integer = 1 To 2
            frm.btnPrint.PerformClick()
            Dim pages = PreviewPages()
            Dim all = pages.SelectMany(Function(p) p).ToList()
            Assert.All(pages, Sub(p) Assert.Contains("iGuide Panels", p))
            ' Each page holds exactly one "Pages: i of n" text, numbered 1 to n in order.
            Assert.Equal(Enumerable.Range(1, pages.Count).Select(Function(i) "Pages: " & i & " of " & pages.Count), pages.Select(Function(p) p.Single(Function(t) t.StartsWith("Pages: "))))
            Assert.Contains("Date: " & Today.ToShortDateString(), all)
            ' A panel with a date condition has "  (All Dates)" after its name. Each title appears
            ' exactly once across all pages.
            For Each strTitle In {"SAMPLE Sales Revenue  (All Dates)", "SAMPLE Revenue Expenses", "SAMPLE Sales Totals  (All Dates)", "SAMPLE Top Customers"}
                Assert.Equal(1, all.Where(Function(t) t = strTitle).Count())
            Next
            Dim dtCustomers = PanelRows(frm, "grdSAMPLE Top Customers")
            Assert.NotEmpty(dtCustomers.Rows)
            For Each r As DataRow In dtCustomers.Rows
                Assert.Contains(CStr(r("strCompanyName")), all)
                ' Totals print as #,##0.00; for example, 1234.5 prints as "1,234.50".
                Assert.Contains(CDbl(r("dblTotal")).ToString("#,##0.00"), all)
            Next
            ' One text matching ##/##/#### is printed for each row of the revenue grid.
            Assert.Equal(PanelRows(frm, "grdSAMPLE Sales Revenue").Rows.Count, all.Where(Function(t) t Like "##/##/####").Count())
        Next
        frm.Close()
    End Sub

    <Fact>
    Public Sub PrintPanel_FromTheRowOrChartMenu_TitlesThatPanelWithItsDateConditionUnlessNone()
        Dim frm = NewDashboardWindow()
        Functions.PrintPanel("SAMPLE Top Customers", "grdSAMPLE Top Customers")
        Dim page = PreviewPages().Single()
        Assert.Contains("iGuide Panel", page)
        Assert.Contains("SAMPLE Top Customers", page)
        Assert.Contains("Customer ID", page)
        ' Only the chosen panel is printed, not the others on the tab.
        Assert.DoesNotContain("SAMPLE Sales Revenue  (All Dates)", page)
        Functions.PrintPanel("SAMPLE Sales Revenue", "grdSAMPLE Sales Revenue")
        page = PreviewPages().Single()
        ' This panel has a date condition, so its title carries "  (All Dates)".
        Assert.Contains("SAMPLE Sales Revenue  (All Dates)", page)
        Assert.Contains("Order Amount", page)
        frm.Close()
    End Sub
End Class
