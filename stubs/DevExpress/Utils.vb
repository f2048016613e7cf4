' Stand-in for DevExpress.Utils and DevExpress.Utils.Menu (appearance, tool tips, wait dialog, menus):
' plain classes; appearance settings are kept and do nothing.
Imports System.ComponentModel

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum

    Public Enum HKeyPrefix
        [Default]
        None
        Show
        Hide
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum VertAlignment
        [Default]
        Top
        Center
        Bottom
    End Enum

    Public Enum Trimming
        [Default]
        None
        Character
        Word
        EllipsisCharacter
        EllipsisWord
        EllipsisPath
    End Enum

    Public Enum WordWrap
        [Default]
        Wrap
        NoWrap
    End Enum

    Public Enum ToolTipType
        [Default]
        Standard
        SuperTip
    End Enum

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseImage As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
        Public Property VAlignment As VertAlignment
        Public Property WordWrap As WordWrap
        Public Property Trimming As Trimming
        Public Property HotkeyPrefix As HKeyPrefix
    End Class

    Public Class AppearanceObject
        Public Property BackColor As Color = Color.Empty
        Public Property BackColor2 As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property Font As Font
        Public Property FontStyleDelta As FontStyle
        Public Property Image As Image
        Public Property GradientMode As Drawing2D.LinearGradientMode
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
        ''' <summary>
        ''' Copies only the colours, font and image in this stub; FontStyleDelta, GradientMode,
        ''' Options and TextOptions stay as they were, unlike DevExpress, whose Assign copies the
        ''' whole appearance.
        ''' </summary>
        Public Sub Assign(source As AppearanceObject)
            BackColor = source.BackColor : BackColor2 = source.BackColor2 : ForeColor = source.ForeColor
            BorderColor = source.BorderColor : Font = source.Font : Image = source.Image
        End Sub
        ''' <summary>Shows the set font and colours on a control.</summary>
        Public Sub ApplyTo(c As Control)
            If Font IsNot Nothing Then c.Font = Font
            If FontStyleDelta <> FontStyle.Regular Then c.Font = New Font(c.Font, c.Font.Style Or FontStyleDelta)
            If Not ForeColor.IsEmpty Then c.ForeColor = ForeColor
            If Not BackColor.IsEmpty Then c.BackColor = BackColor
        End Sub
        ''' <summary>
        ''' Clears only BackColor, ForeColor and Font in this stub, unlike DevExpress, where Reset
        ''' returns every appearance setting and option to its default.
        ''' </summary>
        Public Sub Reset()
            BackColor = Color.Empty : ForeColor = Color.Empty : Font = Nothing
        End Sub
    End Class

    Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

    Public Class FormatInfo
        Public Property FormatString As String = ""
        Public Property FormatType As FormatType
    End Class

    Public Class KeyShortcut
        Public ReadOnly Property Key As Keys
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub
    End Class

    Public Class ImageCollectionStreamer
    End Class

    ' Tool tips: kept as data; a SuperToolTip shows as its text in a plain ToolTip where one is used.
    Public MustInherit Class BaseToolTipItem
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property Image As Image
        Public Property LeftIndent As Integer
        Public Overridable Property Text As String = ""
    End Class

    Public Class ToolTipItem
        Inherits BaseToolTipItem
    End Class

    Public Class ToolTipTitleItem
        Inherits BaseToolTipItem
    End Class

    Public Class ToolTipSeparatorItem
        Inherits BaseToolTipItem
    End Class

    Public Class SuperToolTip
        Public ReadOnly Property Items As New List(Of BaseToolTipItem)
        Public Property DistanceBetweenItems As Integer
        Public Property FixedTooltipWidth As Boolean
        Public Property MaxWidth As Integer
        Public Overrides Function ToString() As String
            Return String.Join(vbCrLf, Items.Where(Function(i) i.Text <> "").Select(Function(i) i.Text))
        End Function
    End Class

    Public Class ToolTipControllerShowEventArgs
        Inherits EventArgs
        Public Property SuperTip As SuperToolTip
        Public Property ToolTipType As ToolTipType
        Public Property ToolTip As String
    End Class

    Public Class ToolTipController
        Inherits Component
        Private ReadOnly tip As New ToolTip
        Private shownOn As IWin32Window
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        ''' <summary>
        ''' In this stub the hint shows only over the application's active form, 12 pixels right of
        ''' and below the point, and shows nothing when no form is active; a SuperTip appears as
        ''' plain lines of its item texts. DevExpress shows the hint at the given screen point and
        ''' draws a SuperTip with its titles, images and separators.
        ''' </summary>
        Public Sub ShowHint(args As ToolTipControllerShowEventArgs, location As Point)
            Dim text = If(args.SuperTip IsNot Nothing, args.SuperTip.ToString(), args.ToolTip)
            Dim f = Form.ActiveForm
            If f Is Nothing OrElse String.IsNullOrEmpty(text) Then Return
            shownOn = f
            tip.Show(text, f, f.PointToClient(location + New Size(12, 12)))
        End Sub
        Public Sub HideHint()
            If shownOn IsNot Nothing Then tip.Hide(shownOn)
            shownOn = Nothing
        End Sub
    End Class

    ''' <summary>A small plain window with a caption and a title, shown until Close.</summary>
    Public Class WaitDialogForm
        Inherits Form
        Public Sub New(caption As String, title As String, size As Size)
            Text = title
            FormBorderStyle = FormBorderStyle.FixedDialog
            ControlBox = False
            ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterScreen
            ClientSize = size
            Controls.Add(New Label With {.Text = caption, .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter})
            Show()
            Refresh()
        End Sub
        Public Sub New(caption As String, title As String)
            Me.New(caption, title, New Size(260, 50))
        End Sub
        Public Sub New(caption As String)
            Me.New(caption, "Loading Data. Please Wait.")
        End Sub
        Public Sub SetCaption(caption As String)
            Controls(0).Text = caption
            Refresh()
        End Sub
    End Class

End Namespace

Namespace DevExpress.Utils.Menu

    Public Class DXMenuItem
        Public Event Click As EventHandler
        Public Property Caption As String
        Public Property BeginGroup As Boolean
        Public Property Enabled As Boolean = True
        Public Property Visible As Boolean = True
        Public Property Image As Image
        Public Property Tag As Object
        Public Property Shortcut As Shortcut
        Public Sub New()
        End Sub
        Public Sub New(caption As String)
            Me.Caption = caption
        End Sub
        Public Sub New(caption As String, click As EventHandler)
            Me.Caption = caption
            If click IsNot Nothing Then AddHandler Me.Click, click
        End Sub
        Public Sub New(caption As String, click As EventHandler, image As Image)
            Me.New(caption, click)
            Me.Image = image
        End Sub
        Public Overridable Sub OnClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
        ''' <summary>The WinForms menu item that shows this item.</summary>
        Friend Overridable Function CreateToolStripItem() As ToolStripItem
            Dim t As New ToolStripMenuItem(Caption, Image, Sub(s, e) OnClick())
            t.Enabled = Enabled
            t.Visible = Visible
            Return t
        End Function
    End Class

    Public Class DXMenuItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of DXMenuItem)
    End Class

    Public Class DXMenuCheckItem
        Inherits DXMenuItem
        Public Property Checked As Boolean
        Public Sub New()
        End Sub
        Public Sub New(caption As String, check As Boolean)
            MyBase.New(caption)
            Checked = check
        End Sub
        Public Sub New(caption As String, check As Boolean, image As Image, click As EventHandler)
            MyBase.New(caption, click, image)
            Checked = check
        End Sub
        Public Overrides Sub OnClick()
            Checked = Not Checked
            MyBase.OnClick()
        End Sub
        Friend Overrides Function CreateToolStripItem() As ToolStripItem
            Dim t = CType(MyBase.CreateToolStripItem(), ToolStripMenuItem)
            t.Checked = Checked
            Return t
        End Function
    End Class

    Public Class DXSubMenuItem
        Inherits DXMenuItem
        Public ReadOnly Property Items As New DXMenuItemCollection
        Public Sub New()
        End Sub
        Public Sub New(caption As String)
            MyBase.New(caption)
        End Sub
        Friend Overrides Function CreateToolStripItem() As ToolStripItem
            Dim t = CType(MyBase.CreateToolStripItem(), ToolStripMenuItem)
            AddItems(t.DropDownItems, Items)
            Return t
        End Function
        Friend Shared Sub AddItems(target As ToolStripItemCollection, items As IEnumerable(Of DXMenuItem))
            For Each i In items
                If i.BeginGroup AndAlso target.Count > 0 Then target.Add(New ToolStripSeparator)
                target.Add(i.CreateToolStripItem())
            Next
        End Sub
    End Class

    ''' <summary>A popup menu: shown as a ContextMenuStrip of its items.</summary>
    Public Class DXPopupMenu
        Inherits DXSubMenuItem
        Public Sub New()
        End Sub
        Public Sub ShowPopup(control As Control, pos As Point)
            Dim m As New ContextMenuStrip
            AddItems(m.Items, Items)
            m.Show(control, pos)
        End Sub
    End Class

End Namespace

''' <summary>The collections the designers fill with AddRange.</summary>
Public Class ItemCollection(Of T)
    Inherits System.Collections.ObjectModel.Collection(Of T)
    Public Sub AddRange(items As IEnumerable(Of T))
        For Each i In items
            Add(i)
        Next
    End Sub
End Class
