' Builds one dashboard tab page from a stored tab name. DisplayTab creates an XtraTabPage holding
' a fill-docked scrollable area, names both from TabName, adds the page to the given tab control
' and puts that control on the Dashboard form.
Imports DevExpress.XtraTab
Imports DevExpress.XtraEditors


Public Class DashboardTab

    Private _tabPage As XtraTabPage
    Private _Scrollable As DevExpress.XtraEditors.XtraScrollableControl
    Private mTabName As String
    Private mSort As Integer

    ''' <summary>
    ''' TabName must be set before this call, because the page's name and caption are read from it
    ''' now. Each call creates a fresh page.
    ''' </summary>
    Public Sub DisplayTab(ByVal tab As XtraTabControl)

        'create a new tab
        _tabPage = New XtraTabPage
        _Scrollable = New XtraScrollableControl

        With _Scrollable
            .Name = "scr" & mTabName
            .Dock = Windows.Forms.DockStyle.Fill
        End With

        With _tabPage
            .Name = "tab" & mTabName
            .Text = mTabName
            .Controls.Add(_Scrollable)
        End With

        'add the new tab
        tab.TabPages.AddRange(New XtraTabPage() {_tabPage})

        'add the control to the form
        Dashboard.Controls.Add(tab)

    End Sub

    Public Property TabName() As String
        Get
            TabName = mTabName
        End Get
        Set(ByVal Value As String)
            If mTabName = Value Then Exit Property
            mTabName = Value
        End Set
    End Property

    Public Property Sort() As Integer
        Get
            Sort = mSort
        End Get
        Set(ByVal Value As Integer)
            If mSort = Value Then Exit Property
            mSort = Value
        End Set
    End Property

End Class
