' Builds and previews a printout of one dashboard grid panel, with a title line above the grid.
' Menu_PrintPanel fills the shared lists PrintPanelList and PrintPanelListComboBox, resets
' intPrintCount, and then chains a title link and the grid's printable link into a composite link.
' When the preview generates the document, panelSpace_CreateDetailArea reads those lists at
' intPrintCount to draw the title. So the lists must be filled before ShowRibbonPreview runs.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.Utils.Menu
Imports System.Drawing
Imports System.Collections
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid
Imports DevExpress.XtraPivotGrid

Partial Public Class DashboardPanel

#Region "Printing"

    Private Sub Menu_PrintPanel(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim item As DXMenuItem = CType(sender, DXMenuItem)
        ' The clicked menu item's Tag carries the column menu, and its view's name identifies the
        ' panel to print.
        Dim menu As GridViewColumnMenu = CType(item.Tag, GridViewColumnMenu)
        ' If no control matches the grid name, this empty GridControl is the one that gets
        ' printed.
        Dim panelGrid As New GridControl
        Dim _Panel As System.Windows.Forms.Control
        Dim _PanelCombo As ComboBoxEdit

        Try

            Dim composite As New DevExpress.XtraPrintingLinks.CompositeLink(New PrintingSystem)
            ' Resetting the shared lists and counter makes the title callback start reading at
            ' index zero.
            PrintPanelList.Clear()
            PrintPanelListComboBox.Clear()
            intPrintCount = 0

            With composite

                Dim panelSpace As New DevExpress.XtraPrinting.Link()
                AddHandler panelSpace.CreateDetailArea, AddressOf panelSpace_CreateDetailArea

                'add base form
                PrintPanelList.Add(menu.View.Name.Remove(0, 3))

                'set-up detail panel
                Dim strGridName As String = "grd" & menu.View.Name.Remove(0, 3)
                ' The first three characters of the view name are dropped and control prefixes are
                ' added. A view named "gvwSales" gives "grdSales", "pnlSales" and "cboSales". A
                ' name shorter than three characters throws, and the Catch below logs it.
                Dim strPanelName As String = "pnl" & menu.View.Name.Remove(0, 3)
                Dim strComboName As String = "cbo" & menu.View.Name.Remove(0, 3)
                ' The combo sits inside the panel, four container levels below the dashboard form.
                ' A missing key returns Nothing, so the chain fails and is logged, and no preview
                ' opens.
                _PanelCombo = CType(Dashboard.Controls("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls(strPanelName).Controls(strComboName), Global.DevExpress.XtraEditors.ComboBoxEdit)
                PrintPanelListComboBox.Add(_PanelCombo.Text)

                ' Only the scrollable container's direct children are searched, and the match is
                ' made by name.
                For Each _Panel In Dashboard.Controls("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls
                    If TypeOf (_Panel) Is GridControl Or TypeOf (_Panel) Is PivotGridControl Or TypeOf (_Panel) Is ChartControl Or TypeOf (_Panel) Is PanelControl Then
                        If _Panel.Name = strGridName Then
                            panelGrid = CType(_Panel, GridControl)
                            Exit For
                        End If
                    End If
                Next

                Dim linkPanel As New DevExpress.XtraPrinting.PrintableComponentLink()
                linkPanel.Component = panelGrid

                ' The title link is added before the grid link so that the title prints above the
                ' grid.
                .Links.Add(panelSpace)
                .Links.Add(linkPanel)

                Dim s1 As String = "Pages: [Page # of Pages #]"
                Dim s2 As String = "iGuide Panel"
                Dim s3 As String = "Date: [Date Printed]"

                Dim pageHeaderFooter As PageHeaderFooter = TryCast(.PageHeaderFooter, PageHeaderFooter)

                pageHeaderFooter.Header.Content.Clear()
                pageHeaderFooter.Header.Content.AddRange(New String() {"", s2, ""})
                pageHeaderFooter.Header.LineAlignment = BrickAlignment.Center
                pageHeaderFooter.Header.Font = New Font("Tahoma", 12, FontStyle.Bold)

                pageHeaderFooter.Footer.Content.Clear()
                pageHeaderFooter.Footer.Content.AddRange(New String() {s1, "", s3})
                pageHeaderFooter.Footer.LineAlignment = BrickAlignment.Center

                .Margins.Top = 85
                .Margins.Bottom = 85
                .Margins.Left = 50
                .Margins.Right = 50

                .Landscape = False

                ' Creating the document raises CreateDetailArea on the title link. The preview
                ' then opens in the dashboard's look and feel.
                .ShowRibbonPreview(Dashboard.LookAndFeel.ActiveLookAndFeel)

            End With

        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try

    End Sub

    Private Sub panelSpace_CreateDetailArea(ByVal sender As Object, ByVal e As CreateAreaEventArgs)
        Try
            Dim panelTitle As New TextBrick
            panelTitle.Rect = New RectangleF(10, 5, 375, 40)
            panelTitle.BackColor = Color.White
            panelTitle.BorderColor = Color.White
            panelTitle.ForeColor = Color.FromArgb(64, 64, 64)
            panelTitle.Font = New Font("Tahoma", 8, FontStyle.Bold)
            panelTitle.HorzAlignment = DevExpress.Utils.HorzAlignment.Near
            panelTitle.VertAlignment = DevExpress.Utils.VertAlignment.Center

            ' The counter wraps when the document is regenerated, so the same title is reused
            ' instead of indexing past the list.
            If intPrintCount >= PrintPanelList.Count Then intPrintCount = 0
            ' "None" means no combo selection, so only the panel name is shown. Otherwise the
            ' title reads, for example, "Sales  (Region)".
            If PrintPanelListComboBox(intPrintCount) = "None" Then
                panelTitle.Text = PrintPanelList(intPrintCount)
            Else
                panelTitle.Text = PrintPanelList(intPrintCount) & "  (" & PrintPanelListComboBox(intPrintCount) & ")"
            End If

            e.Graph.DrawBrick(panelTitle)

            ' Advancing the counter lets the next title-area call use the next list entry.
            intPrintCount = intPrintCount + 1
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

#End Region

End Class
