' Stand-in for DevExpress.XtraBars (bar manager, bars, bar items) and DevExpress.XtraBars.Docking.
' Bars show as WinForms ToolStrips docked on the form (inside the bar dock controls the designer made);
' each bar item is a strip button, and clicking it raises the item's ItemClick.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars

    Public Enum BarDockStyle
        None
        Left
        Top
        Right
        Bottom
        Standalone
    End Enum

    Public Enum BarItemLinkAlignment
        [Default]
        Left
        Right
    End Enum

    Public Enum BarItemPaintStyle
        Standard
        Caption
        CaptionInMenu
        CaptionGlyph
    End Enum

    Public Enum BarItemVisibility
        Always
        Never
        OnlyInCustomizing
        OnlyInRuntime
    End Enum

    <Flags>
    Public Enum BarLinkUserDefines
        None = 0
        Caption = 1
        PaintStyle = 2
        Glyph = 4
        Width = 8
    End Enum

    Public Enum BarButtonStyle
        [Default]
        Check
        DropDown
        CheckDropDown
    End Enum

    Public Enum BarStaticItemSize
        None
        Content
        Spring
    End Enum

    Public Class BarShortcut
        Public ReadOnly Property Key As Keys
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub
        ''' <summary>
        ''' key2 is dropped in this stub and only key1 is kept, unlike DevExpress, where the pair
        ''' makes a two-key shortcut.
        ''' </summary>
        Public Sub New(key1 As Keys, key2 As Keys)
            Me.Key = key1
        End Sub
    End Class

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property Link As BarItemLink
        Public Sub New(item As BarItem, link As BarItemLink)
            Me.Item = item
            Me.Link = link
        End Sub
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    ''' <summary>A command of a bar or ribbon; shown as a ToolStrip item per link.</summary>
    Public Class BarItem
        Inherits Component
        Public Property Name As String = ""
        Public Property Id As Integer
        Public Property Tag As Object
        Public Property Description As String = ""
        Public Property SuperTip As SuperToolTip
        Public Property Alignment As BarItemLinkAlignment
        Public Property RibbonStyle As Ribbon.RibbonItemStyles
        ''' <summary>
        ''' Kept as data only in this stub, so pressing the keys does not click the item, unlike
        ''' DevExpress, where the bar manager runs an item's shortcut.
        ''' </summary>
        Public Property ItemShortcut As BarShortcut
        Public Property ButtonStyle As BarButtonStyle
        Public Property GroupIndex As Integer
        Public Property AllowAllUp As Boolean
        Public Property CloseSubMenuOnClick As Boolean = True
        Public Property PaintStyle As BarItemPaintStyle
        Public Property Border As XtraEditors.Controls.BorderStyles
        Public Property Width As Integer
        Public Property Manager As BarManager
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Event ItemClick As ItemClickEventHandler
        Public Event ItemPress As ItemClickEventHandler
        ''' <summary>The strip items that show this bar item.</summary>
        Protected ReadOnly StripItems As New List(Of ToolStripItem)

        Private _caption As String = ""
        Private _hint As String = ""
        Private _glyph As Image
        Private _largeGlyph As Image
        Private _enabled As Boolean = True
        Private _visibility As BarItemVisibility
        Private _down As Boolean

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                Sync()
            End Set
        End Property
        Public Property Hint As String
            Get
                Return _hint
            End Get
            Set(value As String)
                _hint = value
                Sync()
            End Set
        End Property
        Public Property Glyph As Image
            Get
                Return _glyph
            End Get
            Set(value As Image)
                _glyph = value
                Sync()
            End Set
        End Property
        Public Property LargeGlyph As Image
            Get
                Return _largeGlyph
            End Get
            Set(value As Image)
                _largeGlyph = value
                Sync()
            End Set
        End Property
        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                Sync()
            End Set
        End Property
        Public Property Visibility As BarItemVisibility
            Get
                Return _visibility
            End Get
            Set(value As BarItemVisibility)
                _visibility = value
                Sync()
            End Set
        End Property
        Public Property Down As Boolean
            Get
                Return _down
            End Get
            Set(value As Boolean)
                _down = value
                Sync()
            End Set
        End Property

        Public Sub PerformClick()
            OnClick(Nothing)
        End Sub
        Protected Overridable Sub OnClick(link As BarItemLink)
            ' Each check button toggles on its own in this stub; GroupIndex and AllowAllUp are not
            ' applied, unlike DevExpress, where check buttons sharing a GroupIndex uncheck one
            ' another.
            If ButtonStyle = BarButtonStyle.Check Then Down = Not Down
            Dim e As New ItemClickEventArgs(Me, link)
            RaiseEvent ItemPress(Me, e)
            RaiseEvent ItemClick(Me, e)
            If Manager IsNot Nothing Then Manager.RaiseItemClick(e)
        End Sub

        ''' <summary>Makes a strip item for one link of this bar item (large: image above the text).</summary>
        Public Overridable Function CreateStripItem(link As BarItemLink, large As Boolean) As ToolStripItem
            Dim b As New ToolStripButton
            If large Then b.TextImageRelation = TextImageRelation.ImageAboveText
            AddHandler b.Click, Sub(s, e) OnClick(link)
            Return Register(b)
        End Function
        Protected Function Register(item As ToolStripItem) As ToolStripItem
            If Alignment = BarItemLinkAlignment.Right Then item.Alignment = ToolStripItemAlignment.Right
            If Appearance.Options.UseFont AndAlso Appearance.Font IsNot Nothing Then item.Font = Appearance.Font
            StripItems.Add(item)
            SyncItem(item)
            Return item
        End Function
        Protected Sub Sync()
            For Each t In StripItems
                SyncItem(t)
            Next
        End Sub
        Protected Overridable Sub SyncItem(t As ToolStripItem)
            t.Text = _caption
            t.Image = If(_largeGlyph, _glyph)
            t.Enabled = _enabled
            t.Visible = _visibility = BarItemVisibility.Always OrElse _visibility = BarItemVisibility.OnlyInRuntime
            t.ToolTipText = If(_hint <> "", _hint, If(SuperTip IsNot Nothing, SuperTip.ToString(), _caption))
            If TypeOf t Is ToolStripButton Then CType(t, ToolStripButton).Checked = _down
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem
        Public Sub New()
        End Sub
        Public Sub New(manager As BarManager, caption As String)
            Me.Manager = manager
            Me.Caption = caption
        End Sub
    End Class

    Public Class BarLargeButtonItem
        Inherits BarButtonItem
        Public Property CaptionAlignment As Integer
        Public Overrides Function CreateStripItem(link As BarItemLink, large As Boolean) As ToolStripItem
            Return MyBase.CreateStripItem(link, True)
        End Function
    End Class

    Public Class BarStaticItem
        Inherits BarItem
        Public Property TextAlignment As StringAlignment
        Public Property AutoSize As BarStaticItemSize
        Public Property LeftIndent As Integer
        Public Property RightIndent As Integer
        Public Overrides Function CreateStripItem(link As BarItemLink, large As Boolean) As ToolStripItem
            Return Register(New ToolStripStatusLabel With {.Spring = AutoSize = BarStaticItemSize.Spring})
        End Function
    End Class

    ''' <summary>An editor on a bar: a strip combo box or text box holding EditValue.</summary>
    Public Class BarEditItem
        Inherits BarItem
        Public Property Edit As XtraEditors.Repository.RepositoryItem
        Public Property EditHeight As Integer
        Public Event EditValueChanged As EventHandler
        Private _editValue As Object
        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                If Object.Equals(value, _editValue) Then Return
                _editValue = value
                For Each t In StripItems
                    If TypeOf t Is ToolStripControlHost Then t.Text = Convert.ToString(value)
                Next
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Public Overrides Function CreateStripItem(link As BarItemLink, large As Boolean) As ToolStripItem
            ' Only a RepositoryItemComboBox gets a matching editor in this stub, a
            ' ToolStripComboBox of its items; every other repository item becomes a plain text
            ' box, unlike DevExpress, which shows the editor the repository item describes.
            Dim combo = TryCast(Edit, XtraEditors.Repository.RepositoryItemComboBox)
            Dim host As ToolStripControlHost
            If combo IsNot Nothing Then
                Dim c As New ToolStripComboBox
                For Each i In combo.Items
                    c.Items.Add(If(i, ""))
                Next
                host = c
            Else
                host = New ToolStripTextBox
            End If
            If Width > 0 Then host.Width = Width
            AddHandler host.TextChanged, Sub(s, e) EditValue = host.Text
            Dim holder As New ToolStripLabel
            Register(holder)
            StripItems.Remove(holder)
            host.Text = Convert.ToString(_editValue)
            host.ToolTipText = holder.ToolTipText
            ' Disposed now: finalized later, Mono's ToolStripItem stops animating its image (a glyph maybe
            ' disposed by then) and GDI+ throws InvalidParameter on the finalizer thread.
            holder.Dispose()
            StripItems.Add(host)
            Return host
        End Function
        Protected Overrides Sub SyncItem(t As ToolStripItem)
            If TypeOf t Is ToolStripControlHost Then
                t.Enabled = Enabled
                t.Visible = Visibility = BarItemVisibility.Always OrElse Visibility = BarItemVisibility.OnlyInRuntime
            Else
                MyBase.SyncItem(t)
            End If
        End Sub
    End Class

    ''' <summary>A drop-down of other items.</summary>
    Public Class BarSubItem
        Inherits BarItem
        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public Overrides Function CreateStripItem(link As BarItemLink, large As Boolean) As ToolStripItem
            Dim d As New ToolStripDropDownButton
            For Each l In LinksPersistInfo.Select(Function(p) New BarItemLink(p.Item, p.BeginGroup)).Concat(ItemLinks)
                If l.BeginGroup AndAlso d.DropDownItems.Count > 0 Then d.DropDownItems.Add(New ToolStripSeparator)
                d.DropDownItems.Add(l.Item.CreateStripItem(l, False))
            Next
            Return Register(d)
        End Function
    End Class

    Public Class BarItemLink
        Public ReadOnly Property Item As BarItem
        Public Property BeginGroup As Boolean
        Public Property Visible As Boolean = True
        Public Sub New(item As BarItem, beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub
        Public ReadOnly Property Caption As String
            Get
                Return Item.Caption
            End Get
        End Property
    End Class

    Public Class BarItemLinkCollection
        Inherits System.Collections.ObjectModel.Collection(Of BarItemLink)
        Public Event LinkAdded As EventHandler(Of BarItemLinkEventArgs)
        Public Overloads Function Add(item As BarItem) As BarItemLink
            Return Add(item, False)
        End Function
        Public Overloads Function Add(item As BarItem, beginGroup As Boolean) As BarItemLink
            Dim l As New BarItemLink(item, beginGroup)
            Add(l)
            RaiseEvent LinkAdded(Me, New BarItemLinkEventArgs(l))
            Return l
        End Function
        Public Overloads Function Add(item As BarItem, beginGroup As Boolean, keyTip As String, dropDownKeyTip As String, ensureVisible As Boolean) As BarItemLink
            Return Add(item, beginGroup)
        End Function
        Public Sub AddRange(items As IEnumerable(Of BarItem))
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

    Public Class BarItemLinkEventArgs
        Inherits EventArgs
        Public ReadOnly Property Link As BarItemLink
        Public Sub New(link As BarItemLink)
            Me.Link = link
        End Sub
    End Class

    Public Class BarItems
        Inherits ItemCollection(Of BarItem)
    End Class

    ''' <summary>How the designer lists a bar's links.</summary>
    Public Class LinkPersistInfo
        Public ReadOnly Property Item As BarItem
        Public Property BeginGroup As Boolean
        Public Property Caption As String
        Public Property PaintStyle As BarItemPaintStyle
        Public Property UserDefine As BarLinkUserDefines
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
        Public Sub New(item As BarItem, beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.UserDefine = userDefine
            Me.PaintStyle = paintStyle
        End Sub
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, caption As String, beginGroup As Boolean,
                       mostRecentlyUsed As Boolean, visible As Boolean, width As Integer, glyph As Image, paintStyle As BarItemPaintStyle)
            Me.New(userDefine, item, paintStyle)
            Me.BeginGroup = beginGroup
            If (userDefine And BarLinkUserDefines.Caption) <> 0 Then Me.Caption = caption
        End Sub
    End Class

    Public Class LinksInfo
        Inherits ItemCollection(Of LinkPersistInfo)
    End Class

    Public Class OptionsBar
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DisableCustomization As Boolean
        Public Property DrawDragBorder As Boolean = True
        Public Property MultiLine As Boolean
        Public Property UseWholeRow As Boolean
        Public Property AllowDelete As Boolean
        Public Property DisableClose As Boolean
        Public Property DrawSizeGrip As Boolean
    End Class

    ''' <summary>A tool bar: shown as a ToolStrip of its links.</summary>
    Public Class Bar
        Public Property BarName As String = ""
        Public Property Text As String = ""
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top
        Public Property BarItemHorzIndent As Integer
        Public Property Manager As BarManager
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public ReadOnly Property OptionsBar As New OptionsBar
        Friend Strip As ToolStrip
        Private _visible As Boolean = True
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If Strip IsNot Nothing Then Strip.Visible = value
            End Set
        End Property
        Public Sub New()
        End Sub
        Public Sub New(manager As BarManager, name As String)
            Me.Manager = manager
            BarName = name
            Text = name
        End Sub
        Public Function AddItem(item As BarItem) As BarItemLink
            Return ItemLinks.Add(item)
        End Function
        Friend Function CreateStrip() As ToolStrip
            Strip = New ToolStrip With {.Name = BarName, .Text = Text, .GripStyle = ToolStripGripStyle.Hidden,
                .Visible = _visible, .Dock = System.Windows.Forms.DockStyle.Top, .CanOverflow = True}
            ' Each link in this stub shows its item as it is: a LinkPersistInfo keeps only its
            ' item and BeginGroup, and its Caption and PaintStyle and a link's Visible are not
            ' applied, unlike DevExpress, where the UserDefine flags let a link override its item.
            Dim links = LinksPersistInfo.Select(Function(p) New BarItemLink(p.Item, p.BeginGroup)).Concat(ItemLinks).ToList()
            For Each l In links
                If l.BeginGroup AndAlso Strip.Items.Count > 0 Then Strip.Items.Add(New ToolStripSeparator)
                If l.Item.Manager Is Nothing Then l.Item.Manager = Manager
                Strip.Items.Add(l.Item.CreateStripItem(l, False))
            Next
            Return Strip
        End Function
    End Class

    Public Class Bars
        Inherits ItemCollection(Of Bar)
        Default Public Overloads ReadOnly Property Item(name As String) As Bar
            Get
                Return Me.FirstOrDefault(Function(b) b.BarName = name)
            End Get
        End Property
    End Class

    ''' <summary>The area at one side of the form where bars dock.</summary>
    Public Class BarDockControl
        Inherits Panel
        Public Property Manager As BarManager
    End Class

    ''' <summary>Holds the bars and items of a form; at EndInit it puts each bar on the form as a ToolStrip.</summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize
        Public ReadOnly Property Bars As New Bars
        Public ReadOnly Property DockControls As New List(Of BarDockControl)
        Public ReadOnly Property Items As New BarItems
        Public ReadOnly Property RepositoryItems As New XtraEditors.Repository.RepositoryItemCollection
        Public Property Form As Control
        Public Property MainMenu As Bar
        Public Property StatusBar As Bar
        Public Property MaxItemId As Integer
        Public Property Images As Object
        Public Property LargeImages As Object
        Public Property AllowCustomization As Boolean = True
        Public Property AllowQuickCustomization As Boolean = True
        Public Property AllowShowToolbarsPopup As Boolean = True
        Public Property ShowFullMenus As Boolean
        Public Property Controller As Object
        Public Event ItemClick As ItemClickEventHandler
        Private built As Boolean
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Friend Sub RaiseItemClick(e As ItemClickEventArgs)
            RaiseEvent ItemClick(Me, e)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ' Builds only once in this stub, so bars, items and links added after the first
            ' EndInit with Form set never appear, unlike DevExpress, which shows them as they are
            ' added.
            If built OrElse Form Is Nothing Then Return
            built = True
            For Each i In Items
                i.Manager = Me
            Next
            ' Bars are stacked by DockRow alone; DockCol is not used in this stub, unlike
            ' DevExpress, which also places bars side by side within a row.
            For Each b In Bars.OrderBy(Function(x) x.DockRow)
                b.Manager = Me
                Dim strip = b.CreateStrip()
                ' Only Bottom keeps its side in this stub; Left, Right, None and Standalone bars
                ' all dock at the top, unlike DevExpress, which docks a bar at its own side or
                ' floats it.
                Dim dock = If(b.DockStyle = BarDockStyle.Bottom, DockStyle.Bottom, DockStyle.Top)
                Dim area = DockControls.FirstOrDefault(Function(d) d.Dock = dock)
                If area Is Nothing Then
                    strip.Dock = dock
                    Form.Controls.Add(strip)
                Else
                    area.Controls.Add(strip)
                    strip.BringToFront()
                    area.Height = Math.Max(area.Height, area.Controls.OfType(Of ToolStrip).Sum(Function(t) t.PreferredSize.Height))
                End If
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.Toolbar

    Public Enum ToolbarGlyphSize
        [Default]
        Small
        Large
    End Enum

End Namespace

Namespace DevExpress.XtraBars.Docking

    Public Enum DockingStyle
        Float
        Top
        Bottom
        Left
        Right
        Fill
    End Enum

    Public Enum DockVisibility
        Visible
        Hidden
        AutoHide
    End Enum

    ''' <summary>A dockable panel: a plain Panel docked at its side.</summary>
    Public Class DockPanel
        Inherits Panel
        Public Property ActiveChild As DockPanel
        Public Property FloatVertical As Boolean
        Public Property ID As Guid
        Public Property ImageIndex As Integer = -1
        Public Property OriginalSize As Size
        Public Property Tabbed As Boolean
        Public Property SavedDock As DockingStyle
        Public Property SavedIndex As Integer
        Public Property SavedParent As DockPanel
        Public Property FloatLocation As Point
        Public Property FloatSize As Size
        Public Property DockManager As DockManager
        Private _dock As DockingStyle = DockingStyle.Float
        Public Shadows Property Dock As DockingStyle
            Get
                Return _dock
            End Get
            Set(value As DockingStyle)
                _dock = value
                ' Float maps to an undocked panel inside its parent in this stub, unlike
                ' DevExpress, which shows a floating panel in a window of its own.
                MyBase.Dock = CType([Enum].Parse(GetType(System.Windows.Forms.DockStyle), If(value = DockingStyle.Float, "None", value.ToString())), System.Windows.Forms.DockStyle)
            End Set
        End Property
        Private _visibility As DockVisibility
        Public Property Visibility As DockVisibility
            Get
                Return _visibility
            End Get
            Set(value As DockVisibility)
                _visibility = value
                ' AutoHide counts as visible in this stub, so the panel stays fully shown, unlike
                ' DevExpress, which collapses an auto-hide panel to a tab at the form's edge.
                Visible = value <> DockVisibility.Hidden
            End Set
        End Property
    End Class

    Public Class DockPanelCollection
        Inherits ItemCollection(Of DockPanel)
    End Class

    Public Class DockManager
        Inherits Component
        Implements ISupportInitialize
        Public Property Form As Control
        Public ReadOnly Property RootPanels As New DockPanelCollection
        Public ReadOnly Property HiddenPanels As New DockPanelCollection
        Public ReadOnly Property TopZIndexControls As New List(Of String)
        Public Property Images As Object
        Public Property ImageStream As ImageCollectionStreamer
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
