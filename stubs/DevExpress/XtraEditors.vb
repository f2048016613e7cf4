' Stand-in for DevExpress.XtraEditors: the editors are the nearest WinForms controls, with DevExpress's
' EditValue, Properties and events on top.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Enum HighlightStyle
        [Default]
        Standard
        Skinned
    End Enum

    Public Enum ImageLocation
        [Default]
        TopCenter
        TopLeft
        TopRight
        MiddleCenter
        MiddleLeft
        MiddleRight
        BottomCenter
        BottomLeft
        BottomRight
    End Enum

    Public Enum LabelAutoSizeMode
        [Default]
        None
        Horizontal
        Vertical
    End Enum

    Public Class XtraForm
        Inherits Form
        Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel(Me)
        Public Property BackgroundImageLayoutStore As ImageLayout
            Get
                Return BackgroundImageLayout
            End Get
            Set(value As ImageLayout)
                BackgroundImageLayout = value
            End Set
        End Property
        Public Property BackgroundImageStore As Image
            Get
                Return BackgroundImage
            End Get
            Set(value As Image)
                BackgroundImage = value
            End Set
        End Property
        Public Property AllowFormSkin As Boolean = True
    End Class

    Public NotInheritable Class XtraMessageBox
        Public Shared Function Show(text As String) As DialogResult
            Return MessageBox.Show(text)
        End Function
        Public Shared Function Show(text As String, caption As String) As DialogResult
            Return MessageBox.Show(text, caption)
        End Function
        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons) As DialogResult
            Return MessageBox.Show(text, caption, buttons)
        End Function
        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
        Public Shared Function Show(owner As IWin32Window, text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(owner, text, caption, buttons, icon)
        End Function
    End Class

    Public Class SimpleButton
        Inherits Button
        Public Property ImageLocation As ImageLocation
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property SuperTip As SuperToolTip
        Public Property ButtonStyle As BorderStyles
        Public Property AllowFocus As Boolean = True
        Public Sub New()
            TextImageRelation = TextImageRelation.ImageBeforeText
        End Sub
    End Class

    Public Class LabelControl
        Inherits Label
        Implements ISupportInitialize
        Public ReadOnly Property Appearance As New AppearanceObject
        Private _autoSizeMode As LabelAutoSizeMode
        ' Default and Horizontal fit the label to its text, as a LabelControl does.
        Public Shadows Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return _autoSizeMode
            End Get
            Set(value As LabelAutoSizeMode)
                _autoSizeMode = value
                AutoSize = (value = LabelAutoSizeMode.Default OrElse value = LabelAutoSizeMode.Horizontal)
            End Set
        End Property
        Public Sub New()
            AutoSize = True
        End Sub
        Public Shadows Property BorderStyle As BorderStyles
        Public Property LineVisible As Boolean
        Public Property SuperTip As SuperToolTip
        Public Property AllowHtmlString As Boolean
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            Appearance.ApplyTo(Me)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class TextEdit
        Inherits TextBox
        Private ReadOnly _properties As RepositoryItemTextEdit
        Private _lastText As String = ""
        Public Event EditValueChanged As EventHandler
        Public Event EditValueChanging As ChangingEventHandler
        Public Property MenuManager As Object
        Public Property SuperTip As SuperToolTip
        Public Sub New()
            _properties = CreateProperties()
            _properties.Bind(Me)
        End Sub
        Protected Overridable Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemTextEdit
        End Function
        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return _properties
            End Get
        End Property
        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                Text = Convert.ToString(If(TypeOf value Is DBNull, "", value))
            End Set
        End Property
        Public Property OldEditValue As Object
        Public ReadOnly Property IsModified As Boolean
            Get
                Return Modified
            End Get
        End Property
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            OldEditValue = _lastText
            _lastText = Text
            MyBase.OnTextChanged(e)
            RaiseEvent EditValueChanged(Me, e)
            _properties.RaiseEditValueChanged(Me)
        End Sub
    End Class

    Public Delegate Sub ChangingEventHandler(sender As Object, e As ChangingEventArgs)

    Public Class MemoEdit
        Inherits TextEdit
        Public Sub New()
            Multiline = True
            ScrollBars = ScrollBars.Vertical
            AcceptsReturn = True
        End Sub
        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemMemoEdit
        End Function
        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemMemoEdit)
            End Get
        End Property
    End Class

    ''' <summary>A text box whose button opens a bigger multi-line box below it (the pop-up).</summary>
    Public Class MemoExEdit
        Inherits TextEdit
        Private popup As Form
        Private WithEvents popupText As TextBox
        Public Event QueryPopUp As CancelEventHandler
        Public Event QueryCloseUp As CancelEventHandler
        Public Event CloseUp As CloseUpEventHandler
        Public Event ButtonPressed As ButtonPressedEventHandler
        Public Event ButtonClick As ButtonPressedEventHandler
        Private ReadOnly dropButton As New Button With {.Image = TextImage("..."), .Dock = DockStyle.Right, .Width = 20, .TabStop = False, .Cursor = Cursors.Default, .FlatStyle = FlatStyle.Flat}
        Public Sub New()
            Controls.Add(dropButton)
            AddHandler dropButton.Click, Sub(s, e) Properties.RaiseButtonClick(New ButtonPressedEventArgs(Properties.Buttons(0)))
            AddHandler Properties.ButtonPressed, Sub(s, e) RaiseEvent ButtonPressed(s, e)
            AddHandler Properties.ButtonClick, Sub(s, e) RaiseEvent ButtonClick(s, e)
        End Sub
        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemMemoExEdit
        End Function
        Public Shadows ReadOnly Property Properties As RepositoryItemMemoExEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemMemoExEdit)
            End Get
        End Property
        Public ReadOnly Property IsPopupOpen As Boolean
            Get
                Return popup IsNot Nothing
            End Get
        End Property
        Public Sub ShowPopup()
            If popup IsNot Nothing Then Return
            Dim q As New CancelEventArgs
            RaiseEvent QueryPopUp(Me, q)
            Properties.RaiseQueryPopUp(Me, q)
            If q.Cancel Then Return
            Dim size = Properties.PopupFormSize
            If size.Width <= 0 OrElse size.Height <= 0 Then size = New Size(Math.Max(Width, 200), 200)
            popup = New Form With {.FormBorderStyle = FormBorderStyle.SizableToolWindow, .ShowInTaskbar = False,
                .StartPosition = FormStartPosition.Manual, .Location = PointToScreen(New Point(0, Height)), .Size = size,
                .Owner = FindForm(), .ControlBox = False}
            popupText = New TextBox With {.Multiline = True, .Dock = DockStyle.Fill, .Text = Text, .AcceptsReturn = True,
                .AcceptsTab = Properties.AcceptsTab, .ScrollBars = Properties.ScrollBars, .WordWrap = Properties.WordWrap}
            Dim bar As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 30, .FlowDirection = FlowDirection.RightToLeft}
            Dim cancel As New Button With {.Text = "Cancel"}
            Dim ok As New Button With {.Text = "OK"}
            AddHandler ok.Click, Sub(s, e) ClosePopup(True)
            AddHandler cancel.Click, Sub(s, e) ClosePopup(False)
            bar.Controls.AddRange(New Control() {cancel, ok})
            popup.Controls.Add(popupText)
            popup.Controls.Add(bar)
            Properties.RaisePopup(Me)
            popup.Show()
            popupText.Focus()
        End Sub
        Public Sub ClosePopup(accept As Boolean)
            If popup Is Nothing Then Return
            Dim q As New CancelEventArgs
            RaiseEvent QueryCloseUp(Me, q)
            Properties.RaiseQueryCloseUp(Me, q)
            If q.Cancel Then Return
            Dim c As New CloseUpEventArgs(popupText.Text, accept)
            RaiseEvent CloseUp(Me, c)
            Properties.RaiseCloseUp(Me, c)
            Dim p = popup
            popup = Nothing
            p.Close()
            If c.AcceptValue Then EditValue = c.Value
        End Sub
        Public Sub ClosePopup()
            ClosePopup(True)
        End Sub
    End Class

    ''' <summary>A combo box; Properties.Items are its list, EditValue its value, the editor buttons other than
    ''' the drop-down arrow are small buttons inside its right edge that raise ButtonClick.</summary>
    Public Class ComboBoxEdit
        Inherits ComboBox
        Private ReadOnly _properties As RepositoryItemComboBox
        Private _editValue As Object
        Private ReadOnly extraButtons As New List(Of Button)
        Public Event EditValueChanged As EventHandler
        Public Event EditValueChanging As ChangingEventHandler
        Public Event QueryPopUp As CancelEventHandler
        Public Event QueryCloseUp As CancelEventHandler
        Public Event CloseUp As CloseUpEventHandler
        Public Event Closed As ClosedEventHandler
        Public Event ButtonClick As ButtonPressedEventHandler
        Public Event ButtonPressed As ButtonPressedEventHandler
        Public Property BorderStyle As BorderStyles
        Public Property SuperTip As SuperToolTip
        Public Property MenuManager As Object
        Public Sub New()
            _properties = CreateProperties()
            _properties.Bind(Me)
            _properties.Items.Attach(Items)
            AddHandler _properties.Buttons.CollectionChanged, Sub(s, e) ShowButtons()
            AddHandler _properties.ButtonClick, Sub(s, e) RaiseEvent ButtonClick(s, e)
            AddHandler _properties.ButtonPressed, Sub(s, e) RaiseEvent ButtonPressed(s, e)
            MaxDropDownItems = 7
        End Sub
        Protected Overridable Function CreateProperties() As RepositoryItemComboBox
            Return New RepositoryItemComboBox
        End Function
        Public ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return _properties
            End Get
        End Property
        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                Text = Convert.ToString(If(TypeOf value Is DBNull, "", value))
                SetEditValue(value)
            End Set
        End Property
        Public Property OldEditValue As Object
        Public ReadOnly Property IsPopupOpen As Boolean
            Get
                Return DroppedDown
            End Get
        End Property
        Public Sub ShowPopup()
            DroppedDown = True
        End Sub
        Public Sub ClosePopup()
            DroppedDown = False
        End Sub
        Private Sub SetEditValue(value As Object)
            If Object.Equals(value, _editValue) Then Return
            OldEditValue = _editValue
            _editValue = value
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            _properties.RaiseEditValueChanged(Me)
        End Sub
        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            If quiet Then Return
            If SelectedIndex >= 0 AndAlso SelectedIndex < _properties.Items.Count Then SetEditValue(_properties.Items(SelectedIndex))
            MyBase.OnSelectedIndexChanged(e)
            _properties.RaiseSelectedIndexChanged(Me)
        End Sub
        Protected Overrides Sub OnSelectedValueChanged(e As EventArgs)
            If quiet Then Return
            ' Mono raises this before SelectedIndexChanged: the edit value (and OldEditValue) must be new already.
            If SelectedIndex >= 0 AndAlso SelectedIndex < _properties.Items.Count Then SetEditValue(_properties.Items(SelectedIndex))
            MyBase.OnSelectedValueChanged(e)
            _properties.RaiseSelectedValueChanged(Me)
        End Sub
        Private quiet As Boolean
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If quiet Then Return
            If SelectedIndex >= 0 AndAlso SelectedIndex < _properties.Items.Count AndAlso Text <> Convert.ToString(_properties.Items(SelectedIndex)) Then
                ' A text that is no item leaves no item selected, so choosing the former item again is a change.
                Dim t = Text, ss = SelectionStart
                quiet = True
                SelectedIndex = -1
                Text = t
                SelectionStart = ss
                quiet = False
            End If
            If SelectedIndex < 0 OrElse SelectedIndex >= _properties.Items.Count OrElse
               Text <> Convert.ToString(_properties.Items(SelectedIndex)) Then SetEditValue(Text)
            MyBase.OnTextChanged(e)
        End Sub
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            ' An edit value that is an item is the selected item (Mono would select it on drop-down, as a change).
            If SelectedIndex < 0 AndAlso FindStringExact(Text) >= 0 Then
                quiet = True
                SelectedIndex = FindStringExact(Text)
                quiet = False
            End If
            ' The list is as wide as its longest item, also under a glyph-only editor.
            DropDownWidth = Math.Max(Width, Items.Cast(Of Object).Select(Function(i) TextRenderer.MeasureText(GetItemText(i), Font).Width + 25).DefaultIfEmpty(0).Max())
            MyBase.OnMouseDown(e)
        End Sub
        Protected Overrides Sub OnDropDown(e As EventArgs)
            Dim q As New CancelEventArgs
            Dim wasEmpty = Items.Count = 0
            RaiseEvent QueryPopUp(Me, q)
            _properties.RaiseQueryPopUp(Me, q)
            If q.Cancel Then
                BeginInvoke(New MethodInvoker(Sub() DroppedDown = False))
                Return
            End If
            ' Mono opens no list for an empty combo: one filled by QueryPopUp is opened again.
            If wasEmpty AndAlso Items.Count > 0 Then BeginInvoke(New MethodInvoker(Sub() DroppedDown = True))
            MyBase.OnDropDown(e)
            _properties.RaisePopup(Me)
        End Sub
        Protected Overrides Sub OnDropDownClosed(e As EventArgs)
            MyBase.OnDropDownClosed(e)
            Dim c As New CloseUpEventArgs(_editValue, True)
            RaiseEvent CloseUp(Me, c)
            _properties.RaiseCloseUp(Me, c)
            RaiseEvent Closed(Me, New ClosedEventArgs(PopupCloseMode.Normal))
        End Sub
        ''' <summary>Mono's combo shows its text box again as it takes it off a hidden combo, and the text box then loops
        ''' forever placing its caret when its text area is under 3 pixels wide (a 20-pixel glyph combo): hide it first.</summary>
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                Dim t As Control = TryCast(GetType(ComboBox).GetField("textbox_ctrl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(Me), Control)
                If t IsNot Nothing Then t.Visible = False
            End If
            MyBase.Dispose(disposing)
        End Sub
        ''' <summary>One small button per editor button that is not the drop-down arrow.</summary>
        Private Sub ShowButtons()
            For Each b In extraButtons
                Controls.Remove(b)
                b.Dispose()
            Next
            extraButtons.Clear()
            Dim right = Width - SystemInformation.VerticalScrollBarWidth - 2
            For Each eb In _properties.Buttons.Where(Function(x) x.Visible AndAlso Not x.IsDropDown).Reverse()
                Dim btn As New Button With {.Image = If(eb.Image, TextImage(eb.DisplayText())), .Width = 22, .Height = Math.Max(Height - 4, 14),
                    .Top = 2, .Left = right - 22, .Anchor = AnchorStyles.Top Or AnchorStyles.Right, .TabStop = False,
                    .FlatStyle = FlatStyle.Flat, .Padding = Padding.Empty, .Enabled = eb.Enabled, .Cursor = Cursors.Default}
                btn.FlatAppearance.BorderSize = 0
                right -= 22
                Dim target = eb
                AddHandler btn.Click, Sub(s, e) _properties.RaiseButtonClick(New ButtonPressedEventArgs(target))
                extraButtons.Add(btn)
                Controls.Add(btn)
                btn.BringToFront()
            Next
        End Sub
    End Class

    Public Module EditorImages
        ''' <summary>A small image of a short text (a button's label).</summary>
        Public Function TextImage(text As String) As Image
            Dim b As New Bitmap(18, 13)
            Using g = Graphics.FromImage(b), f As New Font(FontFamily.GenericSansSerif, 7, FontStyle.Bold)
                g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
                g.DrawString(text, f, Brushes.Black, New RectangleF(0, 0, 18, 13), New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center})
            End Using
            Return b
        End Function
    End Module

    Public Delegate Sub ClosedEventHandler(sender As Object, e As ClosedEventArgs)

    ''' <summary>A date picker; EditValue is the date or Nothing when empty.</summary>
    Public Class DateEdit
        Inherits DateTimePicker
        Private ReadOnly _properties As New RepositoryItemDateEdit
        Private _isNull As Boolean
        Public Event EditValueChanged As EventHandler
        Public Event QueryPopUp As CancelEventHandler
        Public Event ButtonClick As ButtonPressedEventHandler
        Public Property MenuManager As Object
        Public Property OldEditValue As Object
        Public Property SuperTip As SuperToolTip
        Public Sub New()
            _properties.Bind(Me)
            Format = DateTimePickerFormat.Short
            ' Mono's picker raises DropDown without OnDropDown and never CloseUp: its calendar's hiding stands for it.
            Dim cal As MonthCalendar = TryCast(GetType(DateTimePicker).GetField("month_calendar", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(Me), MonthCalendar)
            If cal IsNot Nothing Then
                AddHandler DropDown, Sub()
                                         OldEditValue = EditValue
                                         RaiseEvent QueryPopUp(Me, New CancelEventArgs)
                                     End Sub
                AddHandler cal.VisibleChanged, Sub()
                                                   If Not cal.Visible Then OnCloseUp(EventArgs.Empty)
                                               End Sub
            End If
        End Sub
        Public ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return _properties
            End Get
        End Property
        Public Property EditValue As Object
            Get
                If _isNull Then Return Nothing
                Return Value
            End Get
            Set(v As Object)
                Dim d As Date
                OldEditValue = EditValue
                If v Is Nothing OrElse TypeOf v Is DBNull OrElse (TypeOf v Is String AndAlso Not Date.TryParse(CStr(v), d)) Then
                    _isNull = True
                    Format = DateTimePickerFormat.Custom
                    CustomFormat = " "
                    RaiseEvent EditValueChanged(Me, EventArgs.Empty)
                Else
                    _isNull = False
                    Format = DateTimePickerFormat.Short
                    Value = If(TypeOf v Is Date, CDate(v), d)
                End If
            End Set
        End Property
        Public Property DateTime As Date
            Get
                Return If(_isNull, Date.MinValue, Value)
            End Get
            Set(v As Date)
                EditValue = v
            End Set
        End Property
        Protected Overrides Sub OnValueChanged(e As EventArgs)
            _isNull = False
            Format = DateTimePickerFormat.Short
            MyBase.OnValueChanged(e)
            RaiseEvent EditValueChanged(Me, e)
            _properties.RaiseEditValueChanged(Me)
        End Sub
        Protected Overrides Sub OnDropDown(e As EventArgs)
            OldEditValue = EditValue
            RaiseEvent QueryPopUp(Me, New CancelEventArgs)
            MyBase.OnDropDown(e)
        End Sub
        ' The calendar closed: Closed follows, with OldEditValue the value it opened on.
        Public Event Closed As EventHandler
        Protected Overrides Sub OnCloseUp(e As EventArgs)
            MyBase.OnCloseUp(e)
            RaiseEvent Closed(Me, e)
        End Sub
    End Class

    Public Class CheckEdit
        Inherits CheckBox
        Private ReadOnly _properties As New RepositoryItemCheckEdit
        Public Event EditValueChanged As EventHandler
        Public Property MenuManager As Object
        Public Property SuperTip As SuperToolTip
        Public Sub New()
            _properties.Bind(Me)
        End Sub
        Public ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return _properties
            End Get
        End Property
        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(value As Object)
                Checked = value IsNot Nothing AndAlso Not TypeOf value Is DBNull AndAlso CBool(value)
            End Set
        End Property
        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            MyBase.OnCheckedChanged(e)
            RaiseEvent EditValueChanged(Me, e)
            _properties.RaiseEditValueChanged(Me)
        End Sub
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceCaption As New AppearanceObject
        Public Property ShowCaption As Boolean = True
        Public Property BorderStyle As BorderStyles
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Shadows Property BorderStyle As BorderStyles
        Public Property ContentImage As Image
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XtraScrollableControl
        Inherits Panel
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Sub New()
            AutoScroll = True
        End Sub
    End Class

    Public Class PictureEdit
        Inherits PictureBox
        Implements ISupportInitialize
        Private ReadOnly _properties As New RepositoryItemPictureEdit
        Public Event EditValueChanged As EventHandler
        Public Property MenuManager As Object
        Public Sub New()
            _properties.Bind(Me)
            SizeMode = PictureBoxSizeMode.CenterImage
        End Sub
        Public ReadOnly Property Properties As RepositoryItemPictureEdit
            Get
                Return _properties
            End Get
        End Property
        ''' <summary>An Image, or the bytes of one.</summary>
        Public Property EditValue As Object
            Get
                Return Image
            End Get
            Set(value As Object)
                If TypeOf value Is Byte() Then
                    Image = Image.FromStream(New IO.MemoryStream(CType(value, Byte())))
                Else
                    Image = TryCast(value, Image)
                End If
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ListBoxControl
        Inherits ListBox
        Implements ISupportInitialize
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property MenuManager As Object
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A link; clicking it opens its text (or the set link) with the shell.</summary>
    Public Class HyperLinkEdit
        Inherits LinkLabel
        Private ReadOnly _properties As New RepositoryItemHyperLinkEdit
        Public Event OpenLink As EventHandler(Of OpenLinkEventArgs)
        Public Sub New()
            _properties.Bind(Me)
        End Sub
        Public ReadOnly Property Properties As RepositoryItemHyperLinkEdit
            Get
                Return _properties
            End Get
        End Property
        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                Text = Convert.ToString(value)
            End Set
        End Property
        Protected Overrides Sub OnLinkClicked(e As LinkLabelLinkClickedEventArgs)
            MyBase.OnLinkClicked(e)
            Dim o As New OpenLinkEventArgs(EditValue)
            RaiseEvent OpenLink(Me, o)
            If Not o.Handled AndAlso Convert.ToString(o.EditValue) Like "*://*" Then Process.Start(Convert.ToString(o.EditValue))
        End Sub
    End Class

    Public Class OpenLinkEventArgs
        Inherits EventArgs
        Public Property EditValue As Object
        Public Property Handled As Boolean
        Public Sub New(value As Object)
            EditValue = value
        End Sub
    End Class

    Public Class ProgressBarControl
        Inherits ProgressBar
        Private ReadOnly _properties As New RepositoryItemProgressBar
        Public Sub New()
            _properties.Bind(Me)
        End Sub
        Public ReadOnly Property Properties As RepositoryItemProgressBar
            Get
                Return _properties
            End Get
        End Property
        Public Property Position As Integer
            Get
                Return Value
            End Get
            Set(v As Integer)
                Value = Math.Max(Minimum, Math.Min(Maximum, v))
            End Set
        End Property
        Public Function CalcBestSize() As Size
            Return Size
        End Function
        Public Property EditValue As Object
            Get
                Return Value
            End Get
            Set(v As Object)
                Position = CInt(v)
            End Set
        End Property
    End Class

    ''' <summary>One side of a SplitContainerControl: the WinForms splitter panel underneath.</summary>
    Public Class SplitGroupPanel
        Private ReadOnly panel As SplitterPanel
        Friend Sub New(panel As SplitterPanel)
            Me.panel = panel
        End Sub
        Public ReadOnly Property Controls As Control.ControlCollection
            Get
                Return panel.Controls
            End Get
        End Property
        Public Property Text As String
        Public Property BorderStyle As BorderStyles
        Public Property Name As String
        Public Property Width As Integer
            Get
                Return panel.Width
            End Get
            Set(value As Integer)
                panel.Width = value
            End Set
        End Property
        Public Property Height As Integer
            Get
                Return panel.Height
            End Get
            Set(value As Integer)
                panel.Height = value
            End Set
        End Property
        Public Sub SuspendLayout()
            panel.SuspendLayout()
        End Sub
        Public Sub ResumeLayout(performLayout As Boolean)
            panel.ResumeLayout(performLayout)
        End Sub
    End Class

    Public Class SplitContainerControl
        Inherits SplitContainer
        Implements ISupportInitialize
        Public Shadows Property BorderStyle As BorderStyles
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Shadows ReadOnly Property Panel1 As SplitGroupPanel
        Public Shadows ReadOnly Property Panel2 As SplitGroupPanel
        Public Sub New()
            Panel1 = New SplitGroupPanel(MyBase.Panel1)
            Panel2 = New SplitGroupPanel(MyBase.Panel2)
        End Sub
        ''' <summary>True: the two panels side by side.</summary>
        Public Property Horizontal As Boolean
            Get
                Return Orientation = Orientation.Vertical
            End Get
            Set(value As Boolean)
                Orientation = If(value, Orientation.Vertical, Orientation.Horizontal)
            End Set
        End Property
        Public Property SplitterPosition As Integer
            Get
                Return SplitterDistance
            End Get
            Set(value As Integer)
                Try
                    If value > 0 Then SplitterDistance = value
                Catch ex As Exception
                End Try
            End Set
        End Property
        Private Sub BeginInitX() Implements ISupportInitialize.BeginInit
        End Sub
        Private Sub EndInitX() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
