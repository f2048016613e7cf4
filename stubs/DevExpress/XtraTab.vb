' Stand-in for DevExpress.XtraTab: a WinForms TabControl whose pages can be hidden (PageVisible) and moved.
' TabPages holds every page in order; the TabControl underneath shows the visible ones.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraTab

    Public Enum TabHeaderLocation
        Top
        Bottom
        Left
        Right
    End Enum

    Public Enum TabButtonShowMode
        [Default]
        Always
        Never
        WhenNeeded
    End Enum

    Public Class XtraTabPage
        Inherits TabPage
        Friend Owner As XtraTabControl
        Public ReadOnly Property Appearance As New PageAppearance
        ''' <summary>
        ''' Image, SuperTip and TabPageWidth are only stored in this stub and never reach the drawn
        ''' tab, unlike DevExpress, which shows the image and the tooltip on the page's header and
        ''' sizes the header by the width.
        ''' </summary>
        Public Property Image As Image
        Public Property SuperTip As SuperToolTip
        Public Property TabPageWidth As Integer
        Private _pageVisible As Boolean = True
        Public Property PageVisible As Boolean
            Get
                Return _pageVisible
            End Get
            Set(value As Boolean)
                _pageVisible = value
                If Owner IsNot Nothing Then Owner.ShowPages()
            End Set
        End Property
        Public Property PageEnabled As Boolean
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
        Public ReadOnly Property TabControl As XtraTabControl
            Get
                Return Owner
            End Get
        End Property
    End Class

    Public Class PageAppearance
        Public ReadOnly Property Header As New AppearanceObject
        Public ReadOnly Property HeaderActive As New AppearanceObject
        Public ReadOnly Property PageClient As New AppearanceObject
    End Class

    Public Class XtraTabPageCollection
        Inherits System.Collections.ObjectModel.Collection(Of XtraTabPage)
        Private ReadOnly owner As XtraTabControl
        Friend Sub New(owner As XtraTabControl)
            Me.owner = owner
        End Sub
        Public Sub AddRange(pages As IEnumerable(Of XtraTabPage))
            For Each p In pages
                Items.Add(p)
                p.Owner = owner
            Next
            owner.ShowPages()
        End Sub
        Public Overloads Function Add(text As String) As XtraTabPage
            Dim p As New XtraTabPage With {.Text = text}
            Add(p)
            Return p
        End Function
        ''' <summary>Moves a page to a new position.</summary>
        Public Sub Move(newPosition As Integer, page As XtraTabPage)
            Items.Remove(page)
            Items.Insert(Math.Min(Math.Max(newPosition, 0), Count), page)
            owner.ShowPages()
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As XtraTabPage)
            MyBase.InsertItem(index, item)
            item.Owner = owner
            owner.ShowPages()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            Dim p = Me(index)
            MyBase.RemoveItem(index)
            p.Owner = Nothing
            owner.ShowPages()
        End Sub
        Protected Overrides Sub SetItem(index As Integer, item As XtraTabPage)
            Me(index).Owner = Nothing
            MyBase.SetItem(index, item)
            item.Owner = owner
            owner.ShowPages()
        End Sub
        Protected Overrides Sub ClearItems()
            For Each p In Me
                p.Owner = Nothing
            Next
            MyBase.ClearItems()
            owner.ShowPages()
        End Sub
    End Class

    Public Class TabPageChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property PrevPage As XtraTabPage
        Public ReadOnly Property Page As XtraTabPage
        Public Sub New(prevPage As XtraTabPage, page As XtraTabPage)
            Me.PrevPage = prevPage
            Me.Page = page
        End Sub
    End Class

    Public Delegate Sub TabPageChangedEventHandler(sender As Object, e As TabPageChangedEventArgs)

    Public Class TabPageCancelEventArgs
        Inherits CancelEventArgs
        Public ReadOnly Property Page As XtraTabPage
        Public Sub New(page As XtraTabPage)
            Me.Page = page
        End Sub
    End Class

    Public Delegate Sub TabPageCancelEventHandler(sender As Object, e As TabPageCancelEventArgs)

    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize
        Private ReadOnly _pages As XtraTabPageCollection
        Private showing As Boolean
        Private lastPage As XtraTabPage
        Public Event SelectedPageChanged As TabPageChangedEventHandler
        Public Event SelectedPageChanging As TabPageCancelEventHandler
        ''' <summary>
        ''' CloseButtonClick is never raised in this stub, unlike DevExpress, which raises it when a
        ''' page's close button is clicked.
        ''' </summary>
        Public Event CloseButtonClick As EventHandler
        ''' <summary>
        ''' ShowTabHeader, HeaderLocation, ClosePageButtonShowMode, HeaderButtonsShowMode and
        ''' BorderStyle are only stored in this stub and nothing reads them, so the headers keep the
        ''' WinForms TabControl's place and look, unlike DevExpress, where these settings hide, move
        ''' or restyle the headers.
        ''' </summary>
        Public Property ShowTabHeader As DefaultBoolean = DefaultBoolean.Default
        Public Property HeaderLocation As TabHeaderLocation
        Public Property ClosePageButtonShowMode As Integer
        Public Property HeaderButtonsShowMode As TabButtonShowMode
        Public Property BorderStyle As XtraEditors.Controls.BorderStyles
        Public ReadOnly Property AppearancePage As New PageAppearance
        Public Shadows ReadOnly Property Appearance As New AppearanceObject
        Public Sub New()
            _pages = New XtraTabPageCollection(Me)
        End Sub
        Public Shadows ReadOnly Property TabPages As XtraTabPageCollection
            Get
                Return _pages
            End Get
        End Property
        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                If value IsNot Nothing AndAlso MyBase.TabPages.Contains(value) Then SelectedTab = value
            End Set
        End Property
        Public Property SelectedTabPageIndex As Integer
            Get
                Return _pages.IndexOf(SelectedTabPage)
            End Get
            Set(value As Integer)
                If value >= 0 AndAlso value < _pages.Count Then SelectedTabPage = _pages(value)
            End Set
        End Property
        ''' <summary>Shows the visible pages, in the order of TabPages, keeping the selected one.</summary>
        Friend Sub ShowPages()
            Dim wanted = _pages.Where(Function(p) p.PageVisible).ToList()
            Dim shown = MyBase.TabPages.Cast(Of TabPage).ToList()
            If shown.SequenceEqual(wanted.Cast(Of TabPage)()) Then Return
            Dim selected = SelectedTabPage
            showing = True
            Try
                SuspendLayout()
                ' Page by page (Mono's TabControl paints a stale tab after Clear while a page's child is active).
                For Each p In shown.Where(Function(x) Not wanted.Contains(x))
                    MyBase.TabPages.Remove(p)
                Next
                For i = 0 To wanted.Count - 1
                    If i < MyBase.TabPages.Count AndAlso MyBase.TabPages(i) Is wanted(i) Then Continue For
                    If MyBase.TabPages.Contains(wanted(i)) Then MyBase.TabPages.Remove(wanted(i))
                    MyBase.TabPages.Insert(i, wanted(i))
                Next
                If selected IsNot Nothing AndAlso wanted.Contains(selected) Then SelectedTab = selected
                If selected IsNot SelectedTab AndAlso TabCount > 1 Then ' Mono leaves a page inserted in the selected place hidden: selected again
                    Dim si = SelectedIndex
                    SelectedIndex = If(si = 0, 1, 0) : SelectedIndex = si
                End If
                ResumeLayout()
            Finally
                showing = False
            End Try
            If SelectedTabPage IsNot lastPage Then OnSelectedIndexChanged(EventArgs.Empty)
        End Sub
        Protected Overrides Sub OnSelecting(e As TabControlCancelEventArgs)
            MyBase.OnSelecting(e)
            If showing OrElse e.Cancel Then Return
            Dim c As New TabPageCancelEventArgs(TryCast(e.TabPage, XtraTabPage))
            RaiseEvent SelectedPageChanging(Me, c)
            e.Cancel = c.Cancel
        End Sub
        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            If showing Then Return
            MyBase.OnSelectedIndexChanged(e)
            Dim page = SelectedTabPage
            If page Is lastPage Then Return
            Dim prev = lastPage
            lastPage = page
            RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(prev, page))
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
