' Stand-in for DevExpress.XtraPrinting.Control (PrintControl) and DevExpress.XtraPrinting.Preview (the print
' preview ribbon): PrintControl shows a PrintingSystem's pages one at a time with a plain tool strip (first,
' previous, next, last, zoom, print); the ribbon's items run the same commands on their controller's PrintControl.
Imports System.ComponentModel
Imports DevExpress.XtraPrinting

Namespace DevExpress.XtraPrinting.Control

    Public Class PrintControl
        Inherits UserControl

        Private _ps As PrintingSystem
        Private _page As Integer
        Private _zoom As Single = 1
        Private ReadOnly _bar As New ToolStrip()
        Private ReadOnly _info As New ToolStripLabel()
        Private ReadOnly _view As New Panel() With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = Color.Gray}
        Private ReadOnly _pic As New PictureBox() With {.SizeMode = PictureBoxSizeMode.AutoSize, .Location = New Point(10, 10)}

        Public Property IsMetric As Boolean
        Public Property TooltipFont As Font

        Public Sub New()
            _view.Controls.Add(_pic)
            Controls.Add(_view)
            Controls.Add(_bar)
            For Each c As Object() In New Object()() {
                New Object() {"|<", PrintingSystemCommand.ShowFirstPage}, New Object() {"<", PrintingSystemCommand.ShowPrevPage},
                New Object() {">", PrintingSystemCommand.ShowNextPage}, New Object() {">|", PrintingSystemCommand.ShowLastPage},
                New Object() {"Zoom -", PrintingSystemCommand.ZoomOut}, New Object() {"Zoom +", PrintingSystemCommand.ZoomIn},
                New Object() {"Print...", PrintingSystemCommand.Print}}
                Dim cmd As PrintingSystemCommand = CType(c(1), PrintingSystemCommand)
                _bar.Items.Add(CStr(c(0)), Nothing, Sub() ExecCommand(cmd))
                If cmd = PrintingSystemCommand.ShowPrevPage Then _bar.Items.Add(_info)
            Next
        End Sub

        ''' <summary>The document shown; setting it (again) shows its first page.</summary>
        Public Property PrintingSystem As PrintingSystem
            Get
                Return _ps
            End Get
            Set(value As PrintingSystem)
                _ps = value
                _page = 0
                ShowPage()
            End Set
        End Property

        Friend ReadOnly Property PageIndex As Integer
            Get
                Return _page
            End Get
        End Property

        Friend ReadOnly Property PageCount As Integer
            Get
                Return If(_ps Is Nothing, 0, _ps.Pages.Count)
            End Get
        End Property

        Friend Sub ExecCommand(cmd As PrintingSystemCommand)
            If _ps Is Nothing Then Exit Sub
            Select Case cmd
                Case PrintingSystemCommand.ShowFirstPage : _page = 0
                Case PrintingSystemCommand.ShowPrevPage : _page = Math.Max(0, _page - 1)
                Case PrintingSystemCommand.ShowNextPage : _page = Math.Min(PageCount - 1, _page + 1)
                Case PrintingSystemCommand.ShowLastPage : _page = PageCount - 1
                Case PrintingSystemCommand.ZoomIn : _zoom = Math.Min(4, _zoom * 1.25F)
                Case PrintingSystemCommand.ZoomOut : _zoom = Math.Max(0.25F, _zoom / 1.25F)
                Case PrintingSystemCommand.Print, PrintingSystemCommand.PrintDirect : _ps.PrintDlg()
                Case PrintingSystemCommand.ClosePreview : FindForm()?.Close()
            End Select
            ShowPage()
        End Sub

        Private Sub ShowPage()
            Dim old As Image = _pic.Image
            _pic.Image = If(PageCount = 0, Nothing, _ps.PageImage(_page, _zoom))
            If old IsNot Nothing Then old.Dispose()
            _info.Text = If(PageCount = 0, "No pages", "Page " & (_page + 1) & " of " & PageCount)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraPrinting.Preview

    Public Enum PrintPreviewRibbonPageGroupKind
        Print
        PageSetup
        Navigation
        Zoom
        Background
        Export
        Document
        Close
    End Enum

    ''' <summary>Ties the preview ribbon to the PrintControl whose commands its items run.</summary>
    Public Class PrintRibbonController
        Inherits Component
        Implements ISupportInitialize
        Public Property PrintControl As DevExpress.XtraPrinting.Control.PrintControl
        Public Property RibbonControl As DevExpress.XtraBars.Ribbon.RibbonControl
        Public Property RibbonStatusBar As DevExpress.XtraBars.Ribbon.RibbonStatusBar
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A preview command button: a click runs Command on its controller's PrintControl.</summary>
    Public Class PrintPreviewBarItem
        Inherits DevExpress.XtraBars.BarButtonItem
        Public Property Command As PrintingSystemCommand
        Public Property ContextSpecifier As Object
        Public Sub New()
            AddHandler ItemClick, Sub()
                                      Dim c As PrintRibbonController = TryCast(ContextSpecifier, PrintRibbonController)
                                      If c IsNot Nothing AndAlso c.PrintControl IsNot Nothing Then c.PrintControl.ExecCommand(Command)
                                  End Sub
        End Sub
    End Class

    Public Class PrintPreviewStaticItem
        Inherits DevExpress.XtraBars.BarStaticItem
        Public Property Type As String
    End Class

    Public Class ProgressBarEditItem
        Inherits DevExpress.XtraBars.BarEditItem
        Public Property ContextSpecifier As Object
    End Class

    Public Class ZoomTrackBarEditItem
        Inherits DevExpress.XtraBars.BarEditItem
        Public Property ContextSpecifier As Object
        Public Property Range As Object
    End Class

    Public Class PrintPreviewRibbonPage
        Inherits DevExpress.XtraBars.Ribbon.RibbonPage
        Public Property ContextSpecifier As Object
    End Class

    Public Class PrintPreviewRibbonPageGroup
        Inherits DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Public Property ContextSpecifier As Object
        Public Property Kind As PrintPreviewRibbonPageGroupKind
    End Class

End Namespace
