' Stand-in for DevExpress.XtraEditors.Repository (editor settings objects), DevExpress.XtraEditors.Controls
' (editor buttons, item collections, event args) and DevExpress.XtraEditors.Mask. A repository item keeps its
' settings; when it belongs to an editor control, the settings that matter (items, buttons, password char,
' read-only, maximum) are passed on to that control.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Controls

    Public Enum BestFitMode
        None
        BestFit
        BestFitResizePopup
    End Enum

    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
        Flat
        HotFlat
        UltraFlat
        Style3D
        Office2003
    End Enum

    Public Enum ButtonPredefines
        Glyph
        Close
        Right
        Left
        Up
        Down
        OK
        Plus
        Minus
        Redo
        Undo
        Delete
        Ellipsis
        DropDown
        Combo
        SpinUp
        SpinDown
        SpinLeft
        SpinRight
        Search
        Clear
    End Enum

    Public Enum ColorText
        Native
        [Integer]
        WebColor
    End Enum

    Public Enum ResizeMode
        [Default]
        FrameResize
        LiveResize
    End Enum

    Public Enum ShowDropDown
        Never
        SingleClick
        DoubleClick
    End Enum

    Public Enum StyleIndeterminate
        Unchecked
        Checked
        Grayed
        Inactive
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Enum FilterButtonShowMode
        [Default]
        SmartTag
        Button
    End Enum

    Public Enum PopupCloseMode
        Normal
        Cancel
        Immediate
        CloseUpKey
        ButtonClick
    End Enum

    Public Class EditorButton
        Public Property Kind As ButtonPredefines = ButtonPredefines.Ellipsis
        Public Property Caption As String = ""
        Public Property Width As Integer = -1
        Public Property Enabled As Boolean = True
        Public Property Visible As Boolean = True
        Public Property IsLeft As Boolean
        Public Property ImageLocation As ImageLocation
        Public Property Image As Image
        Public Property Shortcut As KeyShortcut
        Public ReadOnly Property Appearance As New SerializableAppearanceObject
        Public Property ToolTip As String = ""
        Public Property Tag As Object
        Public Property SuperTip As SuperToolTip
        Public Property Index As Integer = -1
        Public Sub New()
        End Sub
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean,
                       isLeft As Boolean, imageLocation As ImageLocation, image As Image, shortcut As KeyShortcut,
                       appearance As AppearanceObject, toolTip As String, tag As Object, superTip As SuperToolTip,
                       enableImageTransparency As Boolean)
            Me.Kind = kind : Me.Caption = caption : Me.Width = width : Me.Enabled = enabled : Me.Visible = visible
            Me.IsLeft = isLeft : Me.ImageLocation = imageLocation : Me.Image = image : Me.Shortcut = shortcut
            If appearance IsNot Nothing Then Me.Appearance.Assign(appearance)
            Me.ToolTip = toolTip : Me.Tag = tag : Me.SuperTip = superTip
        End Sub
        ''' <summary>True for the button that opens a drop-down list.</summary>
        Public ReadOnly Property IsDropDown As Boolean
            Get
                Return Kind = ButtonPredefines.Combo OrElse Kind = ButtonPredefines.DropDown
            End Get
        End Property
        ''' <summary>The text a plain button shows for this editor button.</summary>
        Public Function DisplayText() As String
            If Caption <> "" Then Return Caption
            Select Case Kind
                Case ButtonPredefines.Delete, ButtonPredefines.Close, ButtonPredefines.Clear : Return "X"
                Case ButtonPredefines.Right : Return ">"
                Case ButtonPredefines.Left : Return "<"
                Case ButtonPredefines.Down, ButtonPredefines.DropDown, ButtonPredefines.Combo : Return "v"
                Case ButtonPredefines.Up : Return "^"
                Case ButtonPredefines.OK : Return "OK"
                Case ButtonPredefines.Plus : Return "+"
                Case ButtonPredefines.Minus : Return "-"
                Case Else : Return "..."
            End Select
        End Function
    End Class

    Public Class EditorButtonCollection
        Inherits System.Collections.ObjectModel.Collection(Of EditorButton)
        Public Event CollectionChanged As EventHandler
        ''' <summary>True while the collection holds only the editor's default button, which the designer's AddRange replaces.</summary>
        Friend DefaultOnly As Boolean
        Public Sub AddRange(buttons As IEnumerable(Of EditorButton))
            If DefaultOnly Then DefaultOnly = False : Clear()
            For Each b In buttons
                Add(b)
            Next
        End Sub
        Public ReadOnly Property VisibleCount As Integer
            Get
                Return Enumerable.Count(Me, Function(b) b.Visible)
            End Get
        End Property
        Protected Overrides Sub InsertItem(index As Integer, item As EditorButton)
            MyBase.InsertItem(index, item)
            Changed()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            Changed()
        End Sub
        Protected Overrides Sub SetItem(index As Integer, item As EditorButton)
            MyBase.SetItem(index, item)
            Changed()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Changed()
        End Sub
        Private Sub Changed()
            For i = 0 To Count - 1
                Item(i).Index = i
            Next
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>The items of a combo box; mirrored into the WinForms list of the control that owns them.</summary>
    Public Class ComboBoxItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of Object)
        Friend Target As IList
        Public Sub AddRange(items As IEnumerable)
            For Each i In items
                Add(i)
            Next
        End Sub
        ''' <summary>
        ''' Empty here: each Add, Insert, Remove, Set or Clear is copied into the attached WinForms
        ''' list at once. In DevExpress, BeginUpdate holds back change notifications until the
        ''' matching EndUpdate.
        ''' </summary>
        Public Sub BeginUpdate()
        End Sub
        Public Sub EndUpdate()
        End Sub
        Friend Sub Attach(list As IList)
            Target = list
            list.Clear()
            For Each i In Me
                list.Add(Shown(i))
            Next
        End Sub
        Private Shared Function Shown(item As Object) As Object
            Return If(item, "")
        End Function
        Protected Overrides Sub InsertItem(index As Integer, item As Object)
            MyBase.InsertItem(index, item)
            If Target IsNot Nothing Then Target.Insert(index, Shown(item))
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            If Target IsNot Nothing Then Target.RemoveAt(index)
        End Sub
        Protected Overrides Sub SetItem(index As Integer, item As Object)
            MyBase.SetItem(index, item)
            If Target IsNot Nothing Then Target(index) = Shown(item)
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            If Target IsNot Nothing Then Target.Clear()
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Button As EditorButton
        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub
    End Class

    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)

    Public Class CloseUpEventArgs
        Inherits EventArgs
        Public Property Value As Object
        Public Property AcceptValue As Boolean
        Public ReadOnly Property CloseMode As PopupCloseMode
        Public Sub New(value As Object, acceptValue As Boolean, Optional closeMode As PopupCloseMode = PopupCloseMode.Normal)
            Me.Value = value : Me.AcceptValue = acceptValue : Me.CloseMode = closeMode
        End Sub
    End Class

    Public Delegate Sub CloseUpEventHandler(sender As Object, e As CloseUpEventArgs)

    Public Class ClosedEventArgs
        Inherits EventArgs
        Public ReadOnly Property CloseMode As PopupCloseMode
        Public Sub New(closeMode As PopupCloseMode)
            Me.CloseMode = closeMode
        End Sub
    End Class

    Public Class ChangingEventArgs
        Inherits CancelEventArgs
        Public ReadOnly Property OldValue As Object
        Public Property NewValue As Object
        Public Sub New(oldValue As Object, newValue As Object)
            Me.OldValue = oldValue : Me.NewValue = newValue
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None
        DateTime
        DateTimeAdvancingCaret
        Numeric
        RegEx
        Regular
        Simple
        Custom
    End Enum

    Public Class MaskProperties
        Public Property EditMask As String = ""
        Public Property MaskType As MaskType
        Public Property ShowPlaceHolders As Boolean = True
        Public Property UseMaskAsDisplayFormat As Boolean
        Public Property IgnoreMaskBlank As Boolean = True
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Public Enum ScrollThumbStyle
        Rectangle
        ArrowDownRight
    End Enum

    ''' <summary>Settings of an editor; kept, and passed on to the editor control that owns them.</summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Friend OwnerEdit As Control
        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        Public Property AllowNullInput As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowFocused As Boolean = True
        Public Property BorderStyle As BorderStyles
        Public Property NullText As String = ""
        Public Property Tag As Object
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceReadOnly As New AppearanceObject
        Public ReadOnly Property AppearanceDisabled As New AppearanceObject
        Public ReadOnly Property AppearanceFocused As New AppearanceObject
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        Public Event EditValueChanged As EventHandler
        Public Event Leave As EventHandler
        Public Event Enter As EventHandler
        Public Event Click As EventHandler

        Private _readOnly As Boolean
        Public Overridable Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
                If TypeOf OwnerEdit Is TextBoxBase Then CType(OwnerEdit, TextBoxBase).ReadOnly = value
            End Set
        End Property

        ''' <summary>The owning editor's event raises this item's event too (sender: the editor).</summary>
        Friend Sub Bind(owner As Control)
            OwnerEdit = owner
            AddHandler owner.Leave, Sub(s, e) RaiseEvent Leave(s, e)
            AddHandler owner.Enter, Sub(s, e) RaiseEvent Enter(s, e)
            AddHandler owner.Click, Sub(s, e) RaiseEvent Click(s, e)
        End Sub
        Friend Sub RaiseEditValueChanged(sender As Object)
            RaiseEvent EditValueChanged(sender, EventArgs.Empty)
        End Sub
        ''' <summary>
        ''' BeginInit, EndInit, BeginUpdate and EndUpdate are all empty in this stub. Each setter
        ''' above passes its value to the owning control at once. In DevExpress, BeginUpdate holds
        ''' back change notifications until the matching EndUpdate, so a batch of settings takes
        ''' effect together.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Public Sub BeginUpdate()
        End Sub
        Public Sub EndUpdate()
        End Sub
    End Class

    Public Class RepositoryItemCollection
        Inherits ItemCollection(Of RepositoryItem)
    End Class

    Public Class PersistentRepository
        Inherits Component
        Public ReadOnly Property Items As New RepositoryItemCollection
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Public ReadOnly Property Mask As New Mask.MaskProperties
        Public Property CharacterCasing As CharacterCasing
        Private _passwordChar As Char
        Public Property PasswordChar As Char
            Get
                Return _passwordChar
            End Get
            Set(value As Char)
                _passwordChar = value
                If TypeOf OwnerEdit Is TextBox Then CType(OwnerEdit, TextBox).PasswordChar = value
            End Set
        End Property
        Private _maxLength As Integer
        Public Property MaxLength As Integer
            Get
                Return _maxLength
            End Get
            Set(value As Integer)
                _maxLength = value
                ' Values of 0 or less are only stored here, so the owning TextBoxBase keeps
                ' whatever limit it had before (setting 50 and then 0 leaves the limit at 50). In
                ' DevExpress, 0 means the editor has no length limit.
                If TypeOf OwnerEdit Is TextBoxBase AndAlso value > 0 Then CType(OwnerEdit, TextBoxBase).MaxLength = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit
        Public Property ScrollBars As ScrollBars = ScrollBars.Vertical
        Public Property WordWrap As Boolean = True
        Public Property AcceptsTab As Boolean
        Public Property AcceptsReturn As Boolean = True
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Public ReadOnly Property Buttons As New EditorButtonCollection
        Public Property TextEditStyle As TextEditStyles
        Public Property ActionButtonIndex As Integer
        Public Event ButtonClick As ButtonPressedEventHandler
        Public Event ButtonPressed As ButtonPressedEventHandler
        Public Sub New()
            Buttons.Add(New EditorButton)
            Buttons.DefaultOnly = True
        End Sub
        ''' <summary>Raises ButtonPressed and ButtonClick for one of the editor's buttons (sender: the editor).</summary>
        Public Sub RaiseButtonClick(e As ButtonPressedEventArgs)
            Dim sender As Object = If(OwnerEdit, CObj(Me))
            ' Both events are raised back to back from this one call, ButtonPressed first. In
            ' DevExpress, ButtonPressed comes when the button is pushed down and ButtonClick when
            ' the click completes. A handler that relies on time passing between the two sees none
            ' here.
            RaiseEvent ButtonPressed(sender, e)
            RaiseEvent ButtonClick(sender, e)
        End Sub
    End Class

    Public Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit
        Public Property PopupFormSize As Size
        Public Property PopupFormMinSize As Size
        Public Property PopupResizeMode As ResizeMode
        Public Property ShowPopupCloseButton As Boolean = True
        Public Event QueryPopUp As CancelEventHandler
        Public Event QueryCloseUp As CancelEventHandler
        Public Event CloseUp As CloseUpEventHandler
        Public Event Popup As EventHandler
        Public Sub New()
            Buttons(0).Kind = ButtonPredefines.Combo
        End Sub
        Friend Sub RaiseQueryPopUp(sender As Object, e As CancelEventArgs)
            RaiseEvent QueryPopUp(sender, e)
        End Sub
        Friend Sub RaiseQueryCloseUp(sender As Object, e As CancelEventArgs)
            RaiseEvent QueryCloseUp(sender, e)
        End Sub
        Friend Sub RaiseCloseUp(sender As Object, e As CloseUpEventArgs)
            RaiseEvent CloseUp(sender, e)
        End Sub
        Friend Sub RaisePopup(sender As Object)
            RaiseEvent Popup(sender, EventArgs.Empty)
        End Sub
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemPopupBase
        Public ReadOnly Property Items As New ComboBoxItemCollection
        Public Property AutoComplete As Boolean = True
        Public Property BestFitWidth As Integer
        Public Property HighlightedItemStyle As HighlightStyle
        Public Property ImmediatePopup As Boolean
        Public Property ShowDropDown As ShowDropDown = ShowDropDown.SingleClick
        Public Property Sorted As Boolean
        Public Property CaseSensitiveSearch As Boolean
        Public Event SelectedIndexChanged As EventHandler
        Public Event SelectedValueChanged As EventHandler
        Private _dropDownRows As Integer = 7
        Public Property DropDownRows As Integer
            Get
                Return _dropDownRows
            End Get
            Set(value As Integer)
                _dropDownRows = value
                ' The owning ComboBox gets at most 100 rows, because WinForms MaxDropDownItems
                ' accepts only 1 to 100 and throws otherwise. For example, 150 becomes 100. A
                ' value of 0 or less is stored but leaves the control's previous row count in
                ' place.
                If TypeOf OwnerEdit Is ComboBox AndAlso value > 0 Then CType(OwnerEdit, ComboBox).MaxDropDownItems = Math.Min(value, 100)
            End Set
        End Property
        Friend Sub RaiseSelectedIndexChanged(sender As Object)
            RaiseEvent SelectedIndexChanged(sender, EventArgs.Empty)
        End Sub
        Friend Sub RaiseSelectedValueChanged(sender As Object)
            RaiseEvent SelectedValueChanged(sender, EventArgs.Empty)
        End Sub
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemPopupBase
        Public Property NullDate As Object
        Public Property MinValue As Date
        Public Property MaxValue As Date
        Public ReadOnly Property VistaTimeProperties As New RepositoryItemButtonEdit
        Public Property VistaDisplayMode As DefaultBoolean
        Public Property VistaEditTime As DefaultBoolean
    End Class

    Public Class RepositoryItemMemoExEdit
        Inherits RepositoryItemPopupBase
        Public Property AcceptsTab As Boolean
        Public Property AcceptsReturn As Boolean = True
        Public Property ScrollBars As ScrollBars = ScrollBars.Both
        Public Property ShowIcon As Boolean = True
        Public Property WordWrap As Boolean = True
        Public Sub New()
            Buttons(0).Kind = ButtonPredefines.DropDown
        End Sub
    End Class

    Public Class RepositoryItemColorEdit
        Inherits RepositoryItemPopupBase
        Public Property ColorAlignment As HorzAlignment
        Public Property ColorText As ColorText
        Public Property ShowWebColors As Boolean = True
        Public Property ShowSystemColors As Boolean = True
        Public Property ShowCustomColors As Boolean = True
        Public Property StoreColorAsInteger As Boolean
    End Class

    Public Class RepositoryItemGridLookUpEdit
        Inherits RepositoryItemPopupBase
        Public Property BestFitMode As BestFitMode
        Public Property DisplayMember As String = ""
        Public Property ValueMember As String = ""
        Public Property DataSource As Object
        ''' <summary>The grid view of the drop-down (an XtraGrid GridView).</summary>
        Public Property View As Object
        Public Property PopupFilterMode As Integer
    End Class

    Public Class RepositoryItemSearchLookUpEdit
        Inherits RepositoryItemGridLookUpEdit
    End Class

    Public Class RepositoryItemHyperLinkEdit
        Inherits RepositoryItemButtonEdit
        Public Property SingleClick As Boolean
        Public Property Caption As String = ""
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Public Property NullStyle As StyleIndeterminate
        Public Property ValueChecked As Object = True
        Public Property ValueUnchecked As Object = False
        Private _caption As String = ""
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                If OwnerEdit IsNot Nothing Then OwnerEdit.Text = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem
        Public Property InitialImage As Image
        Public Property ErrorImage As Image
        Public Property PictureAlignment As ContentAlignment = ContentAlignment.MiddleCenter
        Public Property ShowMenu As Boolean = True
        Private _sizeMode As PictureSizeMode
        Public Property SizeMode As PictureSizeMode
            Get
                Return _sizeMode
            End Get
            Set(value As PictureSizeMode)
                _sizeMode = value
                ' Only three WinForms modes are used. Clip maps to Normal and Stretch to
                ' StretchImage. Squeeze, StretchHorizontal and StretchVertical all fall through to
                ' Zoom, so the image always scales with its aspect ratio kept. In DevExpress,
                ' Squeeze shrinks only an image larger than the editor, and the Horizontal and
                ' Vertical modes stretch along one axis.
                If TypeOf OwnerEdit Is PictureBox Then CType(OwnerEdit, PictureBox).SizeMode = If(value = PictureSizeMode.Clip, PictureBoxSizeMode.Normal, If(value = PictureSizeMode.Stretch, PictureBoxSizeMode.StretchImage, PictureBoxSizeMode.Zoom))
            End Set
        End Property
    End Class

    Public Enum PictureSizeMode
        Clip
        Stretch
        Zoom
        Squeeze
        StretchHorizontal
        StretchVertical
    End Enum

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem
        Public Property Minimum As Integer
        Public Property [Step] As Integer = 10
        Public Property ShowTitle As Boolean
        Private _maximum As Integer = 100
        Public Property Maximum As Integer
            Get
                Return _maximum
            End Get
            Set(value As Integer)
                _maximum = value
                ' Only Maximum reaches the owning ProgressBar. Minimum and Step are only stored,
                ' so the control keeps its own values for them, whereas a DevExpress progress bar
                ' applies all three.
                If TypeOf OwnerEdit Is ProgressBar Then CType(OwnerEdit, ProgressBar).Maximum = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemZoomTrackBar
        Inherits RepositoryItem
        Public Property Alignment As VertAlignment
        Public Property Maximum As Integer = 10
        Public Property Minimum As Integer
        Public Property ScrollThumbStyle As ScrollThumbStyle
    End Class

End Namespace
