' Stand-in for DevExpress.XtraGrid (GridControl, summaries, format conditions), .Localization and .Menu.
' A GridControl shows its MainView's visible columns and its DataSource's rows in a DataGridView, with a
' group strip on top and filter and footer (summary) strips below.
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Namespace DevExpress.XtraGrid

    Public Enum FormatConditionEnum
        None
        Equal
        NotEqual
        Between
        NotBetween
        Less
        Greater
        GreaterOrEqual
        LessOrEqual
        Expression
    End Enum

    Public Class GridSummaryItem
        Public Property SummaryType As SummaryItemType = SummaryItemType.None
        Public Property FieldName As String = ""
        Public Property DisplayFormat As String = ""
        Public Property Tag As Object
        Public Sub New()
        End Sub
        Public Sub New(summaryType As SummaryItemType, fieldName As String, displayFormat As String)
            Me.SummaryType = summaryType
            Me.FieldName = If(fieldName, "")
            Me.DisplayFormat = If(displayFormat, "")
        End Sub
        ''' <summary>The value formatted by DisplayFormat (a composite format such as "{0:#,###}").</summary>
        Public Function GetDisplayText(value As Object) As String
            If value Is Nothing Then Return ""
            Try
                Return String.Format(If(DisplayFormat = "", "{0}", DisplayFormat), value)
            Catch ex As FormatException
                Return value.ToString()
            End Try
        End Function
    End Class

    Public Class GridColumnSummaryItem
        Inherits GridSummaryItem
        Public Sub New()
        End Sub
        Public Sub New(summaryType As SummaryItemType)
            Me.SummaryType = summaryType
        End Sub
        Public Sub New(summaryType As SummaryItemType, fieldName As String, displayFormat As String)
            MyBase.New(summaryType, fieldName, displayFormat)
        End Sub
    End Class

    Public Class GridGroupSummaryItem
        Inherits GridSummaryItem
        Public Property ShowInGroupColumnFooter As GridColumn
        Public Sub New()
        End Sub
        Public Sub New(summaryType As SummaryItemType, fieldName As String, showInColumn As GridColumn, displayFormat As String)
            MyBase.New(summaryType, fieldName, displayFormat)
            ShowInGroupColumnFooter = showInColumn
        End Sub
    End Class

    Public Class GridSummaryItemCollection
        Inherits ItemCollection(Of GridSummaryItem)
    End Class

    Public Class GridColumnSummaryItemCollection
        Inherits GridSummaryItemCollection
    End Class

    Public Class GridGroupSummaryItemCollection
        Inherits GridSummaryItemCollection
    End Class

    ''' <summary>A rule that colours a cell (or its row) when the column's value meets the condition.</summary>
    Public Class StyleFormatCondition
        Public Property Condition As FormatConditionEnum
        Public Property Column As GridColumn
        Public Property Value1 As Object
        Public Property Value2 As Object
        Public Property Expression As String = ""
        Public Property ApplyToRow As Boolean
        Public Property Enabled As Boolean = True
        Public Property Tag As Object
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Sub New()
        End Sub
        Public Sub New(condition As FormatConditionEnum, column As GridColumn, tag As Object, value1 As Object, Optional value2 As Object = Nothing)
            Me.Condition = condition : Me.Column = column : Me.Tag = tag : Me.Value1 = value1 : Me.Value2 = value2
        End Sub

        ''' <summary>Whether the row meets the condition (Expression rules are evaluated by the view).</summary>
        Friend Function Matches(value As Object) As Boolean
            If value Is Nothing OrElse IsDBNull(value) Then Return False
            Select Case Condition
                Case FormatConditionEnum.Equal : Return Compare(value, Value1) = 0
                Case FormatConditionEnum.NotEqual : Return Compare(value, Value1) <> 0
                Case FormatConditionEnum.Greater : Return Compare(value, Value1) > 0
                Case FormatConditionEnum.GreaterOrEqual : Return Compare(value, Value1) >= 0
                Case FormatConditionEnum.Less : Return Compare(value, Value1) < 0
                Case FormatConditionEnum.LessOrEqual : Return Compare(value, Value1) <= 0
                Case FormatConditionEnum.Between : Return Compare(value, Value1) >= 0 AndAlso Compare(value, Value2) <= 0
                Case FormatConditionEnum.NotBetween : Return Compare(value, Value1) < 0 OrElse Compare(value, Value2) > 0
            End Select
            Return False
        End Function

        ''' <summary>Compares as numbers, then as dates, else as text (case-insensitive).</summary>
        Friend Shared Function Compare(a As Object, b As Object) As Integer
            If b Is Nothing OrElse IsDBNull(b) Then b = ""
            If IsNumeric(a) AndAlso IsNumeric(b) AndAlso Not TypeOf a Is Boolean Then Return CDbl(a).CompareTo(CDbl(b))
            If TypeOf a Is Date AndAlso IsDate(b) Then Return CDate(a).CompareTo(CDate(b))
            Return String.Compare(Convert.ToString(a), Convert.ToString(b), StringComparison.OrdinalIgnoreCase)
        End Function
    End Class

    Public Class StyleFormatConditionCollection
        Inherits ItemCollection(Of StyleFormatCondition)
        Friend Property View As ColumnView
        Protected Overrides Sub InsertItem(index As Integer, item As StyleFormatCondition)
            MyBase.InsertItem(index, item)
            If View IsNot Nothing Then View.RefreshData()
        End Sub
    End Class

    Public Class EmbeddedNavigator
        Public Property ButtonStyle As XtraEditors.Controls.BorderStyles
    End Class

    Public Class ViewCollection
        Inherits System.Collections.ObjectModel.Collection(Of BaseView)
        Public Sub AddRange(views As BaseView())
            For Each v In views
                If Not Contains(v) Then Add(v)
            Next
        End Sub
    End Class

    Public Class GridRepositoryItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of XtraEditors.Repository.RepositoryItem)
        Public Sub AddRange(items As XtraEditors.Repository.RepositoryItem())
            For Each i In items
                Add(i)
            Next
        End Sub
        ''' <summary>Adds a new editor of the named kind ("TextEdit", ...).</summary>
        Public Overloads Function Add(editorName As String) As XtraEditors.Repository.RepositoryItem
            Dim t = GetType(XtraEditors.Repository.RepositoryItem).Assembly.GetType("DevExpress.XtraEditors.Repository.RepositoryItem" & editorName)
            Dim r = CType(Activator.CreateInstance(If(t, GetType(XtraEditors.Repository.RepositoryItemTextEdit))), XtraEditors.Repository.RepositoryItem)
            Add(r)
            Return r
        End Function
    End Class

    ''' <summary>The grid's in-cell editor as event sender: Parent = the grid, EditValue = the cell's value.</summary>
    Public Class GridCellEditor
        Inherits Control
        Public Property EditValue As Object
        Public Property OldEditValue As Object
        Public Overrides Property Text As String
            Get
                Return Convert.ToString(EditValue)
            End Get
            Set(value As String)
                EditValue = value
            End Set
        End Property
    End Class

    ''' <summary>The grid control: hosts its views' display (a DataGridView) and holds the data source.</summary>
    Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize, DevExpress.XtraPrinting.IPrintable

        Public Const InvalidRowHandle As Integer = Integer.MinValue
        Public Const NewItemRowHandle As Integer = Integer.MinValue + 1

        Private _dataSource As Object
        Private _mainView As BaseView
        Friend ReadOnly Grid As New DataGridView
        Friend ReadOnly GroupStrip As New Label
        Friend ReadOnly FilterStrip As New Label
        Friend ReadOnly FooterStrip As New Panel
        Friend ReadOnly NewRowStrip As New Label With {.Text = "  Click here to add a new row", .Height = 20, .Visible = False, .TextAlign = ContentAlignment.MiddleLeft, .BackColor = SystemColors.Window, .BorderStyle = BorderStyle.FixedSingle}
        Friend ReadOnly Editor As New GridCellEditor With {.Visible = False}

        Public ReadOnly Property ViewCollection As New ViewCollection
        Public ReadOnly Property RepositoryItems As New GridRepositoryItemCollection
        Public ReadOnly Property EmbeddedNavigator As New EmbeddedNavigator
        Public Property MenuManager As Object
        ''' <summary>
        ''' Only stored in this stub, and nothing here reads it to show a navigator. In DevExpress,
        ''' True displays the embedded navigator along the grid's bottom edge.
        ''' </summary>
        Public Property UseEmbeddedNavigator As Boolean
        Public Property LookAndFeel As Object

        Public Sub New()
            ' No focus container (nor is DevExpress's grid): else Mono focuses the grid after Enter, over a handler's refusal that moved the focus.
            SetStyle(ControlStyles.ContainerControl, False)
            Grid.Dock = DockStyle.Fill
            Grid.AutoGenerateColumns = False
            Grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Grid.MultiSelect = False
            Grid.BackgroundColor = SystemColors.Window
            Grid.BorderStyle = BorderStyle.None
            Grid.AllowUserToAddRows = False
            Grid.AllowUserToDeleteRows = False
            Grid.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            GroupStrip.Dock = DockStyle.Top
            GroupStrip.Height = 20
            GroupStrip.Visible = False
            GroupStrip.TextAlign = ContentAlignment.MiddleLeft
            GroupStrip.BackColor = SystemColors.ControlDark
            GroupStrip.ForeColor = SystemColors.ControlLightLight
            FilterStrip.Dock = DockStyle.Bottom
            FilterStrip.Height = 18
            FilterStrip.Visible = False
            FilterStrip.TextAlign = ContentAlignment.MiddleLeft
            FooterStrip.Dock = DockStyle.Bottom
            FooterStrip.Height = 20
            FooterStrip.Visible = False
            Controls.Add(Grid)
            Controls.Add(GroupStrip)
            Controls.Add(FilterStrip)
            Controls.Add(FooterStrip)
            Controls.Add(NewRowStrip)
            Controls.Add(Editor)
            Size = New Size(400, 200)
            AddHandler Grid.CellFormatting, Sub(s, e) If View() IsNot Nothing Then View.OnCellFormatting(e)
            AddHandler Grid.CurrentCellChanged, Sub(s, e) If View() IsNot Nothing Then View.OnCurrentCellChanged()
            AddHandler Grid.CellMouseClick, Sub(s, e) If View() IsNot Nothing Then View.OnCellMouseClick(e)
            AddHandler Grid.ColumnHeaderMouseClick, Sub(s, e) If View() IsNot Nothing Then View.OnHeaderClick(e)
            AddHandler Grid.MouseUp, Sub(s, e) If View() IsNot Nothing Then View.OnGridMouseUp(e)
            AddHandler Grid.MouseMove, Sub(s, e) If View() IsNot Nothing Then View.OnGridMouseMove(e)
            AddHandler Grid.Click, Sub(s, e) If View() IsNot Nothing Then View.OnGridClick(e, False)
            ' A click whose Enter handler moved the focus away (a refusal) leaves the grid no mouse capture, else every later click comes back to it.
            AddHandler Grid.MouseDown, Sub(s, e) If Not Grid.ContainsFocus Then Grid.Capture = False
            ' After Mono's own double-click handling, which reads the grid afterwards: the program's handler may close its form.
            AddHandler Grid.DoubleClick, Sub(s, e) Grid.BeginInvoke(New MethodInvoker(Sub() If View() IsNot Nothing Then View.OnGridClick(e, True)))
            AddHandler Grid.CellBeginEdit, Sub(s, e) If View() IsNot Nothing Then View.OnCellBeginEdit(e)
            AddHandler Grid.CellValueChanged, Sub(s, e) If View() IsNot Nothing Then View.OnGridCellValueChanged(e)
            AddHandler Grid.RowsAdded, Sub(s, e) If View() IsNot Nothing Then View.OnDataChanged()
            AddHandler Grid.UserAddedRow, Sub(s, e) If View() IsNot Nothing Then View.OnUserAddedRow(e)
            AddHandler Grid.ColumnWidthChanged, Sub(s, e) If View() IsNot Nothing Then View.OnColumnResized(e)
            AddHandler Grid.ColumnDisplayIndexChanged, Sub(s, e) If View() IsNot Nothing Then View.OnColumnMoved()
            AddHandler Grid.EditingControlShowing, Sub(s, e) If View() IsNot Nothing Then View.OnEditingControlShowing(e)
            AddHandler Grid.CellPainting, Sub(s, e) If View() IsNot Nothing Then View.OnCellPainting(e)
            AddHandler Grid.DataError, Sub(s, e) e.ThrowException = False
            AddHandler Grid.Scroll, Sub(s, e) FooterStrip.Invalidate()
            AddHandler FooterStrip.Paint, Sub(s, e) If View() IsNot Nothing Then View.PaintFooter(e.Graphics)
            AddHandler GroupStrip.Click, Sub(s, e) If View() IsNot Nothing Then View.ShowGroupChooser()
            AddHandler NewRowStrip.Click, Sub(s, e) If View() IsNot Nothing Then View.AddNewRowAndEdit()
            ' A click on the blank area below the rows, where the new-item row would be, does the same (the strip may be clipped).
            AddHandler Grid.MouseClick, Sub(s, e) If View() IsNot Nothing AndAlso NewRowStrip.Visible AndAlso Grid.HitTest(e.X, e.Y).Type = DataGridViewHitTestType.None AndAlso e.Y > Grid.ColumnHeadersHeight Then View.AddNewRowAndEdit()
            AddHandler Leave, Sub(s, e) If View() IsNot Nothing Then View.UpdateCurrentRow()
            AddHandler FilterStrip.Click, Sub(s, e) If View() IsNot Nothing Then View.ActiveFilterString = ""
        End Sub

        Private Function View() As GridView
            Return TryCast(_mainView, GridView)
        End Function

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                For Each v In ViewCollection
                    v.RefreshData()
                Next
                ' Rebound at once: a handler of Enter may set it while the grid is taking a click.
                If View() IsNot Nothing AndAlso IsHandleCreated Then View.SyncDisplay()
            End Set
        End Property

        Public Property DataMember As String = ""

        Public Property MainView As BaseView
            Get
                Return _mainView
            End Get
            Set(value As BaseView)
                If _mainView Is value Then Return
                _mainView = value
                If value Is Nothing Then Return
                If Not ViewCollection.Contains(value) Then ViewCollection.Add(value)
                value.GridControl = Me
                value.LayoutChanged()
            End Set
        End Property

        ''' <summary>
        ''' Always the main view in this stub. In DevExpress it is the view that has the focus,
        ''' which in a master-detail grid can be a detail view.
        ''' </summary>
        Public ReadOnly Property FocusedView As BaseView
            Get
                Return _mainView
            End Get
        End Property

        Public ReadOnly Property DefaultView As BaseView
            Get
                Return _mainView
            End Get
        End Property

        Public ReadOnly Property Views As ViewCollection
            Get
                Return ViewCollection
            End Get
        End Property

        Friend Sub AttachView(v As BaseView)
            If Not ViewCollection.Contains(v) Then ViewCollection.Add(v)
            If _mainView Is Nothing Then MainView = v Else v.LayoutChanged()
        End Sub

        Public Sub RefreshDataSource()
            For Each v In ViewCollection
                v.RefreshData()
            Next
        End Sub

        ''' <summary>
        ''' This stub leaves BeginInit empty, so settings made before EndInit take effect at once,
        ''' and EndInit only lays out the main view again. DevExpress's grid holds back such updates
        ''' until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _mainView IsNot Nothing Then _mainView.LayoutChanged()
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            If View() IsNot Nothing Then View.SyncDisplay()
        End Sub

        ' Mono raises Enter again when the cell editor is removed while the grid keeps the focus; it is
        ' raised only when the focus comes from outside (PanelSetting rebinds its grids on Enter).
        Private _entered As Boolean

        Protected Overrides Sub OnEnter(e As EventArgs)
            If _entered Then Return
            _entered = True
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            _entered = False
            MyBase.OnLeave(e)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Partial Public Class RepositoryItem
        ''' <summary>The editor kind, e.g. "TextEdit", "HyperLinkEdit" (added by the grid part).</summary>
        Public ReadOnly Property EditorTypeName As String
            Get
                Return Me.GetType().Name.Replace("RepositoryItem", "")
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Localization

    Public Enum GridStringId
        MenuColumnSortAscending
        MenuColumnSortDescending
        MenuColumnClearSorting
        MenuColumnGroup
        MenuColumnUnGroup
        MenuColumnGroupBox
        MenuColumnShowGroupBox
        MenuColumnColumnCustomization
        MenuColumnBestFit
        MenuColumnBestFitAllColumns
        MenuColumnFilterEditor
        MenuColumnClearFilter
        MenuColumnShowFindPanel
        MenuColumnAutoFilterRow
        MenuGroupPanelClearGrouping
    End Enum

    ''' <summary>English captions of the grid's own menu items.</summary>
    Public Class GridLocalizer
        Public Shared Property Active As New GridLocalizer

        Public Overridable Function GetLocalizedString(id As GridStringId) As String
            Select Case id
                Case GridStringId.MenuColumnSortAscending : Return "Sort Ascending"
                Case GridStringId.MenuColumnSortDescending : Return "Sort Descending"
                Case GridStringId.MenuColumnClearSorting : Return "Clear Sorting"
                Case GridStringId.MenuColumnGroup : Return "Group By This Column"
                Case GridStringId.MenuColumnUnGroup : Return "UnGroup"
                Case GridStringId.MenuColumnGroupBox : Return "Group By Box"
                Case GridStringId.MenuColumnShowGroupBox : Return "Show Group By Box"
                Case GridStringId.MenuColumnColumnCustomization : Return "Column Chooser"
                Case GridStringId.MenuColumnBestFit : Return "Best Fit"
                Case GridStringId.MenuColumnBestFitAllColumns : Return "Best Fit (all columns)"
                Case GridStringId.MenuColumnFilterEditor : Return "Filter Editor..."
                Case GridStringId.MenuColumnClearFilter : Return "Clear Filter"
                Case GridStringId.MenuColumnShowFindPanel : Return "Show Find Panel"
                Case GridStringId.MenuColumnAutoFilterRow : Return "Show Auto Filter Row"
                Case GridStringId.MenuGroupPanelClearGrouping : Return "Clear Grouping"
            End Select
            Return id.ToString()
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Menu

    ''' <summary>A grid popup menu; subclasses fill Items in CreateItems and handle OnMenuItemClick.</summary>
    Public Class GridViewMenu
        Inherits DXPopupMenu

        Public ReadOnly Property View As GridView
        Public Property HitInfo As GridHitInfo
        Public Event ItemClick As EventHandler

        Public Sub New(view As GridView)
            Me.View = view
        End Sub

        Public Sub Init(hitInfo As GridHitInfo)
            Me.HitInfo = hitInfo
            CreateItems()
        End Sub

        Protected Overridable Sub CreateItems()
        End Sub

        Protected Function CreateMenuItem(caption As String, image As Image, tag As Object, enabled As Boolean, Optional beginGroup As Boolean = False) As DXMenuItem
            Dim item As New DXMenuItem(caption, AddressOf OnMenuItemClick, image)
            item.Tag = tag
            item.Enabled = enabled
            item.BeginGroup = beginGroup
            Return item
        End Function

        Protected Overridable Sub OnMenuItemClick(sender As Object, e As EventArgs)
            RaiseClickEvent(sender, e)
        End Sub

        ''' <summary>Raises ItemClick; True when a subscriber is attached (it then handles the click).</summary>
        Protected Function RaiseClickEvent(sender As Object, e As EventArgs) As Boolean
            If ItemClickEvent Is Nothing Then Return False
            RaiseEvent ItemClick(sender, If(e, EventArgs.Empty))
            Return True
        End Function

        Public Sub Show(pt As Point)
            If Items.Count = 0 Then CreateItems()
            If View IsNot Nothing AndAlso View.GridControl IsNot Nothing Then ShowPopup(View.GridControl.Grid, pt)
        End Sub
    End Class

    ''' <summary>The column header menu: sort, group, best fit, filter.</summary>
    Public Class GridViewColumnMenu
        Inherits GridViewMenu

        Public ReadOnly Property Column As GridColumn

        Public Sub New(view As GridView)
            MyBase.New(view)
        End Sub

        Public Sub New(view As GridView, column As GridColumn)
            MyBase.New(view)
            Me.Column = column
        End Sub

        Private Sub AddItem(id As GridStringId, Optional enabled As Boolean = True, Optional beginGroup As Boolean = False)
            Items.Add(CreateMenuItem(GridLocalizer.Active.GetLocalizedString(id), Nothing, id, enabled, beginGroup))
        End Sub

        Protected Overrides Sub CreateItems()
            Items.Clear()
            Dim sortable = View.OptionsCustomization.AllowSort AndAlso Column IsNot Nothing
            AddItem(GridStringId.MenuColumnSortAscending, sortable)
            AddItem(GridStringId.MenuColumnSortDescending, sortable)
            AddItem(GridStringId.MenuColumnClearSorting, sortable AndAlso Column.SortOrder <> ColumnSortOrder.None)
            AddItem(GridStringId.MenuColumnGroup, Column IsNot Nothing, True)
            AddItem(GridStringId.MenuColumnShowGroupBox)
            AddItem(GridStringId.MenuColumnGroupBox)
            AddItem(GridStringId.MenuColumnBestFit, Column IsNot Nothing, True)
            AddItem(GridStringId.MenuColumnBestFitAllColumns)
            AddItem(GridStringId.MenuColumnFilterEditor, View.OptionsCustomization.AllowFilter AndAlso View.OptionsFilter.AllowFilterEditor, True)
            AddItem(GridStringId.MenuColumnClearFilter, View.ActiveFilterString <> "")
        End Sub

        Protected Overrides Sub OnMenuItemClick(sender As Object, e As EventArgs)
            If RaiseClickEvent(sender, e) Then Return
            Dim tag = CType(sender, DXMenuItem).Tag
            If Not TypeOf tag Is GridStringId Then Return
            Select Case CType(tag, GridStringId)
                Case GridStringId.MenuColumnSortAscending, GridStringId.MenuColumnSortDescending
                    View.SortBy(Column, If(CType(tag, GridStringId) = GridStringId.MenuColumnSortAscending, ColumnSortOrder.Ascending, ColumnSortOrder.Descending), False)
                Case GridStringId.MenuColumnClearSorting
                    View.SortBy(Column, ColumnSortOrder.None, True)
                Case GridStringId.MenuColumnGroup
                    Column.GroupIndex = View.GroupedColumns.Count
                Case GridStringId.MenuColumnShowGroupBox, GridStringId.MenuColumnGroupBox
                    View.OptionsView.ShowGroupPanel = Not View.OptionsView.ShowGroupPanel
                    View.LayoutChanged()
                Case GridStringId.MenuColumnBestFit
                    Column.BestFit()
                Case GridStringId.MenuColumnBestFitAllColumns
                    View.BestFitColumns()
                Case GridStringId.MenuColumnFilterEditor
                    View.ShowFilterEditor(Column)
                Case GridStringId.MenuColumnClearFilter
                    View.ActiveFilterString = ""
            End Select
        End Sub
    End Class

End Namespace
