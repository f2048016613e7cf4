' Stand-in for DevExpress.XtraPrinting and DevExpress.XtraPrintingLinks: a PrintingSystem holds pages
' of bricks (1/100 inch); links lay out the bricks their CreateArea events draw and the rows of the
' printed controls into those pages, with the page header and footer; PrintDocument prints them.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports Chart = System.Windows.Forms.DataVisualization.Charting.Chart
Imports ChartImageFormat = System.Windows.Forms.DataVisualization.Charting.ChartImageFormat

Namespace DevExpress.XtraPrinting

    Public Enum BrickAlignment
        None
        Near
        Center
        Far
    End Enum

    Public Enum TextAlignment
        TopLeft
        TopCenter
        TopRight
        MiddleLeft
        MiddleCenter
        MiddleRight
        BottomLeft
        BottomCenter
        BottomRight
    End Enum

    Public Enum PrintingSystemCommand
        None
        ClosePreview
        Customize
        DocumentMap
        EditPageHF
        ExportCsv
        ExportFile
        ExportGraphic
        ExportHtm
        ExportMht
        ExportPdf
        ExportRtf
        ExportTxt
        ExportXls
        ExportXlsx
        FillBackground
        Find
        HandTool
        Magnifier
        MultiplePages
        PageMargins
        PageOrientation
        PageSetup
        PaperSize
        Parameters
        Pointer
        Print
        PrintDirect
        Scale
        SendCsv
        SendFile
        SendGraphic
        SendMht
        SendPdf
        SendRtf
        SendTxt
        SendXls
        SendXlsx
        ShowFirstPage
        ShowLastPage
        ShowNextPage
        ShowPrevPage
        StopPageBuilding
        Watermark
        Zoom
        ZoomIn
        ZoomOut
    End Enum

    ''' <summary>A control a PrintableComponentLink can print (its grid rows or its chart).</summary>
    Public Interface IPrintable
    End Interface

    Public Class PaddingInfo
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
        Public Property Bottom As Integer
        Public Sub New(left As Integer, right As Integer, top As Integer, bottom As Integer, dpi As Single)
            Me.Left = left : Me.Right = right : Me.Top = top : Me.Bottom = bottom
        End Sub
    End Class

    ''' <summary>Something drawn on a page at Rect (1/100 inch).</summary>
    Public MustInherit Class Brick
        Public Property Rect As RectangleF
        Friend MustOverride Sub Draw(g As Graphics, r As RectangleF)
        Friend Function Moved(dx As Single, dy As Single) As Brick
            Dim b As Brick = CType(MemberwiseClone(), Brick)
            b.Rect = New RectangleF(Rect.X + dx, Rect.Y + dy, Rect.Width, Rect.Height)
            Return b
        End Function
    End Class

    Public Class TextBrick
        Inherits Brick
        Public Property Text As String = ""
        Public Property Font As Font = New Font("Tahoma", 8)
        Public Property ForeColor As Color = Color.Black
        Public Property BackColor As Color = Color.Transparent
        Public Property BorderColor As Color = Color.Transparent
        Public Property BorderWidth As Single
        Public Property HorzAlignment As DevExpress.Utils.HorzAlignment = DevExpress.Utils.HorzAlignment.Near
        Public Property VertAlignment As DevExpress.Utils.VertAlignment = DevExpress.Utils.VertAlignment.Top

        Friend Overrides Sub Draw(g As Graphics, r As RectangleF)
            If BackColor.A > 0 Then
                Using br As New SolidBrush(BackColor) : g.FillRectangle(br, r) : End Using
            End If
            If BorderWidth > 0 AndAlso BorderColor.A > 0 Then
                Using p As New Pen(BorderColor, BorderWidth) : g.DrawRectangle(p, r.X, r.Y, r.Width, r.Height) : End Using
            End If
            Using sf As New StringFormat(), br As New SolidBrush(ForeColor)
                sf.Alignment = ToAlignment(HorzAlignment = DevExpress.Utils.HorzAlignment.Center, HorzAlignment = DevExpress.Utils.HorzAlignment.Far)
                sf.LineAlignment = ToAlignment(VertAlignment = DevExpress.Utils.VertAlignment.Center, VertAlignment = DevExpress.Utils.VertAlignment.Bottom)
                sf.Trimming = StringTrimming.EllipsisCharacter
                g.DrawString(If(Text, ""), Font, br, RectangleF.Inflate(r, -2, 0), sf)
            End Using
        End Sub

        Friend Shared Function ToAlignment(center As Boolean, far As Boolean) As StringAlignment
            Return If(center, StringAlignment.Center, If(far, StringAlignment.Far, StringAlignment.Near))
        End Function
    End Class

    Public Class ImageBrick
        Inherits Brick
        Public Property Image As Image
        Friend Overrides Sub Draw(g As Graphics, r As RectangleF)
            If Image IsNot Nothing Then g.DrawImage(Image, r)
        End Sub
    End Class

    ''' <summary>The surface a CreateArea handler draws its bricks on.</summary>
    Public Class BrickGraphics
        Friend ReadOnly Bricks As New List(Of Brick)
        Public Sub DrawBrick(brick As Brick)
            Bricks.Add(brick)
        End Sub
    End Class

    Public Class CreateAreaEventArgs
        Inherits EventArgs
        Public ReadOnly Property Graph As BrickGraphics
        Public Sub New(graph As BrickGraphics)
            Me.Graph = graph
        End Sub
    End Class

    Public Delegate Sub CreateAreaEventHandler(sender As Object, e As CreateAreaEventArgs)

    ''' <summary>One line of a page header or footer: left, centre and right text.</summary>
    Public Class PageArea
        Public ReadOnly Property Content As New List(Of String)
        Public Property Font As Font = New Font("Tahoma", 8)
        Public Property LineAlignment As BrickAlignment = BrickAlignment.Near
    End Class

    Public Class PageHeaderFooter
        Public ReadOnly Property Header As New PageArea
        Public ReadOnly Property Footer As New PageArea
    End Class

    ''' <summary>The pages of a document and what builds, previews and prints them.</summary>
    Public Class PrintingSystem
        Inherits Component
        Implements ISupportInitialize

        Friend ReadOnly Pages As New List(Of List(Of Brick))
        Friend PageSize As New SizeF(850, 1100)
        Friend Landscape As Boolean
        Friend Margins As New Margins(100, 100, 100, 100)
        Friend EachPage As New List(Of Brick)      ' drawn on every page, page coordinates
        Private y As Single

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Friend ReadOnly Property ContentWidth As Single
            Get
                Return PageSize.Width - Margins.Left - Margins.Right
            End Get
        End Property

        ''' <summary>Starts a new document with the page setup.</summary>
        Friend Sub Begin(landscape As Boolean, margins As Margins)
            Me.Landscape = landscape
            Me.Margins = New Margins(margins.Left, margins.Right, margins.Top, margins.Bottom)
            PageSize = If(landscape, New SizeF(1100, 850), New SizeF(850, 1100))
            Pages.Clear()
            EachPage.Clear()
            Pages.Add(New List(Of Brick))
            y = 0
        End Sub

        ''' <summary>Places a block of bricks (block coordinates) below the last one, on a new page
        ''' when it does not fit.</summary>
        Friend Sub AddBlock(bricks As IEnumerable(Of Brick), height As Single)
            Dim room As Single = PageSize.Height - Margins.Top - Margins.Bottom
            If y > 0 AndAlso y + height > room Then
                Pages.Add(New List(Of Brick))
                y = 0
            End If
            For Each b As Brick In bricks
                Pages(Pages.Count - 1).Add(b.Moved(Margins.Left, Margins.Top + y))
            Next
            y += height
        End Sub

        Friend Shared Function Height(bricks As IEnumerable(Of Brick)) As Single
            Dim h As Single = 0
            For Each b As Brick In bricks
                h = Math.Max(h, b.Rect.Bottom)
            Next
            Return h
        End Function

        ''' <summary>Ends the document: the page header and footer and the bricks drawn on every page.</summary>
        Friend Sub Finish(hf As PageHeaderFooter)
            For i As Integer = 0 To Pages.Count - 1
                Pages(i).AddRange(EachPage)
                If hf Is Nothing Then Continue For
                AddArea(Pages(i), hf.Header, New RectangleF(Margins.Left, 10, ContentWidth, Margins.Top - 15), i)
                AddArea(Pages(i), hf.Footer, New RectangleF(Margins.Left, PageSize.Height - Margins.Bottom + 5, ContentWidth, Margins.Bottom - 15), i)
            Next
        End Sub

        Private Sub AddArea(page As List(Of Brick), area As PageArea, r As RectangleF, index As Integer)
            Dim horz() As DevExpress.Utils.HorzAlignment = {DevExpress.Utils.HorzAlignment.Near, DevExpress.Utils.HorzAlignment.Center, DevExpress.Utils.HorzAlignment.Far}
            Dim vert As DevExpress.Utils.VertAlignment = If(area.LineAlignment = BrickAlignment.Center, DevExpress.Utils.VertAlignment.Center,
                If(area.LineAlignment = BrickAlignment.Far, DevExpress.Utils.VertAlignment.Bottom, DevExpress.Utils.VertAlignment.Top))
            For k As Integer = 0 To Math.Min(area.Content.Count, 3) - 1
                If String.IsNullOrEmpty(area.Content(k)) Then Continue For
                Dim text As String = area.Content(k).Replace("[Page # of Pages #]", (index + 1) & " of " & Pages.Count) _
                    .Replace("[Page #]", CStr(index + 1)).Replace("[Pages #]", CStr(Pages.Count)) _
                    .Replace("[Date Printed]", Date.Today.ToShortDateString).Replace("[Time Printed]", Date.Now.ToShortTimeString)
                page.Add(New TextBrick With {.Rect = r, .Text = text, .Font = area.Font, .HorzAlignment = horz(k), .VertAlignment = vert})
            Next
        End Sub

        ''' <summary>Draws page index on g, whose unit is set here to 1/100 inch.</summary>
        Friend Sub DrawPage(g As Graphics, index As Integer)
            g.PageUnit = GraphicsUnit.Inch
            g.PageScale = 0.01F
            For Each b As Brick In Pages(index)
                b.Draw(g, b.Rect)
            Next
        End Sub

        Friend Function PageImage(index As Integer, zoom As Single) As Bitmap
            Dim bmp As New Bitmap(CInt(PageSize.Width * 0.96F * zoom), CInt(PageSize.Height * 0.96F * zoom))
            bmp.SetResolution(96 * zoom, 96 * zoom)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                If index < Pages.Count Then DrawPage(g, index)
            End Using
            Return bmp
        End Function

        ''' <summary>Prints the pages through the WinForms print dialog.</summary>
        Friend Sub PrintDlg()
            Dim doc As New PrintDocument()
            doc.DefaultPageSettings.Landscape = Landscape
            doc.PrinterSettings.MinimumPage = 1
            doc.PrinterSettings.MaximumPage = Math.Max(1, Pages.Count)
            doc.PrinterSettings.FromPage = 1
            doc.PrinterSettings.ToPage = Pages.Count
            Dim current As Integer
            AddHandler doc.BeginPrint, Sub() current = If(doc.PrinterSettings.PrintRange = PrintRange.SomePages, doc.PrinterSettings.FromPage - 1, 0)
            AddHandler doc.PrintPage,
                Sub(s, e)
                    DrawPage(e.Graphics, current)
                    current += 1
                    Dim last As Integer = If(doc.PrinterSettings.PrintRange = PrintRange.SomePages, doc.PrinterSettings.ToPage, Pages.Count)
                    e.HasMorePages = current < Math.Min(last, Pages.Count)
                End Sub
            Using dlg As New PrintDialog() With {.Document = doc, .AllowSomePages = True, .UseEXDialog = True}
                If dlg.ShowDialog() = DialogResult.OK Then doc.Print()
            End Using
        End Sub

        ''' <summary>Shows the pages in a plain preview window.</summary>
        Friend Sub ShowPreviewWindow()
            Dim f As New Form() With {.Text = "Print Preview", .Size = New Size(900, 800), .StartPosition = FormStartPosition.CenterScreen}
            f.Controls.Add(New DevExpress.XtraPrinting.Control.PrintControl() With {.Dock = DockStyle.Fill, .PrintingSystem = Me})
            f.Show()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>What the links share: page setup, header/footer, the CreateArea events, the preview.</summary>
    Public MustInherit Class LinkBase
        Inherits Component
        Public Property PrintingSystem As PrintingSystem
        Public Property Landscape As Boolean
        Public ReadOnly Property Margins As New Margins(100, 100, 100, 100)
        Public Property PageHeaderFooter As Object = New DevExpress.XtraPrinting.PageHeaderFooter
        Public Event CreateReportHeaderArea As CreateAreaEventHandler
        Public Event CreateDetailArea As CreateAreaEventHandler

        ''' <summary>Adds this link's blocks to ps: what the handlers draw, then the printed content.</summary>
        Friend Overridable Sub AddBlocks(ps As PrintingSystem)
            Dim g As New BrickGraphics()
            RaiseEvent CreateReportHeaderArea(Me, New CreateAreaEventArgs(g))
            RaiseEvent CreateDetailArea(Me, New CreateAreaEventArgs(g))
            If g.Bricks.Count > 0 Then ps.AddBlock(g.Bricks, DevExpress.XtraPrinting.PrintingSystem.Height(g.Bricks) + 5)
        End Sub

        Public Sub CreateDocument()
            If PrintingSystem Is Nothing Then PrintingSystem = New PrintingSystem()
            PrintingSystem.Begin(Landscape, Margins)
            AddBlocks(PrintingSystem)
            PrintingSystem.Finish(TryCast(PageHeaderFooter, DevExpress.XtraPrinting.PageHeaderFooter))
        End Sub

        Public Sub ShowPreview()
            CreateDocument()
            PrintingSystem.ShowPreviewWindow()
        End Sub

        Public Sub ShowRibbonPreview(lookAndFeel As Object)
            ShowPreview()
        End Sub

        Public Sub Print()
            CreateDocument()
            PrintingSystem.PrintDlg()
        End Sub
    End Class

    ''' <summary>A link whose content is what its CreateArea handlers draw.</summary>
    Public Class Link
        Inherits LinkBase
        Public Sub New()
        End Sub
        Public Sub New(ps As PrintingSystem)
            PrintingSystem = ps
        End Sub
    End Class

    ''' <summary>Prints a control: the rows of the grid it shows (column captions first), or the
    ''' picture of its chart, or of itself.</summary>
    Public Class PrintableComponentLink
        Inherits LinkBase
        Public Property Component As Object
        Public Sub New()
        End Sub
        Public Sub New(ps As PrintingSystem)
            PrintingSystem = ps
        End Sub

        Friend Overrides Sub AddBlocks(ps As PrintingSystem)
            MyBase.AddBlocks(ps)
            Dim c As System.Windows.Forms.Control = TryCast(Component, System.Windows.Forms.Control)
            If c Is Nothing Then Exit Sub
            Dim grid As DataGridView = Find(Of DataGridView)(c)
            Dim chart As Chart = Find(Of Chart)(c)
            If grid IsNot Nothing Then
                AddGrid(ps, grid)
            ElseIf chart IsNot Nothing OrElse c.Width > 0 Then
                Dim img As Image
                If chart IsNot Nothing Then
                    Dim ms As New IO.MemoryStream()
                    If chart.Width = 0 Then chart.Size = New Size(600, 400)
                    chart.SaveImage(ms, ChartImageFormat.Png)
                    img = Image.FromStream(ms)
                Else
                    img = New Bitmap(c.Width, Math.Max(1, c.Height))
                    c.DrawToBitmap(CType(img, Bitmap), New Rectangle(Point.Empty, img.Size))
                End If
                ' Pixels at 96 dpi, shrunk to the page when wider or taller.
                Dim w As Single = img.Width / 0.96F, h As Single = img.Height / 0.96F
                Dim k As Single = Math.Min(1, Math.Min(ps.ContentWidth / w, (ps.PageSize.Height - ps.Margins.Top - ps.Margins.Bottom) / h))
                ps.AddBlock({New ImageBrick With {.Image = img, .Rect = New RectangleF(0, 0, w * k, h * k)}}, h * k + 10)
            End If
        End Sub

        Private Shared Function Find(Of T As System.Windows.Forms.Control)(c As System.Windows.Forms.Control) As T
            If TypeOf c Is T Then Return CType(c, T)
            For Each child As System.Windows.Forms.Control In c.Controls
                Dim found As T = Find(Of T)(child)
                If found IsNot Nothing Then Return found
            Next
            Return Nothing
        End Function

        ''' <summary>One block per row: the visible columns in display order, widths shrunk to the page.</summary>
        Private Shared Sub AddGrid(ps As PrintingSystem, grid As DataGridView)
            Dim cols = grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(col) col.Visible).OrderBy(Function(col) col.DisplayIndex).ToList()
            If cols.Count = 0 Then Exit Sub
            Dim total As Single = cols.Sum(Function(col) CSng(col.Width))
            Dim k As Single = Math.Min(1.0F / 0.96F, ps.ContentWidth / total)
            Dim font As New Font("Tahoma", 8)
            Dim bold As New Font("Tahoma", 8, FontStyle.Bold)
            Dim rowH As Single = 20
            Dim line = Function(texts As List(Of String), f As Font, back As Color)
                           Dim bricks As New List(Of Brick)
                           Dim x As Single = 0
                           For i As Integer = 0 To cols.Count - 1
                               Dim w As Single = cols(i).Width * k
                               Dim right As Boolean = cols(i).DefaultCellStyle.Alignment.ToString().EndsWith("Right") OrElse
                                   (cols(i).ValueType IsNot Nothing AndAlso (cols(i).ValueType.IsPrimitive OrElse cols(i).ValueType Is GetType(Decimal)))
                               bricks.Add(New TextBrick With {.Rect = New RectangleF(x, 0, w, rowH), .Text = texts(i), .Font = f, .BackColor = back,
                                   .BorderColor = Color.Silver, .BorderWidth = 1, .VertAlignment = DevExpress.Utils.VertAlignment.Center,
                                   .HorzAlignment = If(right AndAlso back = Color.Transparent, DevExpress.Utils.HorzAlignment.Far, DevExpress.Utils.HorzAlignment.Near)})
                               x += w
                           Next
                           Return bricks
                       End Function
            ps.AddBlock(line(cols.Select(Function(col) col.HeaderText).ToList(), bold, Color.Gainsboro), rowH)
            For Each row As DataGridViewRow In grid.Rows
                If row.IsNewRow OrElse Not row.Visible Then Continue For
                ps.AddBlock(line(cols.Select(Function(col) Convert.ToString(row.Cells(col.Index).FormattedValue)).ToList(), font, Color.Transparent), rowH)
            Next
            ps.AddBlock(New List(Of Brick), 10)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraPrintingLinks

    ''' <summary>Prints its links one after the other into one document.</summary>
    Public Class CompositeLink
        Inherits DevExpress.XtraPrinting.LinkBase
        Public ReadOnly Property Links As New List(Of DevExpress.XtraPrinting.LinkBase)
        Public Sub New()
        End Sub
        Public Sub New(ps As DevExpress.XtraPrinting.PrintingSystem)
            PrintingSystem = ps
        End Sub
        Friend Overrides Sub AddBlocks(ps As DevExpress.XtraPrinting.PrintingSystem)
            MyBase.AddBlocks(ps)
            For Each l As DevExpress.XtraPrinting.LinkBase In Links
                l.AddBlocks(ps)
            Next
        End Sub
    End Class

End Namespace
