' Prints one dashboard pivot grid with a caption line above it and opens it in a ribbon print
' preview. The menu handler takes the grid from the menu item's Tag, uses its name to find the
' grid to print and its panel's combo box, stores the caption parts in the shared PrintPanelList
' and PrintPanelListComboBox lists, and resets intPrintCount. It then joins a caption link and the
' grid's component link into one composite link with a page header, footer and margins. When the
' preview builds the document, the CreateDetailArea handler reads the lists at intPrintCount to
' draw the caption.
Partial Public Class DashboardPanel

    '//pivot()1.Print PARAMETERS

    Private Sub PivotMenu_PrintPanel(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim dxmItem1 As DevExpress.Utils.Menu.DXMenuItem = sender
            Dim _Pivot2 As DevExpress.XtraPivotGrid.PivotGridControl = dxmItem1.Tag
            Dim _Pivot1 As New DevExpress.XtraPivotGrid.PivotGridControl
            Dim _compositeLink As DevExpress.XtraPrintingLinks.CompositeLink
            _compositeLink = New DevExpress.XtraPrintingLinks.CompositeLink(New DevExpress.XtraPrinting.PrintingSystem)
            ' The lists and counter are cleared so the caption handler reads only this print's
            ' entry, at index 0.
            PrintPanelList.Clear()
            PrintPanelListComboBox.Clear()
            intPrintCount = 0
            Dim pdl As New DevExpress.XtraPrinting.Link
            AddHandler pdl.CreateDetailArea, AddressOf panelSpacePivot_CreateDetailArea
            Dim cboPanel As DevExpress.XtraEditors.ComboBoxEdit
            ' The first three characters of the name are dropped and the rest is reused with other
            ' prefixes, so a grid named "pvtSales" gives the caption "Sales" and the lookups
            ' "grdSales", "pnlSales" and "cboSales".
            PrintPanelList.Add(_Pivot2.Name.Remove(0, 3))
            Dim strGridName As String = "grd" & _Pivot2.Name.Remove(0, 3)
            Dim strPanelName As String = "pnl" & _Pivot2.Name.Remove(0, 3)
            Dim strComboName As String = "cbo" & _Pivot2.Name.Remove(0, 3)
            cboPanel = CType(Dashboard.Controls("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls(strPanelName).Controls(strComboName), DevExpress.XtraEditors.ComboBoxEdit)
            PrintPanelListComboBox.Add(cboPanel.Text)
            ' Only the scrollable container's direct children are searched; if no name matches,
            ' the empty grid created above is printed.
            For Each c0 As Control In Dashboard.Controls("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls
                If TypeOf c0 Is DevExpress.XtraPivotGrid.PivotGridControl Or TypeOf c0 Is DevExpress.XtraEditors.PanelControl Then
                    If c0.Name = strGridName Then
                        _Pivot1 = CType(c0, DevExpress.XtraPivotGrid.PivotGridControl)
                        Exit For
                    End If
                End If
            Next
            Dim _objLinkPivot As New DevExpress.XtraPrinting.PrintableComponentLink
            _objLinkPivot.Component = _Pivot1
            ' The caption link is added first, so its detail area prints above the grid.
            _compositeLink.Links.Add(pdl)
            _compositeLink.Links.Add(_objLinkPivot)
            Dim strFooterLeft As String = "Pages: [Page # of Pages #]"
            Dim strHeaderCenter As String = "iGuide Panel"
            Dim strFooterRight As String = "Date: [Date Printed]"
            Dim ps As DevExpress.XtraPrinting.PageHeaderFooter = TryCast(_compositeLink.PageHeaderFooter, DevExpress.XtraPrinting.PageHeaderFooter)
            ps.Header.Content.Clear()
            ps.Header.Content.AddRange(New String() {"", strHeaderCenter, ""})
            ps.Header.LineAlignment = DevExpress.XtraPrinting.BrickAlignment.Center
            ps.Header.Font = New Font("Tahoma", 12, FontStyle.Bold)
            ps.Footer.Content.Clear()
            ps.Footer.Content.AddRange(New String() {strFooterLeft, "", strFooterRight})
            ps.Footer.LineAlignment = DevExpress.XtraPrinting.BrickAlignment.Center
            _compositeLink.Margins.Top = 85
            _compositeLink.Margins.Bottom = 85
            _compositeLink.Margins.Left = 50
            _compositeLink.Margins.Right = 50
            _compositeLink.Landscape = False
            _compositeLink.ShowRibbonPreview(Dashboard.LookAndFeel.ActiveLookAndFeel)
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub panelSpacePivot_CreateDetailArea(ByVal sender As Object, ByVal e As DevExpress.XtraPrinting.CreateAreaEventArgs)
        Try
            Dim ptb As New DevExpress.XtraPrinting.TextBrick
            With ptb
                .Rect = New RectangleF(10, 5, 375, 40)
                .BackColor = Color.White
                .BorderColor = Color.White
                .ForeColor = Color.FromArgb(64, 64, 64)
                .Font = New Font("Tahoma", 8, FontStyle.Bold)
                .HorzAlignment = DevExpress.Utils.HorzAlignment.Near
                .VertAlignment = DevExpress.Utils.VertAlignment.Center
                ' The counter wraps to 0, so a repeated document build reuses the same entry
                ' instead of indexing past the list.
                If intPrintCount >= PrintPanelList.Count Then intPrintCount = 0
                ' A combo text of "None" gives the bare caption; any other text is appended in
                ' brackets, so "Sales" with "Q1" prints "Sales  (Q1)".
                If PrintPanelListComboBox(intPrintCount) = "None" Then
                    .Text = PrintPanelList(intPrintCount)
                Else
                    .Text = PrintPanelList(intPrintCount) & "  (" & PrintPanelListComboBox(intPrintCount) & ")"
                End If
                e.Graph.DrawBrick(ptb)
                intPrintCount += 1
            End With
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

End Class
