' Shows a drill-down form whose scrollable area holds grid and chart panels, and prints the
' visible ones as one document. On load, the form copies the skin and theme settings from
' DashboardLoad onto itself and onto the global default look-and-feel. The print button rebuilds
' two parallel lists, one of panel names and one of the matching combo texts, and resets a shared
' counter. It then chains a caption link and a component link for each visible grid or chart into
' one composite link. When the preview builds the document, the caption handler reads both lists
' at the counter's position to title each panel.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraCharts.Printing

Public Class DashboardDrillDown

    ''' <summary>
    ''' Index i of PrintPanelList and of PrintPanelListComboBox describe the same panel, and
    ''' intPrintCount is the position the caption handler reads next.
    ''' </summary>
    Dim PrintPanelList As New ArrayList
    Dim PrintPanelListComboBox As New ArrayList
    Dim intPrintCount As Integer = 0

    ''' <summary>
    ''' Any exception while applying the look-and-feel is only logged, so the form still opens.
    ''' </summary>
    Private Sub DashboardDrillDown_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            With Me
                .LookAndFeel.SkinName = DashboardLoad._gstrSkin
                .LookAndFeel.UseWindowsXPTheme = DashboardLoad._gblnXPTheme
                DevExpress.LookAndFeel.UserLookAndFeel.Default.UseWindowsXPTheme = DashboardLoad._gblnXPTheme
                DevExpress.Skins.SkinManager.Default.RegisterAssembly(GetType(DevExpress.UserSkins.iRelySkins).Assembly)

                DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = DashboardLoad._gstrSkin
                DevExpress.LookAndFeel.UserLookAndFeel.Default.UseDefaultLookAndFeel = False
                DevExpress.LookAndFeel.UserLookAndFeel.Default.SetSkinStyle(DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName)
                DevExpress.LookAndFeel.LookAndFeelHelper.ForceDefaultLookAndFeelChanged()
                Application.EnableVisualStyles()


            End With

        Catch ex As Exception
            UpdateLog(ex.Message)
        End Try

    End Sub


    Private Sub btnClose_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClose.ItemClick
        Me.Close()
    End Sub

    Private Sub btnPrint_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick

        Try

            ' Resetting here makes captions start from the first panel of this print run.
            PrintPanelList.Clear()
            PrintPanelListComboBox.Clear()
            intPrintCount = 0

            Dim cboPrintPanel As DevExpress.XtraEditors.ComboBoxEdit

            Dim compositeLink As DevExpress.XtraPrintingLinks.CompositeLink
            compositeLink = New DevExpress.XtraPrintingLinks.CompositeLink(New DevExpress.XtraPrinting.PrintingSystem())

            Dim panelSpace As New DevExpress.XtraPrinting.Link
            ' The same Link instance is added before every panel, so its CreateDetailArea handler
            ' runs once per occurrence and tells the panels apart only through intPrintCount.
            AddHandler panelSpace.CreateDetailArea, AddressOf panelSpace_CreateDetailArea


            For Each c As System.Windows.Forms.Control In scrDrillDownScrollable.Controls

                If TypeOf (c) Is DevExpress.XtraGrid.GridControl Or TypeOf (c) Is DevExpress.XtraCharts.ChartControl Then
                    If c.Visible = True Then

                        ' Drops a three-character prefix, so "grdSales" gives "Sales", and the
                        ' next lines look up "pnlSales" and its child "cboSales". If either is
                        ' missing, the call throws and the whole print ends in the log.
                        PrintPanelList.Add(c.Name.Remove(0, 3))

                        Dim strPanelName = "pnl" & c.Name.Remove(0, 3)
                        Dim strComboName = "cbo" & c.Name.Remove(0, 3)
                        cboPrintPanel = scrDrillDownScrollable.Controls(strPanelName).Controls(strComboName)
                        PrintPanelListComboBox.Add(cboPrintPanel.Text)

                        Dim pLink As New DevExpress.XtraPrinting.PrintableComponentLink
                        pLink.Component = c
                        ' Adding the caption and then the component keeps link order in step with
                        ' the two lists' indexes.
                        compositeLink.Links.Add(panelSpace)
                        compositeLink.Links.Add(pLink)

                    End If
                End If
            Next

            ' The bracketed texts are PageHeaderFooter placeholders, filled in with the page
            ' numbers and print date when the pages are rendered.
            Dim strLeftPage As String = "Pages: " & "[Page # of Pages #]"
            Dim strHeaderTitle As String = "iGuide"
            Dim strDate As String = "Date: " & "[Date Printed]"


            Dim phf As DevExpress.XtraPrinting.PageHeaderFooter = TryCast(compositeLink.PageHeaderFooter, DevExpress.XtraPrinting.PageHeaderFooter)

            phf.Header.Content.Clear()
            ' The three entries fill the left, centre and right slots, so the title is centred.
            phf.Header.Content.AddRange(New String() {"", strHeaderTitle, ""})
            phf.Header.LineAlignment = DevExpress.XtraPrinting.BrickAlignment.Center
            phf.Header.Font = New System.Drawing.Font("Tahoma", 12, FontStyle.Bold)

            phf.Footer.Content.Clear()
            phf.Footer.Content.AddRange(New String() {strLeftPage, "", strDate})
            phf.Footer.LineAlignment = DevExpress.XtraPrinting.BrickAlignment.Center

            compositeLink.Margins.Top = 85
            compositeLink.Margins.Bottom = 85

            compositeLink.Landscape = False

            ' The document is built for this preview, which is when the caption handler runs.
            compositeLink.ShowRibbonPreview(LookAndFeel.ActiveLookAndFeel)

        Catch ex As Exception
            UpdateLog(ex.Message)
        End Try
    End Sub

    Private Sub panelSpace_CreateDetailArea(ByVal sender As Object, ByVal e As DevExpress.XtraPrinting.CreateAreaEventArgs)
        Try
            Dim TextBrick1 As New DevExpress.XtraPrinting.TextBrick
            TextBrick1.Rect = New RectangleF(10, 5, 375, 40)
            TextBrick1.BackColor = System.Drawing.Color.White
            TextBrick1.BorderColor = System.Drawing.Color.White
            TextBrick1.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
            TextBrick1.Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Bold)

            TextBrick1.HorzAlignment = DevExpress.Utils.HorzAlignment.Near
            TextBrick1.VertAlignment = DevExpress.Utils.VertAlignment.Center

            ' If the document is built again, the event fires again past the last panel, so the
            ' counter wraps to restart the captions instead of indexing out of range.
            If intPrintCount >= PrintPanelList.Count Then
                intPrintCount = 0
            End If

            ' With combo text "None" the caption is just "Sales", and with "Monthly" it becomes
            ' "Sales  (Monthly)".
            If PrintPanelListComboBox(intPrintCount) = "None" Then
                TextBrick1.Text = PrintPanelList(intPrintCount)
            Else
                TextBrick1.Text = PrintPanelList(intPrintCount) & "  (" & PrintPanelListComboBox(intPrintCount) & ")"
            End If


            e.Graph.DrawBrick(TextBrick1)

            ' The counter advances only after a successful draw, because an exception jumps past
            ' this line.
            intPrintCount = intPrintCount + 1

        Catch ex As Exception
            UpdateLog(ex.Message)
        End Try
    End Sub

End Class
