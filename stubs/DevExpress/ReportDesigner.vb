' Stand-in for DevExpress.XtraReports.UserDesigner (the end-user report designer): a plain design window
' (XRDesignPanel) that shows the report's bands and controls, moves a control by dragging, edits the selected
' one in a PropertyGrid, adds a label bound to a field picked from the field list (the DataSource's columns)
' and deletes one; the MDI controller opens a report in it. The designer's ribbon items and dock panels are
' plain BarItem / RibbonPage / DockPanel subclasses.
Imports System.ComponentModel
Imports DevExpress.XtraReports.UI

Namespace DevExpress.XtraReports.UserDesigner

    Public Enum ReportCommand
        None
        AlignBottom
        AlignHorizontalCenters
        AlignLeft
        AlignRight
        AlignToGrid
        AlignTop
        AlignVerticalCenters
        BackColor
        BringToFront
        CenterHorizontally
        CenterVertically
        Closing
        Copy
        Cut
        Delete
        [Exit]
        FontBold
        FontItalic
        FontUnderline
        ForeColor
        HorizSpaceConcatenate
        HorizSpaceDecrease
        HorizSpaceIncrease
        HorizSpaceMakeEqual
        HtmlBackward
        HtmlFind
        HtmlForward
        HtmlHome
        HtmlRefresh
        JustifyCenter
        JustifyJustify
        JustifyLeft
        JustifyRight
        NewReport
        NewReportWizard
        Paste
        Redo
        SaveFile
        SaveFileAs
        SendToBack
        ShowScriptsTab
        SizeToControl
        SizeToControlHeight
        SizeToControlWidth
        SizeToGrid
        Undo
        VertSpaceConcatenate
        VertSpaceDecrease
        VertSpaceIncrease
        VertSpaceMakeEqual
        Zoom
        ZoomIn
        ZoomOut
    End Enum

    Public Enum DesignDockPanelType
        FieldList
        PropertyGrid
        ReportExplorer
        ToolBox
        GroupAndSort
        ErrorList
    End Enum

    Public Enum XRDesignRibbonPageGroupKind
        Report
        Edit
        Font
        Alignment
        Layout
        Zoom
        View
        HtmlNavigation
        Scripts
    End Enum

    Public Interface ICommandHandler
        Sub HandleCommand(command As ReportCommand, args() As Object, ByRef handled As Boolean)
        Function CanHandleCommand(command As ReportCommand) As Boolean
    End Interface

    Public Class DesignerLoadedEventArgs
        Inherits EventArgs
        Public ReadOnly Property DesignPanel As XRDesignPanel
        Public Sub New(panel As XRDesignPanel)
            DesignPanel = panel
        End Sub
    End Class

    Public Delegate Sub DesignerLoadedEventHandler(sender As Object, e As DesignerLoadedEventArgs)

    ''' <summary>The design window of one report.</summary>
    Public Class XRDesignPanel
        Inherits UserControl

        Private _report As XtraReport
        Private _selected As XRControl
        Private ReadOnly _handlers As New List(Of ICommandHandler)
        Private ReadOnly _canvas As New Panel() With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = Color.DarkGray}
        Private ReadOnly _fields As New ListBox() With {.Dock = DockStyle.Fill, .IntegralHeight = False}
        Private ReadOnly _props As New PropertyGrid() With {.Dock = DockStyle.Fill, .ToolbarVisible = False}
        ''' <summary>Field list, Add, properties, Delete: at the right, or in the FieldListDockPanel.</summary>
        Friend ReadOnly SidePane As New TableLayoutPanel() With {.Dock = DockStyle.Right, .Width = 260, .ColumnCount = 1, .RowCount = 6}

        Public Sub New()
            Dim add As New Button() With {.Text = "Add label for field", .Dock = DockStyle.Fill, .Name = "btnAddField"}
            Dim del As New Button() With {.Text = "Delete selected", .Dock = DockStyle.Fill, .Name = "btnDelete"}
            AddHandler add.Click, Sub() AddField(TryCast(_fields.SelectedItem, String))
            AddHandler _fields.DoubleClick, Sub() AddField(TryCast(_fields.SelectedItem, String))
            AddHandler del.Click, Sub() ExecCommand(ReportCommand.Delete)
            AddHandler _props.PropertyValueChanged, Sub() Rebuild()
            For Each h As Single In {20, 40, 30, 20, 60, 30}
                SidePane.RowStyles.Add(New RowStyle(If(h < 35, SizeType.Absolute, SizeType.Percent), h))
            Next
            SidePane.Controls.Add(New Label() With {.Text = "Field List", .Dock = DockStyle.Fill}, 0, 0)
            SidePane.Controls.Add(_fields, 0, 1)
            SidePane.Controls.Add(add, 0, 2)
            SidePane.Controls.Add(New Label() With {.Text = "Properties", .Dock = DockStyle.Fill}, 0, 3)
            SidePane.Controls.Add(_props, 0, 4)
            SidePane.Controls.Add(del, 0, 5)
            Controls.Add(_canvas)
            Controls.Add(SidePane)
        End Sub

        Public ReadOnly Property Report As XtraReport
            Get
                Return _report
            End Get
        End Property

        ''' <summary>The control (or band) selected, which the PropertyGrid edits.</summary>
        Public ReadOnly Property SelectedControl As XRControl
            Get
                Return _selected
            End Get
        End Property

        Public Sub AddCommandHandler(handler As ICommandHandler)
            _handlers.Add(handler)
        End Sub

        Public Sub RemoveCommandHandler(handler As ICommandHandler)
            _handlers.Remove(handler)
        End Sub

        ''' <summary>Runs a command: the registered handlers first; Delete removes the selected control.</summary>
        Public Sub ExecCommand(command As ReportCommand)
            Dim handled As Boolean = False
            For Each h As ICommandHandler In _handlers.ToArray()
                If h.CanHandleCommand(command) Then h.HandleCommand(command, New Object() {}, handled)
                If handled Then Exit Sub
            Next
            If command = ReportCommand.Delete AndAlso _selected IsNot Nothing AndAlso Not TypeOf _selected Is Band Then
                For Each b As Band In _report.Bands
                    b.Controls.Remove(_selected)
                Next
                Select_(Nothing)
            End If
        End Sub

        Friend Sub Open(report As XtraReport)
            _report = report
            _fields.Items.Clear()
            Dim dt As DataTable = report.DataTable()
            If dt IsNot Nothing Then
                For Each col As DataColumn In dt.Columns
                    _fields.Items.Add(col.ColumnName)
                Next
            End If
            Select_(Nothing)
        End Sub

        ''' <summary>Adds a label bound to field to the selected band (the detail band when none is),
        ''' right of its last control.</summary>
        Private Sub AddField(field As String)
            If _report Is Nothing OrElse String.IsNullOrEmpty(field) Then Exit Sub
            Dim band As Band = TryCast(_selected, Band)
            If band Is Nothing AndAlso _selected IsNot Nothing Then band = _report.Bands.Find(Function(b) b.Controls.Contains(_selected))
            If band Is Nothing Then band = _report.Bands.OfType(Of DetailBand)().FirstOrDefault()
            If band Is Nothing Then
                band = New DetailBand() With {.Name = "Detail"}
                _report.Bands.Add(band)
            End If
            Dim n As Integer = 1
            While _report.Bands.Any(Function(b) b.Controls.Any(Function(c) c.Name = "lbl" & field & n))
                n += 1
            End While
            Dim x As Single = If(band.Controls.Count = 0, 0, band.Controls.Max(Function(c) c.LeftF + c.WidthF))
            Dim lbl As New XRLabel() With {.Name = "lbl" & field & n, .Text = "[" & field & "]", .LeftF = x, .TopF = 0, .WidthF = 100, .HeightF = 23}
            lbl.DataBindings.Add("Text", Nothing, field)
            band.Controls.Add(lbl)
            Select_(lbl)
        End Sub

        Private Sub Select_(c As XRControl)
            _selected = c
            _props.SelectedObject = c
            Rebuild()
        End Sub

        ''' <summary>Selects c after the clicked label's event (the rebuild replaces that label).</summary>
        Private Sub Later(c As XRControl)
            BeginInvoke(New Action(Sub() Select_(c)))
        End Sub

        ''' <summary>Draws each band as a white strip under its caption, its controls as labels on it.</summary>
        Private Sub Rebuild()
            _canvas.SuspendLayout()
            For Each old As System.Windows.Forms.Control In _canvas.Controls.Cast(Of System.Windows.Forms.Control)().ToArray()
                old.Dispose()
            Next
            If _report IsNot Nothing Then
                Dim width As Integer = CInt(If(_report.Landscape, 1100, 850) - _report.Margins.Left - _report.Margins.Right)
                Dim y As Integer = 10 - _canvas.VerticalScroll.Value
                Dim order() As Type = {GetType(TopMarginBand), GetType(ReportHeaderBand), GetType(DetailBand), GetType(BottomMarginBand)}
                For Each band As Band In _report.Bands.OrderBy(Function(b) Array.IndexOf(order, b.GetType()))
                    Dim cap As New Label() With {.Text = band.Name & " (" & band.GetType().Name & ")", .Location = New Point(10, y), .Size = New Size(width, 18),
                        .BackColor = If(band Is _selected, Color.SteelBlue, Color.LightSteelBlue)}
                    Dim strip As New Panel() With {.Location = New Point(10, y + 18), .Size = New Size(width, Math.Max(4, CInt(band.HeightF))), .BackColor = Color.White}
                    Dim b As Band = band
                    AddHandler cap.Click, Sub() Later(b)
                    AddHandler strip.Click, Sub() Later(b)
                    For Each c As XRControl In band.Controls
                        strip.Controls.Add(ControlLabel(c))
                    Next
                    _canvas.Controls.Add(cap)
                    _canvas.Controls.Add(strip)
                    y += 18 + strip.Height + 10
                Next
            End If
            _canvas.ResumeLayout()
            _props.Refresh()
        End Sub

        Private Function ControlLabel(c As XRControl) As Label
            Dim b As XRBinding = c.DataBindings("Text")
            Dim lbl As New Label() With {.Text = If(b Is Nothing, c.Text, "[" & b.DataMember & "]"), .AutoSize = False, .Tag = c,
                .Location = New Point(CInt(c.LeftF), CInt(c.TopF)), .Size = New Size(CInt(c.WidthF), CInt(c.HeightF)),
                .Font = If(c.Font, _report.Font), .ForeColor = c.ForeColor, .BackColor = If(c.BackColor.A = 0, Color.White, c.BackColor),
                .BorderStyle = If(c Is _selected, BorderStyle.Fixed3D, BorderStyle.FixedSingle)}
            Dim start As Point, origin As Point, moved As Boolean
            AddHandler lbl.MouseDown, Sub(s, e)
                                          start = Cursor.Position : origin = lbl.Location : moved = False
                                      End Sub
            AddHandler lbl.MouseMove, Sub(s, e)
                                          If e.Button <> MouseButtons.Left Then Exit Sub
                                          Dim d As New Size(Cursor.Position.X - start.X, Cursor.Position.Y - start.Y)
                                          If Not moved AndAlso Math.Abs(d.Width) + Math.Abs(d.Height) < 3 Then Exit Sub
                                          moved = True
                                          lbl.Location = origin + d
                                      End Sub
            AddHandler lbl.MouseUp, Sub(s, e)
                                        If moved Then c.LocationF = New PointF(Math.Max(0, lbl.Left), Math.Max(0, lbl.Top))
                                        Later(c)
                                    End Sub
            Return lbl
        End Function
    End Class

    Public Class XRDesignPanelListener
        Public Property DesignControl As Object
    End Class

    ''' <summary>Opens reports in a design panel on its Form.</summary>
    Public Class XRDesignMdiController
        Inherits Component
        Public Property Form As Form
        Public Property XtraTabbedMdiManager As XRTabbedMdiManager
        Public ReadOnly Property DesignPanelListeners As New List(Of XRDesignPanelListener)
        Public ReadOnly Property ActiveDesignPanel As XRDesignPanel
        Public Event DesignPanelLoaded As DesignerLoadedEventHandler

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub OpenReport(report As XtraReport)
            If _ActiveDesignPanel Is Nothing Then
                _ActiveDesignPanel = New XRDesignPanel() With {.Dock = DockStyle.Fill}
                If Form IsNot Nothing Then
                    Form.Controls.Add(_ActiveDesignPanel)
                    _ActiveDesignPanel.BringToFront()
                End If
            End If
            _ActiveDesignPanel.Open(report)
            If Form IsNot Nothing AndAlso report.DisplayName <> "" Then Form.Text = report.DisplayName
            For Each l As XRDesignPanelListener In DesignPanelListeners
                If TypeOf l.DesignControl Is DesignDockPanel Then CType(l.DesignControl, DesignDockPanel).XRDesignPanel = _ActiveDesignPanel
            Next
            RaiseEvent DesignPanelLoaded(_ActiveDesignPanel, New DesignerLoadedEventArgs(_ActiveDesignPanel))
        End Sub
    End Class

    Public Class XRTabbedMdiManager
        Inherits Component
        Implements ISupportInitialize
        Public Property MdiParent As Form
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

    Public Class XRDesignDockManager
        Inherits DevExpress.XtraBars.Docking.DockManager
        Public Property XRDesignPanel As Object
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>The designer's dock panel of that kind, among the root and hidden panels and their children.</summary>
        Default Public ReadOnly Property Item(type As DesignDockPanelType) As DevExpress.XtraBars.Docking.DockPanel
            Get
                Dim name As String = type.ToString() & "DockPanel"
                Dim found As DevExpress.XtraBars.Docking.DockPanel = Nothing
                Dim search As Action(Of System.Windows.Forms.Control) =
                    Sub(c)
                        If found Is Nothing AndAlso c.GetType().Name = name Then found = CType(c, DevExpress.XtraBars.Docking.DockPanel)
                        For Each child As System.Windows.Forms.Control In c.Controls
                            search(child)
                        Next
                    End Sub
                For Each p As DevExpress.XtraBars.Docking.DockPanel In RootPanels.Concat(HiddenPanels)
                    search(p)
                Next
                Return If(found, New DevExpress.XtraBars.Docking.DockPanel())
            End Get
        End Property
    End Class

    Public Class XRDesignRibbonController
        Inherits Component
        Implements ISupportInitialize
        Public Property RibbonControl As DevExpress.XtraBars.Ribbon.RibbonControl
        Public Property RibbonStatusBar As DevExpress.XtraBars.Ribbon.RibbonStatusBar
        Public Property XRDesignDockManager As XRDesignDockManager
        Public Property XRDesignPanel As Object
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

    ''' <summary>A designer dock panel; the field list panel takes the design panel's side pane.</summary>
    Public Class DesignDockPanel
        Inherits DevExpress.XtraBars.Docking.DockPanel
        Private _panel As Object
        Public Property XRDesignPanel As Object
            Get
                Return _panel
            End Get
            Set(value As Object)
                _panel = value
                Dim p As XRDesignPanel = TryCast(value, XRDesignPanel)
                If p IsNot Nothing AndAlso TypeOf Me Is FieldListDockPanel Then
                    p.SidePane.Dock = DockStyle.Fill
                    Controls.Add(p.SidePane)
                    p.SidePane.BringToFront()
                End If
            End Set
        End Property
    End Class

    Public Class FieldListDockPanel
        Inherits DesignDockPanel
    End Class

    Public Class PropertyGridDockPanel
        Inherits DesignDockPanel
    End Class

    Public Class ReportExplorerDockPanel
        Inherits DesignDockPanel
    End Class

    Public Class ToolBoxDockPanel
        Inherits DesignDockPanel
    End Class

    Public Class GroupAndSortDockPanel
        Inherits DesignDockPanel
    End Class

    Public Class ErrorListDockPanel
        Inherits DesignDockPanel
    End Class

    Public Class DesignControlContainer
        Inherits Panel
    End Class

    ''' <summary>A designer command button.</summary>
    Public Class CommandBarItem
        Inherits DevExpress.XtraBars.BarButtonItem
        Public Property Command As ReportCommand
    End Class

    Public Class CommandColorBarItem
        Inherits CommandBarItem
    End Class

    Public Class ScriptsCommandBarItem
        Inherits CommandBarItem
    End Class

    Public Class BarDockPanelsListItem
        Inherits DevExpress.XtraBars.BarItem
        Public Property ShowCustomizationItem As Boolean
        Public Property ShowDockPanels As Boolean
        Public Property ShowToolbars As Boolean
    End Class

    Public Class XRDesignBarButtonGroup
        Inherits DevExpress.XtraBars.BarItem
        Public ReadOnly Property ItemLinks As New DevExpress.XtraBars.BarItemLinkCollection
    End Class

    Public Class DesignRepositoryItemComboBox
        Inherits DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    End Class

    Public Class RecentlyUsedItemsComboBox
        Inherits DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Public Property UseParentBackground As Boolean
    End Class

    Public Class XRDesignRibbonPage
        Inherits DevExpress.XtraBars.Ribbon.RibbonPage
    End Class

    Public Class XRHtmlRibbonPage
        Inherits DevExpress.XtraBars.Ribbon.RibbonPage
    End Class

    Public Class XRDesignRibbonPageGroup
        Inherits DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Public Property Kind As XRDesignRibbonPageGroupKind
    End Class

End Namespace
