' Stand-in for DevExpress.XtraBars.Ribbon: the ribbon is a tab strip with one tab per page; each tab holds a
' ToolStrip of the page's groups' items (a separator between groups). The status bar is a StatusStrip.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars.Ribbon

    <Flags>
    Public Enum RibbonItemStyles
        [Default] = 0
        Large = 1
        SmallWithText = 2
        SmallWithoutText = 4
        All = 7
    End Enum

    Public Class RibbonForm
        Inherits XtraEditors.XtraForm
        Public Property Ribbon As RibbonControl
        Public Property StatusBar As RibbonStatusBar
    End Class

    Public Class RibbonPageGroup
        Inherits Component
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property ShowCaptionButton As Boolean = True
        Public Property Glyph As Image
        Public Property SuperTip As SuperToolTip
        Public Property Visible As Boolean = True
        Public Property AllowTextClipping As Boolean = True
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public Sub New()
        End Sub
        Public Sub New(text As String)
            Me.Text = text
        End Sub
    End Class

    Public Class RibbonPageGroupCollection
        Inherits ItemCollection(Of RibbonPageGroup)
    End Class

    Public Class RibbonPage
        Inherits Component
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property Visible As Boolean = True
        Public Property Tag As Object
        Public ReadOnly Property Groups As New RibbonPageGroupCollection
        Friend TabPage As TabPage
        Public Sub New()
        End Sub
        Public Sub New(text As String)
            Me.Text = text
        End Sub
    End Class

    Public Class RibbonPageCollection
        Inherits ItemCollection(Of RibbonPage)
    End Class

    Public Class RibbonQuickAccessToolbar
        Public Property ShowCustomizeItem As Boolean = True
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
    End Class

    ''' <summary>The ribbon: a TabControl docked at the top, a ToolStrip of items on each page's tab.</summary>
    Public Class RibbonControl
        Inherits TabControl
        Implements ISupportInitialize
        Public ReadOnly Property Items As New BarItems
        Public ReadOnly Property Pages As New RibbonPageCollection
        Public ReadOnly Property RepositoryItems As New XtraEditors.Repository.RepositoryItemCollection
        Public ReadOnly Property ExpandCollapseItem As New BarButtonItem
        Public ReadOnly Property Toolbar As New RibbonQuickAccessToolbar
        Public Property ApplicationButtonDropDownControl As Object
        Public Property ApplicationButtonText As String
        Public Property ApplicationIcon As Image
        Public Property MaxItemId As Integer
        Public Property ShowApplicationButton As DefaultBoolean
        Public Property ShowToolbarCustomizeItem As Boolean
        Public Property ShowPageHeadersMode As Integer
        Public Property StatusBar As RibbonStatusBar
        Public Property TransparentEditors As Boolean
        ''' <summary>
        ''' Minimized and the other display settings of this control are only stored. Setting
        ''' Minimized does not collapse this tab strip, as it would collapse a DevExpress ribbon.
        ''' </summary>
        Public Property Minimized As Boolean
        Public Property Images As Object
        Public Property LargeImages As Object
        Public Event ItemClick As ItemClickEventHandler
        Private built As Boolean
        Public Sub New()
            Dock = DockStyle.Top
            Height = 96
        End Sub
        Public Property SelectedPage As RibbonPage
            Get
                Return Pages.FirstOrDefault(Function(p) p.TabPage IsNot Nothing AndAlso p.TabPage Is SelectedTab)
            End Get
            Set(value As RibbonPage)
                If value IsNot Nothing AndAlso value.TabPage IsNot Nothing Then SelectedTab = value.TabPage
            End Set
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ' Build runs only at the first EndInit. Pages, groups or item links added or hidden
            ' afterwards appear only when Build is called again, unlike a DevExpress ribbon, which
            ' follows changes to its collections as they happen.
            If Not built Then Build()
        End Sub
        ''' <summary>One tab per visible page, holding a ToolStrip of its groups' items.</summary>
        Public Sub Build()
            built = True
            Dim selected = SelectedPage
            TabPages.Clear()
            For Each i In Items
                AddHandler i.ItemClick, AddressOf OnItemClick
            Next
            For Each p In Pages.Where(Function(x) x.Visible)
                Dim tp As New TabPage(p.Text)
                Dim strip As New ToolStrip With {.Dock = DockStyle.Fill, .GripStyle = ToolStripGripStyle.Hidden,
                    .ImageScalingSize = New Size(24, 24)}
                For Each g In p.Groups.Where(Function(x) x.Visible)
                    If strip.Items.Count > 0 Then strip.Items.Add(New ToolStripSeparator)
                    For Each l In g.ItemLinks.Where(Function(x) x.Visible)
                        If l.BeginGroup AndAlso strip.Items.Count > 0 AndAlso Not TypeOf strip.Items(strip.Items.Count - 1) Is ToolStripSeparator Then strip.Items.Add(New ToolStripSeparator)
                        strip.Items.Add(l.Item.CreateStripItem(l, (l.Item.RibbonStyle And RibbonItemStyles.Large) <> 0 OrElse l.Item.RibbonStyle = RibbonItemStyles.Default))
                    Next
                Next
                tp.Controls.Add(strip)
                p.TabPage = tp
                TabPages.Add(tp)
            Next
            If selected IsNot Nothing Then SelectedPage = selected
        End Sub
        Private Sub OnItemClick(sender As Object, e As ItemClickEventArgs)
            RaiseEvent ItemClick(Me, e)
        End Sub
    End Class

    ''' <summary>The status bar of a ribbon form: a StatusStrip of its item links.</summary>
    Public Class RibbonStatusBar
        Inherits StatusStrip
        Public Property Ribbon As RibbonControl
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public Sub New()
            AddHandler ItemLinks.LinkAdded, Sub(s, e) MyBase.Items.Add(e.Link.Item.CreateStripItem(e.Link, False))
        End Sub
    End Class

    Public Class ApplicationMenu
        Inherits Component
        Implements ISupportInitialize
        Public Property Name As String = ""
        Public Property Ribbon As RibbonControl
        Public Property ShowRightPane As Boolean
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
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

End Namespace
