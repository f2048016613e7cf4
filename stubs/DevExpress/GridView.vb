' Stand-in for DevExpress.XtraGrid.Views.Base/.Grid/.Grid.ViewInfo/.BandedGrid: the grid's views.
' A ColumnView reads and writes its grid's DataSource through its own DataView (row handle = index in
' that view; the active filter and the sort/group columns applied to it); a GridView shows that DataView
' in the grid control's DataGridView, paints format conditions and footer summaries, raises the events.
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Namespace DevExpress.XtraGrid.Views.Base

    Public Enum ScrollVisibility
        Never
        Always
        Auto
    End Enum

    Public Enum ShowButtonModeEnum
        [Default]
        ShowAlways
        ShowForFocusedCell
        ShowForFocusedRow
        ShowOnlyInEditor
    End Enum

    Public Enum ShowFilterPanelMode
        [Default]
        ShowAlways
        Never
    End Enum

    Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
        Public Sub New(rowHandle As Integer, column As GridColumn, value As Object)
            Me.RowHandle = rowHandle : Me.Column = column : Me.Value = value
        End Sub
    End Class

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer
        Public Sub New(prev As Integer, focused As Integer)
            PrevFocusedRowHandle = prev : FocusedRowHandle = focused
        End Sub
    End Class

    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Private _grid As GridControl
        Public Property Name As String = ""
        Public Property Tag As Object

        Public Property GridControl As GridControl
            Get
                Return _grid
            End Get
            Set(value As GridControl)
                If _grid Is value Then Return
                _grid = value
                If value IsNot Nothing Then value.AttachView(Me)
            End Set
        End Property

        Public Overridable Sub LayoutChanged()
        End Sub

        Public Overridable Sub RefreshData()
        End Sub

        ''' <summary>
        ''' Empty in this stub. DevExpress holds back layout updates between BeginInit and EndInit,
        ''' but here each change made in between still calls LayoutChanged. GridView puts these
        ''' calls off into one later rebuild.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            LayoutChanged()
        End Sub
    End Class

    ''' <summary>Columns and data access: row handle = index in the view's DataView over the grid's DataSource.</summary>
    Public MustInherit Class ColumnView
        Inherits BaseView

        Private _src As Object
        Private _dv As DataView
        Private _baseFilter As String = ""
        Private _baseSort As String = ""
        Private _filter As String = ""
        Protected _newRow As DataRowView
        Private _initNew As Boolean
        Private _count As Integer
        Protected _focused As Integer = XtraGrid.GridControl.InvalidRowHandle

        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property FormatConditions As New StyleFormatConditionCollection

        Public Event FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs)
        Public Event CellValueChanged(sender As Object, e As CellValueChangedEventArgs)
        Public Event InitNewRow(sender As Object, e As InitNewRowEventArgs)
        Public Event RowCountChanged As EventHandler
        Public Event ShowingEditor As CancelEventHandler

        Public Sub New()
            Columns = New GridColumnCollection(Me)
            FormatConditions.View = Me
        End Sub

        ''' <summary>The rows shown: a DataView over the grid's DataSource table, with the source view's
        ''' filter and sort, plus the active filter and the sort/group columns.</summary>
        Friend Function Data() As DataView
            Dim src = If(GridControl Is Nothing, Nothing, GridControl.DataSource)
            If src IsNot _src Then Bind(src)
            Return _dv
        End Function

        Private Sub Bind(src As Object)
            _src = src
            ' A new row still being entered is kept, and the focused row stays focused, when the grid is rebound.
            CommitNewRow()
            Dim keep As DataRow = If(_dv IsNot Nothing AndAlso _focused >= 0 AndAlso _focused < _dv.Count, _dv(_focused).Row, Nothing)
            If _dv IsNot Nothing Then RemoveHandler _dv.ListChanged, AddressOf OnListChanged
            _dv = Nothing : _baseFilter = "" : _baseSort = ""
            Dim inner = src
            If TypeOf inner Is BindingSource Then inner = CType(inner, BindingSource).List
            If TypeOf inner Is DataSet AndAlso CType(inner, DataSet).Tables.Count > 0 Then inner = CType(inner, DataSet).Tables(0)
            If TypeOf inner Is DataView Then
                Dim v = CType(inner, DataView)
                _baseFilter = v.RowFilter : _baseSort = v.Sort
                _dv = New DataView(v.Table, "", "", v.RowStateFilter)
            ElseIf TypeOf inner Is DataTable Then
                _dv = New DataView(CType(inner, DataTable))
            End If
            If _dv Is Nothing Then
                _focused = XtraGrid.GridControl.InvalidRowHandle
                Return
            End If
            AddHandler _dv.ListChanged, AddressOf OnListChanged
            ApplyFilterSort()
            Dim old = _focused
            _focused = If(_dv.Count > 0, 0, XtraGrid.GridControl.InvalidRowHandle)
            For i = 0 To _dv.Count - 1
                If _dv(i).Row Is keep Then _focused = i
            Next
            ' Binding focuses the first row: handlers that fill editors for the focused row run.
            If _focused <> old Then RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(old, _focused))
        End Sub

        Private Sub OnListChanged(sender As Object, e As ListChangedEventArgs)
            OnDataChanged()
            If _dv.Count <> _count Then
                _count = _dv.Count
                RaiseEvent RowCountChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Friend Overridable Sub OnDataChanged()
        End Sub

        Public Property ActiveFilterString As String
            Get
                Return _filter
            End Get
            Set(value As String)
                _filter = If(value, "")
                ApplyFilterSort()
            End Set
        End Property

        Public Property ActiveFilterEnabled As Boolean = True

        ''' <summary>Filter criteria such as Contains([F], 'x') / StartsWith / EndsWith made into DataView LIKE syntax.</summary>
        Private Shared Function ToRowFilter(criteria As String) As String
            ' DevExpress reads all of its criteria language in ActiveFilterString. Here only
            ' Contains, StartsWith and EndsWith are rewritten, and all other text goes to
            ' DataView.RowFilter as it stands. Any other criteria function makes the RowFilter
            ' assignment in ApplyFilterSort fail, and the catch there then drops the active
            ' filter, leaving only the source view's filter.
            Dim r = Text.RegularExpressions.Regex.Replace(criteria, "Contains\((\[[^\]]+\]),\s*'([^']*)'\)", "$1 LIKE '%$2%'", Text.RegularExpressions.RegexOptions.IgnoreCase)
            r = Text.RegularExpressions.Regex.Replace(r, "StartsWith\((\[[^\]]+\]),\s*'([^']*)'\)", "$1 LIKE '$2%'", Text.RegularExpressions.RegexOptions.IgnoreCase)
            Return Text.RegularExpressions.Regex.Replace(r, "EndsWith\((\[[^\]]+\]),\s*'([^']*)'\)", "$1 LIKE '%$2'", Text.RegularExpressions.RegexOptions.IgnoreCase)
        End Function

        ''' <summary>Applies the source filter + active filter and the group/sort columns to the DataView.</summary>
        Friend Sub ApplyFilterSort()
            If _dv IsNot Nothing Then
                Dim parts = New String() {_baseFilter, If(ActiveFilterEnabled, ToRowFilter(_filter), "")}.Where(Function(p) p <> "").Select(Function(p) "(" & p & ")")
                Try
                    _dv.RowFilter = String.Join(" AND ", parts)
                Catch ex As Exception
                    _dv.RowFilter = _baseFilter
                End Try
                Dim cols = Columns.Where(Function(c) c.GroupIndex >= 0).OrderBy(Function(c) c.GroupIndex).Concat(
                           Columns.Where(Function(c) c.GroupIndex < 0 AndAlso c.SortOrder <> ColumnSortOrder.None).OrderBy(Function(c) c.SortIndex)).
                           Where(Function(c) _dv.Table.Columns.Contains(c.FieldName))
                Dim s = String.Join(", ", cols.Select(Function(c) "[" & c.FieldName & "]" & If(c.SortOrder = ColumnSortOrder.Descending, " DESC", "")))
                Try
                    _dv.Sort = If(s = "", _baseSort, s)
                Catch ex As Exception
                End Try
            End If
            LayoutChanged()
        End Sub

        Public ReadOnly Property DataSource As Object
            Get
                ' In DevExpress this gives the data source the grid is bound to. The stub instead
                ' gives its own DataView over that source's table, so callers get a different
                ' object from GridControl.DataSource.
                Return Data()
            End Get
        End Property

        Public ReadOnly Property DataRowCount As Integer
            Get
                ' As in the new-item row, a new row being initialised or not yet committed is not among them.
                Return If(Data() Is Nothing, 0, _dv.Count - If(_initNew OrElse (_newRow IsNot Nothing AndAlso _newRow.IsNew), 1, 0))
            End Get
        End Property

        Public ReadOnly Property RowCount As Integer
            Get
                Return DataRowCount
            End Get
        End Property

        Public Function IsValidRowHandle(rowHandle As Integer) As Boolean
            Return rowHandle >= 0 AndAlso Data() IsNot Nothing AndAlso rowHandle < _dv.Count
        End Function

        Public Function GetRow(rowHandle As Integer) As Object
            Return If(IsValidRowHandle(rowHandle), _dv(rowHandle), Nothing)
        End Function

        Public Function GetDataRow(rowHandle As Integer) As DataRow
            Dim r = CType(GetRow(rowHandle), DataRowView)
            Return If(r Is Nothing, Nothing, r.Row)
        End Function

        Public Function GetFocusedDataRow() As DataRow
            Return GetDataRow(FocusedRowHandle)
        End Function

        Public Function GetFocusedRow() As Object
            Return GetRow(FocusedRowHandle)
        End Function

        Private Shared Function FieldOf(column As Object) As String
            Return If(TypeOf column Is GridColumn, CType(column, GridColumn).FieldName, Convert.ToString(column))
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, column As Object) As Object
            Dim r = GetDataRow(rowHandle)
            Dim f = FieldOf(column)
            If r Is Nothing OrElse Not r.Table.Columns.Contains(f) Then Return Nothing
            Return r(f)
        End Function

        Public Function GetRowCellDisplayText(rowHandle As Integer, column As Object) As String
            Dim c = If(TypeOf column Is GridColumn, CType(column, GridColumn), Columns.ColumnByFieldName(FieldOf(column)))
            Dim v = GetRowCellValue(rowHandle, column)
            Return If(c Is Nothing, Convert.ToString(v), c.DisplayFormat.GetDisplayText(v))
        End Function

        Public Function GetFocusedRowCellValue(column As Object) As Object
            Return GetRowCellValue(FocusedRowHandle, column)
        End Function

        Public Function GetFocusedRowCellDisplayText(column As Object) As String
            Return GetRowCellDisplayText(FocusedRowHandle, column)
        End Function

        ''' <summary>Writes the value into the row (Nothing or "" into a non-text column = DBNull) and raises CellValueChanged.</summary>
        Public Sub SetRowCellValue(rowHandle As Integer, column As Object, value As Object)
            Dim r = GetDataRow(rowHandle)
            Dim f = FieldOf(column)
            If r Is Nothing OrElse Not r.Table.Columns.Contains(f) Then Return
            If value Is Nothing OrElse (TypeOf value Is String AndAlso CStr(value) = "" AndAlso r.Table.Columns(f).DataType IsNot GetType(String)) Then value = DBNull.Value
            Try
                r(f) = value
            Catch ex As Exception
                r(f) = DBNull.Value
            End Try
            OnCellValueChanged(New CellValueChangedEventArgs(rowHandle, Columns.ColumnByFieldName(f), value))
        End Sub

        Public Sub SetFocusedRowCellValue(column As Object, value As Object)
            SetRowCellValue(FocusedRowHandle, column, value)
        End Sub

        Protected Sub OnCellValueChanged(e As CellValueChangedEventArgs)
            RaiseEvent CellValueChanged(Me, e)
            RefreshRow(e.RowHandle)
        End Sub

        Public Property FocusedRowHandle As Integer
            Get
                Dim n = If(Data() Is Nothing, 0, _dv.Count)
                If n = 0 Then Return XtraGrid.GridControl.InvalidRowHandle
                If _focused >= n Then _focused = n - 1
                If _focused < 0 Then _focused = 0
                Return _focused
            End Get
            Set(value As Integer)
                Dim old = FocusedRowHandle
                If value = old Then Return
                If _newRow IsNot Nothing AndAlso value <> _dv.Count - 1 Then CommitNewRow()
                _focused = value
                OnFocusedRowMoved()
                RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(old, value))
            End Set
        End Property

        Friend Overridable Sub OnFocusedRowMoved()
        End Sub

        Protected Sub RaiseShowingEditor(e As CancelEventArgs)
            RaiseEvent ShowingEditor(Me, e)
        End Sub

        ''' <summary>Adds a new row, focuses it and raises InitNewRow; it is committed by UpdateCurrentRow or a focus move.</summary>
        Public Sub AddNewRow()
            CommitNewRow()
            If Data() Is Nothing Then Return
            Dim old = If(_dv.Count = 0, XtraGrid.GridControl.InvalidRowHandle, FocusedRowHandle)
            _newRow = _dv.AddNew()
            _focused = _dv.Count - 1
            OnFocusedRowMoved()
            RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(old, _focused))
            OnNewRow(_dv.Count - 1)
        End Sub

        Protected Sub OnNewRow(rowHandle As Integer)
            _focused = rowHandle
            _initNew = True
            Try
                RaiseEvent InitNewRow(Me, New InitNewRowEventArgs(rowHandle))
            Finally
                _initNew = False
            End Try
        End Sub

        Private Sub CommitNewRow()
            Dim r = _newRow
            _newRow = Nothing
            If r Is Nothing Then Return
            Try
                r.EndEdit()
            Catch ex As Exception
                r.CancelEdit()
            End Try
            For i = 0 To _dv.Count - 1
                If _dv(i).Row Is r.Row Then _focused = i
            Next
        End Sub

        Public Overridable Sub PostEditor()
            CommitNewRow() ' a new row reaches the grid's DataSource, which the code reads after PostEditor, once committed
        End Sub

        Public Overridable Sub CloseEditor()
            PostEditor()
        End Sub

        Public Overridable Function UpdateCurrentRow() As Boolean
            PostEditor()
            CommitNewRow()
            Dim r = CType(GetRow(FocusedRowHandle), DataRowView)
            If r IsNot Nothing AndAlso r.IsEdit Then r.EndEdit()
            ' Always True here, because the stub has no row validation step. DevExpress returns
            ' False when the row fails validation.
            Return True
        End Function

        Public Sub DeleteRow(rowHandle As Integer)
            Dim r = CType(GetRow(rowHandle), DataRowView)
            If r Is Nothing Then Return
            Dim blnFocused = rowHandle = FocusedRowHandle
            If r Is _newRow Then
                _newRow = Nothing
                r.CancelEdit()
            Else
                r.Delete()
            End If
            ' The focus passes to the next row (Report Settings rebuilds its condition list for that row's type).
            If blnFocused AndAlso IsValidRowHandle(FocusedRowHandle) Then
                OnFocusedRowMoved()
                RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(rowHandle, FocusedRowHandle))
            End If
        End Sub

        Public Overridable Function GetSelectedRows() As Integer()
            Return If(IsValidRowHandle(FocusedRowHandle), {FocusedRowHandle}, New Integer() {})
        End Function

        Public Sub DeleteSelectedRows()
            For Each h In GetSelectedRows().OrderByDescending(Function(x) x)
                DeleteRow(h)
            Next
        End Sub

        Public Overridable Sub RefreshRow(rowHandle As Integer)
        End Sub

        Public ReadOnly Property VisibleColumns As List(Of GridColumn)
            Get
                Return Columns.Where(Function(c) c.VisibleIndex >= 0).OrderBy(Function(c) c.VisibleIndex).ToList()
            End Get
        End Property

        Public Function GetVisibleColumn(index As Integer) As GridColumn
            Dim v = VisibleColumns
            Return If(index >= 0 AndAlso index < v.Count, v(index), Nothing)
        End Function

        ''' <summary>Makes one visible column per field of the data source (replacing the columns).</summary>
        Public Sub PopulateColumns()
            Dim dv = Data()
            Columns.Clear()
            If dv Is Nothing Then Return
            For Each dc As DataColumn In dv.Table.Columns
                Columns.AddVisible(dc.ColumnName, dc.Caption)
            Next
        End Sub

        Friend Overridable Sub BestFitColumn(column As GridColumn)
        End Sub

        ''' <summary>Value of a summary over the rows shown (Nothing for None/Custom).</summary>
        Public Function CalcSummary(type As SummaryItemType, fieldName As String) As Object
            Dim dv = Data()
            If dv Is Nothing OrElse type = SummaryItemType.None OrElse type = SummaryItemType.Custom Then Return Nothing
            If type = SummaryItemType.Count Then Return dv.Count
            If Not dv.Table.Columns.Contains(fieldName) Then Return Nothing
            Dim vals = dv.Cast(Of DataRowView).Select(Function(r) r.Row(fieldName)).Where(Function(x) Not IsDBNull(x) AndAlso x IsNot Nothing).ToList()
            Dim nums = vals.Where(Function(x) IsNumeric(x) AndAlso Not TypeOf x Is Boolean).Select(Function(x) CDec(x)).ToList()
            Select Case type
                Case SummaryItemType.Sum : Return nums.Sum()
                Case SummaryItemType.Average : Return If(nums.Count = 0, Nothing, CObj(nums.Average()))
                Case SummaryItemType.Min, SummaryItemType.Max
                    If vals.Count = 0 Then Return Nothing
                    If nums.Count = vals.Count Then Return If(type = SummaryItemType.Min, nums.Min(), nums.Max())
                    Dim o = vals.OrderBy(Function(x) x, Comparer(Of Object).Create(Function(a, b) StyleFormatCondition.Compare(a, b)))
                    Return If(type = SummaryItemType.Min, o.First(), o.Last())
            End Select
            Return Nothing
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Enum DrawFocusRectStyle
        None
        CellFocus
        RowFocus
        RowFullFocus
    End Enum

    Public Enum GridMenuType
        User
        Summary
        Column
        Group
        Row
    End Enum

    Public Enum NewItemRowPosition
        None
        Top
        Bottom
    End Enum

    Public Class InitNewRowEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public Sub New(rowHandle As Integer)
            Me.RowHandle = rowHandle
        End Sub
    End Class

    Public Class PopupMenuShowingEventArgs
        Inherits EventArgs
        Public ReadOnly Property MenuType As GridMenuType
        Public Property Menu As GridViewMenu
        Public ReadOnly Property HitInfo As GridHitInfo
        Public Property Allow As Boolean = True
        Public ReadOnly Property Point As Point
        Public Sub New(menuType As GridMenuType, menu As GridViewMenu, hitInfo As GridHitInfo)
            Me.MenuType = menuType : Me.Menu = menu : Me.HitInfo = hitInfo : Point = hitInfo.HitPoint
        End Sub
    End Class

    Public Class RowCellClickEventArgs
        Inherits MouseEventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property CellValue As Object
        Public Sub New(e As MouseEventArgs, rowHandle As Integer, column As GridColumn, cellValue As Object)
            MyBase.New(e.Button, e.Clicks, e.X, e.Y, e.Delta)
            Me.RowHandle = rowHandle : Me.Column = column : Me.CellValue = cellValue
        End Sub
    End Class

    Public Class RowCellStyleEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Appearance As AppearanceObject
        Public Sub New(rowHandle As Integer, column As GridColumn, appearance As AppearanceObject)
            Me.RowHandle = rowHandle : Me.Column = column : Me.Appearance = appearance
        End Sub
    End Class

    Public Class GridViewAppearances
        Public ReadOnly Property Empty As New AppearanceObject
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property OddRow As New AppearanceObject
        Public ReadOnly Property FocusedCell As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property FooterPanel As New AppearanceObject
        Public ReadOnly Property GroupFooter As New AppearanceObject
        Public ReadOnly Property GroupPanel As New AppearanceObject
        Public ReadOnly Property GroupRow As New AppearanceObject
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property HideSelectionRow As New AppearanceObject
        Public ReadOnly Property HorzLine As New AppearanceObject
        Public ReadOnly Property VertLine As New AppearanceObject
        Public ReadOnly Property Lines As New AppearanceObject
        Public ReadOnly Property Preview As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject With {.Font = Control.DefaultFont}
        Public ReadOnly Property SelectedRow As New AppearanceObject
    End Class

    Public Class GridOptionsView
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowIndicator As Boolean = True
        Public Property ShowColumnHeaders As Boolean = True
        Public Property ShowFooter As Boolean
        Public Property ShowAutoFilterRow As Boolean
        Public Property ShowHorzLines As Boolean = True
        Public Property ShowVertLines As Boolean = True
        Public Property ColumnAutoWidth As Boolean = True
        Public Property RowAutoHeight As Boolean
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property HeaderFilterButtonShowMode As XtraEditors.Controls.FilterButtonShowMode
        Private _newItemRowPosition As NewItemRowPosition
        Friend View As GridView
        ''' <summary>Set after the grid is bound (Report Groups does): the view shows or hides its new-item strip.</summary>
        Public Property NewItemRowPosition As NewItemRowPosition
            Get
                Return _newItemRowPosition
            End Get
            Set(value As NewItemRowPosition)
                _newItemRowPosition = value
                View?.LayoutChanged()
            End Set
        End Property
        Public Property ShowFilterPanelMode As Base.ShowFilterPanelMode
        Public Property ShowGroupedColumns As Boolean
    End Class

    Public Class GridOptionsCustomization
        Public Property AllowColumnMoving As Boolean = True
        Public Property AllowColumnResizing As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
        Public Property AllowRowSizing As Boolean
        Public Property AllowSort As Boolean = True
        Public Property AllowQuickHideColumns As Boolean = True
    End Class

    Public Class GridOptionsBehavior
        Public Property Editable As Boolean = True
        Public Property [ReadOnly] As Boolean
        Public Property AllowIncrementalSearch As Boolean
        Public Property AutoPopulateColumns As Boolean = True
    End Class

    Public Class GridOptionsFilter
        Public Property AllowFilterEditor As Boolean = True
        Public Property AllowColumnMRUFilterList As Boolean = True
    End Class

    Public Class ColumnViewOptionsFind
        Public Property AlwaysVisible As Boolean
    End Class

    Public Class OptionsLayoutColumns
        Public Property RemoveOldColumns As Boolean = True
        Public Property StoreAllOptions As Boolean
        Public Property AddNewColumns As Boolean = True
    End Class

    Public Class OptionsLayoutGrid
        Public ReadOnly Property Columns As New OptionsLayoutColumns
        Public Property StoreAllOptions As Boolean
    End Class

    Public Class GridOptionsMenu
        Public Property EnableColumnMenu As Boolean = True
        Public Property EnableGroupPanelMenu As Boolean = True
        Public Property EnableFooterMenu As Boolean = True
    End Class

    Public Class GridOptionsNavigation
        Public Property AutoFocusNewRow As Boolean
        Public Property EnterMoveNextColumn As Boolean
    End Class

    Public Class GridOptionsPrint
        Public Property AutoWidth As Boolean = True
        Public Property ExpandAllDetails As Boolean
        Public Property PrintDetails As Boolean
        Public Property PrintPreview As Boolean
        Public Property SplitCellPreviewAcrossPages As Boolean
        Public Property UsePrintStyles As Boolean
        Public Property PrintHeader As Boolean = True
        Public Property PrintFooter As Boolean = True
    End Class

    Public Class GridOptionsSelection
        Public Property EnableAppearanceFocusedCell As Boolean = True
        Public Property EnableAppearanceFocusedRow As Boolean = True
        Public Property MultiSelect As Boolean
    End Class

    ''' <summary>The grid view: shows the ColumnView's rows in the grid control's DataGridView.</summary>
    Public Class GridView
        Inherits Base.ColumnView

        Private _syncing As Boolean
        Private _syncPending As Boolean
        Private _hoverRow As Integer = -1
        Private _resyncPending As Boolean
        Private ReadOnly _exprCache As New Dictionary(Of StyleFormatCondition, HashSet(Of DataRow))

        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property AppearancePrint As New GridViewAppearances
        Public ReadOnly Property OptionsView As New GridOptionsView With {.View = Me}
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsFilter As New GridOptionsFilter
        Public ReadOnly Property OptionsFind As New ColumnViewOptionsFind
        Public ReadOnly Property OptionsLayout As New OptionsLayoutGrid
        Public ReadOnly Property OptionsMenu As New GridOptionsMenu
        Public ReadOnly Property OptionsNavigation As New GridOptionsNavigation
        Public ReadOnly Property OptionsPrint As New GridOptionsPrint
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property GroupSummary As New GridGroupSummaryItemCollection
        Public Property FocusRectStyle As DrawFocusRectStyle
        Public Property ShowButtonMode As Base.ShowButtonModeEnum
        Public Property HorzScrollVisibility As Base.ScrollVisibility = Base.ScrollVisibility.Auto
        Public Property VertScrollVisibility As Base.ScrollVisibility = Base.ScrollVisibility.Auto
        Public Property ColumnPanelRowHeight As Integer = -1
        Public Property RowHeight As Integer = -1
        Public Property GroupFormat As String = "{0}: [#image]{1} {2}"
        Public Property ViewCaption As String = ""

        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler
        Public Event MouseMove As MouseEventHandler
        Public Event RowCellClick(sender As Object, e As RowCellClickEventArgs)
        Public Event RowCellStyle(sender As Object, e As RowCellStyleEventArgs)
        Public Event PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs)

        Public Sub New()
        End Sub

        Public Sub New(grid As GridControl)
            Me.GridControl = grid
        End Sub

        Private Function Dgv() As DataGridView
            If GridControl Is Nothing OrElse GridControl.MainView IsNot Me Then Return Nothing
            Return GridControl.Grid
        End Function

        Public ReadOnly Property GroupedColumns As List(Of GridColumn)
            Get
                Return Columns.Where(Function(c) c.GroupIndex >= 0).OrderBy(Function(c) c.GroupIndex).ToList()
            End Get
        End Property

        Public ReadOnly Property SortedColumns As List(Of GridColumn)
            Get
                Return Columns.Where(Function(c) c.SortOrder <> ColumnSortOrder.None).OrderBy(Function(c) c.SortIndex).ToList()
            End Get
        End Property

        Public ReadOnly Property FocusedColumn As GridColumn
            Get
                Dim g = Dgv()
                If g Is Nothing OrElse g.CurrentCell Is Nothing Then Return VisibleColumns.FirstOrDefault()
                Return CType(g.Columns(g.CurrentCell.ColumnIndex).Tag, GridColumn)
            End Get
        End Property

        ''' <summary>The value in the open cell editor (else the focused cell's value).</summary>
        Public ReadOnly Property EditingValue As Object
            Get
                Dim g = Dgv()
                ' This returns the open editor's text as a string. DevExpress's EditingValue gives
                ' the editor's typed EditValue instead.
                If g IsNot Nothing AndAlso g.EditingControl IsNot Nothing Then Return g.EditingControl.Text
                Dim c = FocusedColumn
                Dim v = If(c Is Nothing, Nothing, GetFocusedRowCellValue(c))
                Return If(IsDBNull(v), Nothing, v) ' an empty cell's editor holds no value
            End Get
        End Property

        Public Sub SortBy(column As GridColumn, order As ColumnSortOrder, keepOthers As Boolean)
            If Not keepOthers Then
                For Each c In Columns
                    If c IsNot column AndAlso c.GroupIndex < 0 Then c.SortOrder = ColumnSortOrder.None
                Next
            End If
            If column IsNot Nothing Then column.SortOrder = order
        End Sub

        Public Sub ClearSorting()
            For Each c In Columns
                c.SortOrder = ColumnSortOrder.None
            Next
        End Sub

        Public Sub ClearGrouping()
            For Each c In Columns
                c.GroupIndex = -1
            Next
        End Sub

        ''' <summary>
        ''' Empty, because this stub never builds group rows: grouping only sorts by the group
        ''' columns, and OnCellFormatting blanks repeated values. DevExpress expands or collapses
        ''' real group rows here, and also in CollapseAllGroups.
        ''' </summary>
        Public Sub ExpandAllGroups()
        End Sub

        Public Sub CollapseAllGroups()
        End Sub

        Public Function GetVisibleRowHandle(rowVisibleIndex As Integer) As Integer
            ' Row handle and visible index are the same number here, since no group row takes a
            ' place in the list. In DevExpress, group rows have negative handles and are counted
            ' in visible indices.
            Return If(IsValidRowHandle(rowVisibleIndex), rowVisibleIndex, XtraGrid.GridControl.InvalidRowHandle)
        End Function

        Public Function GetVisibleIndex(rowHandle As Integer) As Integer
            Return rowHandle
        End Function

        Public Function CalcHitInfo(x As Integer, y As Integer) As GridHitInfo
            Return CalcHitInfo(New Point(x, y))
        End Function

        ''' <summary>What lies at a point of the grid area (row handle, column, header).</summary>
        Public Function CalcHitInfo(pt As Point) As GridHitInfo
            Dim hi As New GridHitInfo With {.HitPoint = pt, .View = Me}
            Dim g = Dgv()
            If g Is Nothing Then Return hi
            Dim ht = g.HitTest(pt.X, pt.Y)
            If ht.ColumnIndex >= 0 Then hi.Column = CType(g.Columns(ht.ColumnIndex).Tag, GridColumn)
            hi.InColumn = ht.Type = DataGridViewHitTestType.ColumnHeader
            If ht.RowIndex >= 0 AndAlso IsValidRowHandle(ht.RowIndex) Then hi.RowHandle = ht.RowIndex
            Return hi
        End Function

        Public Function GetViewInfo() As Object
            ' The result carries only the view and its grid control. DevExpress's view info also
            ' holds the computed layout, such as row, cell and header bounds.
            Return New GridViewInfo(Me)
        End Function

        Public Sub SelectRow(rowHandle As Integer)
            Dim g = Dgv()
            If g IsNot Nothing AndAlso rowHandle >= 0 AndAlso rowHandle < g.Rows.Count Then g.Rows(rowHandle).Selected = True
        End Sub

        Public Overrides Function GetSelectedRows() As Integer()
            Dim g = Dgv()
            If g Is Nothing OrElse g.SelectedRows.Count = 0 Then Return MyBase.GetSelectedRows()
            Return g.SelectedRows.Cast(Of DataGridViewRow).Select(Function(r) r.Index).Where(Function(i) IsValidRowHandle(i)).ToArray()
        End Function

        Public Sub MakeRowVisible(rowHandle As Integer, Optional invalidate As Boolean = False)
            ' The invalidate argument is ignored in this stub, whereas DevExpress repaints the
            ' view when it is True.
            Dim g = Dgv()
            If g Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= g.Rows.Count Then Return
            If Not g.Rows(rowHandle).Displayed Then
                Try
                    g.FirstDisplayedScrollingRowIndex = rowHandle
                Catch ex As Exception
                End Try
            End If
        End Sub

        Public Sub ShowEditor()
            Dim g = Dgv()
            If g IsNot Nothing AndAlso g.CurrentCell IsNot Nothing Then g.BeginEdit(True)
        End Sub

        Public Sub HideEditor()
            Dim g = Dgv()
            If g IsNot Nothing Then g.CancelEdit()
        End Sub

        Public Overrides Sub PostEditor()
            Dim g = Dgv()
            If g IsNot Nothing AndAlso g.IsCurrentCellInEditMode Then g.CommitEdit(DataGridViewDataErrorContexts.Commit)
            MyBase.PostEditor()
        End Sub

        Public Overrides Sub CloseEditor()
            Dim g = Dgv()
            If g IsNot Nothing AndAlso g.IsCurrentCellInEditMode Then g.EndEdit()
        End Sub

        Public Overrides Function UpdateCurrentRow() As Boolean
            CloseEditor()
            Return MyBase.UpdateCurrentRow()
        End Function

        Public Overrides Sub RefreshRow(rowHandle As Integer)
            Dim g = Dgv()
            If g IsNot Nothing AndAlso rowHandle >= 0 AndAlso rowHandle < g.Rows.Count Then g.InvalidateRow(rowHandle)
        End Sub

        Public Overrides Sub RefreshData()
            Data()
            OnDataChanged()
            LayoutChanged()
        End Sub

        Friend Overrides Sub OnDataChanged()
            _exprCache.Clear()
            Dim g = Dgv()
            If g IsNot Nothing Then
                If g.IsHandleCreated AndAlso Not _resyncPending Then
                    _resyncPending = True
                    g.BeginInvoke(New MethodInvoker(AddressOf ResyncRows))
                End If
                g.Invalidate()
                GridControl.FooterStrip.Invalidate()
            End If
        End Sub

        ''' <summary>Mono's DataGridView keeps stray rows after a new row is committed to a sorted DataView: rebinds its rows.</summary>
        Private Sub ResyncRows()
            _resyncPending = False
            Dim g = Dgv()
            If g Is Nothing OrElse g.IsCurrentCellInEditMode OrElse g.Rows.Count = Data().Count Then Return
            CType(g.BindingContext(g.DataSource), CurrencyManager).Refresh()
            OnFocusedRowMoved()
        End Sub

        ''' <summary>Schedules one rebuild of the DataGridView's columns and settings.</summary>
        Public Overrides Sub LayoutChanged()
            If _syncing OrElse _syncPending Then Return
            Dim g = Dgv()
            If g Is Nothing OrElse Not GridControl.IsHandleCreated Then Return
            _syncPending = True
            GridControl.BeginInvoke(New MethodInvoker(Sub() If _syncPending Then SyncDisplay()))
        End Sub

        ''' <summary>Shows the data and the visible columns with the view's options in the DataGridView.</summary>
        Friend Sub SyncDisplay()
            _syncPending = False
            Dim g = Dgv()
            If g Is Nothing OrElse _syncing Then Return
            _syncing = True
            Try
                If Columns.Count = 0 AndAlso OptionsBehavior.AutoPopulateColumns Then PopulateColumns()
                Dim dv = Data()
                If g.DataSource IsNot dv Then g.DataSource = dv
                ' Mono keeps its current cell through Columns.Clear: it ends an edit (refocusing the grid) and fails on that stale cell.
                g.CurrentCell = Nothing
                g.Columns.Clear()
                g.AutoSizeColumnsMode = If(OptionsView.ColumnAutoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
                For Each c In VisibleColumns
                    Dim dc As New DataGridViewTextBoxColumn With {.DataPropertyName = c.FieldName, .HeaderText = c.GetCaption(), .Name = If(c.Name <> "", c.Name, c.FieldName), .Tag = c, .SortMode = DataGridViewColumnSortMode.Programmatic}
                    dc.MinimumWidth = Math.Max(2, Math.Min(c.MinWidth, Math.Max(c.Width, 2)))
                    dc.Width = Math.Max(c.Width, dc.MinimumWidth)
                    dc.FillWeight = Math.Max(1, c.Width)
                    dc.ReadOnly = Not OptionsBehavior.Editable OrElse OptionsBehavior.ReadOnly OrElse Not c.OptionsColumn.AllowEdit OrElse c.OptionsColumn.ReadOnly
                    dc.Resizable = If(OptionsCustomization.AllowColumnResizing AndAlso c.OptionsColumn.AllowSize AndAlso Not c.OptionsColumn.FixedWidth, DataGridViewTriState.True, DataGridViewTriState.False)
                    dc.Frozen = c.Fixed = FixedStyle.Left
                    dc.DefaultCellStyle.Alignment = ToAlignment(c.AppearanceCell.TextOptions.HAlignment)
                    dc.HeaderCell.Style.Alignment = ToAlignment(c.AppearanceHeader.TextOptions.HAlignment)
                    If c.AppearanceCell.ForeColor <> Color.Empty Then dc.DefaultCellStyle.ForeColor = c.AppearanceCell.ForeColor
                    If c.AppearanceCell.BackColor <> Color.Empty Then dc.DefaultCellStyle.BackColor = c.AppearanceCell.BackColor
                    dc.ToolTipText = c.ToolTip
                    g.Columns.Add(dc)
                    If c.SortOrder <> ColumnSortOrder.None Then dc.HeaderCell.SortGlyphDirection = If(c.SortOrder = ColumnSortOrder.Ascending, SortOrder.Ascending, SortOrder.Descending)
                Next
                g.ColumnHeadersVisible = OptionsView.ShowColumnHeaders
                g.RowHeadersVisible = OptionsView.ShowIndicator
                g.AllowUserToOrderColumns = OptionsCustomization.AllowColumnMoving
                g.AllowUserToResizeColumns = OptionsCustomization.AllowColumnResizing
                g.AllowUserToResizeRows = OptionsCustomization.AllowRowSizing
                ' The new-item row is a strip above or below the rows (Mono's own add-row loops on a bound DataView).
                GridControl.NewRowStrip.Visible = OptionsView.NewItemRowPosition <> NewItemRowPosition.None AndAlso OptionsBehavior.Editable
                GridControl.NewRowStrip.Dock = If(OptionsView.NewItemRowPosition = NewItemRowPosition.Top, DockStyle.Top, DockStyle.Bottom)
                g.ReadOnly = Not OptionsBehavior.Editable OrElse OptionsBehavior.ReadOnly
                g.MultiSelect = OptionsSelection.MultiSelect
                If RowHeight > 0 Then g.RowTemplate.Height = Math.Max(RowHeight, g.Font.Height + 4)
                If ColumnPanelRowHeight > 0 Then g.ColumnHeadersHeight = Math.Max(ColumnPanelRowHeight, g.Font.Height + 6)
                g.ScrollBars = If(HorzScrollVisibility = Base.ScrollVisibility.Never OrElse OptionsView.ColumnAutoWidth, If(VertScrollVisibility = Base.ScrollVisibility.Never, ScrollBars.None, ScrollBars.Vertical),
                                  If(VertScrollVisibility = Base.ScrollVisibility.Never, ScrollBars.Horizontal, ScrollBars.Both))
                g.CellBorderStyle = If(OptionsView.ShowHorzLines OrElse OptionsView.ShowVertLines, DataGridViewCellBorderStyle.Single, DataGridViewCellBorderStyle.None)
                If Appearance.HorzLine.BackColor <> Color.Empty Then g.GridColor = Appearance.HorzLine.BackColor
                If Appearance.Empty.BackColor <> Color.Empty AndAlso Appearance.Empty.BackColor <> Color.Transparent Then g.BackgroundColor = Appearance.Empty.BackColor
                If Appearance.Row.BackColor <> Color.Empty AndAlso Appearance.Row.BackColor <> Color.Transparent Then g.DefaultCellStyle.BackColor = Appearance.Row.BackColor
                If Appearance.Row.ForeColor <> Color.Empty Then g.DefaultCellStyle.ForeColor = Appearance.Row.ForeColor
                If Appearance.Row.Font IsNot Nothing Then g.DefaultCellStyle.Font = Appearance.Row.Font
                g.AlternatingRowsDefaultCellStyle.BackColor = If(OptionsView.EnableAppearanceEvenRow AndAlso Appearance.OddRow.BackColor <> Color.Empty, Appearance.OddRow.BackColor, Color.Empty)
                If Appearance.FocusedRow.Options.UseBackColor AndAlso Appearance.FocusedRow.BackColor <> Color.Empty AndAlso Appearance.FocusedRow.BackColor <> Color.Transparent Then g.DefaultCellStyle.SelectionBackColor = Appearance.FocusedRow.BackColor
                If Appearance.FocusedRow.ForeColor <> Color.Empty Then g.DefaultCellStyle.SelectionForeColor = Appearance.FocusedRow.ForeColor
                Dim grp = GroupedColumns
                GridControl.GroupStrip.Visible = OptionsView.ShowGroupPanel OrElse grp.Count > 0
                GridControl.GroupStrip.Text = If(grp.Count = 0, "  Click here to group by a column", "  Grouped by: " & String.Join(" > ", grp.Select(Function(c) c.GetCaption())) & "   (click to change)")
                GridControl.FilterStrip.Visible = ActiveFilterString <> ""
                GridControl.FilterStrip.Text = "  Filter: " & ActiveFilterString & "   (click to clear)"
                GridControl.FooterStrip.Visible = OptionsView.ShowFooter
                If Appearance.FooterPanel.Font IsNot Nothing Then GridControl.FooterStrip.Font = Appearance.FooterPanel.Font
                GridControl.FooterStrip.Invalidate()
                OnFocusedRowMoved()
            Catch ex As Exception
                Diagnostics.Trace.WriteLine("GridView.SyncDisplay: " & ex.Message)
            Finally
                _syncing = False
            End Try
        End Sub

        Private Shared Function ToAlignment(h As HorzAlignment) As DataGridViewContentAlignment
            Select Case h
                Case HorzAlignment.Center : Return DataGridViewContentAlignment.MiddleCenter
                Case HorzAlignment.Far : Return DataGridViewContentAlignment.MiddleRight
            End Select
            Return DataGridViewContentAlignment.MiddleLeft
        End Function

        Friend Overrides Sub OnFocusedRowMoved()
            Dim g = Dgv()
            If g Is Nothing OrElse _focused < 0 OrElse _focused >= g.Rows.Count OrElse g.Columns.Count = 0 Then Return
            If g.CurrentCell IsNot Nothing AndAlso g.CurrentCell.RowIndex = _focused Then Return
            Dim was = _syncing
            _syncing = True
            Try
                Dim ci = If(g.CurrentCell Is Nothing, g.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index, g.CurrentCell.ColumnIndex)
                g.CurrentCell = g(ci, _focused)
            Catch ex As Exception
            Finally
                _syncing = was
            End Try
        End Sub

        Friend Sub OnCurrentCellChanged()
            Dim g = Dgv()
            If _syncing OrElse g Is Nothing OrElse g.CurrentCell Is Nothing Then Return
            _syncing = True
            Try
                FocusedRowHandle = g.CurrentCell.RowIndex
            Finally
                _syncing = False
            End Try
        End Sub

        ''' <summary>Formats a cell: display format, repeated group values blanked, column/format-condition
        ''' appearance, then RowCellStyle.</summary>
        Friend Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            Dim g = Dgv()
            If g Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse Not IsValidRowHandle(e.RowIndex) Then Return
            Dim col = CType(g.Columns(e.ColumnIndex).Tag, GridColumn)
            If col Is Nothing Then Return
            Dim row = GetDataRow(e.RowIndex)
            If col.GroupIndex >= 0 AndAlso e.RowIndex > 0 AndAlso SameGroup(e.RowIndex, col.GroupIndex) Then
                e.Value = ""
            Else
                e.Value = col.DisplayFormat.GetDisplayText(e.Value)
            End If
            e.FormattingApplied = True
            Dim bs = CellButtons(col, New Rectangle(0, 0, g.Columns(e.ColumnIndex).Width, g.RowTemplate.Height))
            If bs.Count > 0 Then e.CellStyle.Padding = New Padding(bs.Where(Function(t) t.Item1.IsLeft).Sum(Function(t) t.Item2.Width), 0, bs.Where(Function(t) Not t.Item1.IsLeft).Sum(Function(t) t.Item2.Width), 0)
            Dim app As New AppearanceObject With {.BackColor = e.CellStyle.BackColor, .ForeColor = e.CellStyle.ForeColor, .Font = If(e.CellStyle.Font, g.Font)}
            For Each fc In FormatConditions
                If fc.Enabled AndAlso (fc.ApplyToRow OrElse fc.Column Is Nothing OrElse fc.Column Is col) AndAlso ConditionMet(fc, row) Then
                    If fc.Appearance.BackColor <> Color.Empty Then app.BackColor = fc.Appearance.BackColor
                    If fc.Appearance.ForeColor <> Color.Empty Then app.ForeColor = fc.Appearance.ForeColor
                    If fc.Appearance.Font IsNot Nothing Then app.Font = fc.Appearance.Font
                End If
            Next
            RaiseEvent RowCellStyle(Me, New RowCellStyleEventArgs(e.RowIndex, col, app))
            e.CellStyle.BackColor = app.BackColor
            e.CellStyle.ForeColor = app.ForeColor
            If app.Font IsNot Nothing Then e.CellStyle.Font = app.Font
        End Sub

        Private Function SameGroup(rowHandle As Integer, level As Integer) As Boolean
            For Each gc In GroupedColumns.Take(level + 1)
                If Not Equals(GetRowCellValue(rowHandle, gc), GetRowCellValue(rowHandle - 1, gc)) Then Return False
            Next
            Return True
        End Function

        Private Function ConditionMet(fc As StyleFormatCondition, row As DataRow) As Boolean
            If row Is Nothing Then Return False
            If fc.Condition = FormatConditionEnum.Expression Then
                Dim hits As HashSet(Of DataRow) = Nothing
                If Not _exprCache.TryGetValue(fc, hits) Then
                    hits = New HashSet(Of DataRow)
                    Try
                        hits.UnionWith(row.Table.Select(fc.Expression))
                    Catch ex As Exception
                    End Try
                    _exprCache(fc) = hits
                End If
                Return hits.Contains(row)
            End If
            If fc.Column Is Nothing OrElse Not row.Table.Columns.Contains(fc.Column.FieldName) Then Return False
            Return fc.Matches(row(fc.Column.FieldName))
        End Function

        Friend Sub PaintFooter(gr As Graphics)
            Dim g = Dgv()
            If g Is Nothing Then Return
            Dim fore = If(Appearance.FooterPanel.ForeColor <> Color.Empty, Appearance.FooterPanel.ForeColor, SystemColors.ControlText)
            For Each dc As DataGridViewColumn In g.Columns
                Dim c = CType(dc.Tag, GridColumn)
                If c Is Nothing OrElse c.Summary.Count = 0 OrElse c.SummaryItem.SummaryType = SummaryItemType.None Then Continue For
                Dim r = g.GetColumnDisplayRectangle(dc.Index, False)
                If r.Width <= 0 Then Continue For
                Dim s = c.SummaryItem
                Dim text = s.GetDisplayText(CalcSummary(s.SummaryType, If(s.FieldName <> "", s.FieldName, c.FieldName)))
                Dim flags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or
                            If(c.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far, TextFormatFlags.Right, If(c.AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center, TextFormatFlags.HorizontalCenter, TextFormatFlags.Left))
                TextRenderer.DrawText(gr, text, GridControl.FooterStrip.Font, New Rectangle(r.X + 2, 0, r.Width - 4, GridControl.FooterStrip.Height), fore, flags)
            Next
        End Sub

        ''' <summary>The footer text of a column's summary (as shown).</summary>
        Public Function GetColumnSummaryText(column As GridColumn) As String
            If column.Summary.Count = 0 OrElse column.SummaryItem.SummaryType = SummaryItemType.None Then Return ""
            Return column.SummaryItem.GetDisplayText(CalcSummary(column.SummaryItem.SummaryType, If(column.SummaryItem.FieldName <> "", column.SummaryItem.FieldName, column.FieldName)))
        End Function

        ''' <summary>The editor buttons shown in a cell of a button-edit column (left ones from the left edge).</summary>
        Private Shared Function CellButtons(col As GridColumn, cell As Rectangle) As List(Of Tuple(Of EditorButton, Rectangle))
            Dim res As New List(Of Tuple(Of EditorButton, Rectangle))
            Dim ri = TryCast(col.ColumnEdit, RepositoryItemButtonEdit)
            If ri Is Nothing OrElse TypeOf ri Is RepositoryItemHyperLinkEdit OrElse col.ShowButtonMode = Base.ShowButtonModeEnum.ShowOnlyInEditor Then Return res
            Dim l = cell.Left + 1, r = cell.Right - 1, drop = False
            For i = 0 To ri.Buttons.Count - 1
                Dim b = ri.Buttons(i)
                b.Index = i
                If Not b.Visible OrElse (drop AndAlso b.IsDropDown) Then Continue For
                drop = drop OrElse (TypeOf ri Is RepositoryItemComboBox AndAlso b.IsDropDown)
                Dim w = If(b.Width > 0, b.Width, Math.Max(18, TextRenderer.MeasureText(ButtonText(b), Control.DefaultFont).Width + 6))
                ' Buttons share a narrow cell rather than push one another out of it.
                w = Math.Min(w, Math.Max(12, (cell.Width - 2) \ Math.Max(1, ri.Buttons.Where(Function(x) x.Visible).Count())))
                If b.IsLeft Then
                    res.Add(Tuple.Create(b, New Rectangle(l, cell.Top + 1, w, cell.Height - 3))) : l += w
                Else
                    r -= w : res.Add(Tuple.Create(b, New Rectangle(r, cell.Top + 1, w, cell.Height - 3)))
                End If
            Next
            Return res
        End Function

        Private Shared Function ButtonText(b As EditorButton) As String
            If b.Caption <> "" Then Return b.Caption
            Select Case b.Kind
                Case ButtonPredefines.Combo, ButtonPredefines.DropDown, ButtonPredefines.Down : Return "v"
                Case ButtonPredefines.Delete, ButtonPredefines.Close : Return "X"
                Case ButtonPredefines.OK : Return "OK"
                Case ButtonPredefines.Right : Return ">"
            End Select
            If b.ToolTip <> "" Then Return b.ToolTip.Split(" "c)(0)
            Return "..."
        End Function

        Friend Sub OnCellPainting(e As DataGridViewCellPaintingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse Not IsValidRowHandle(e.RowIndex) Then Return
            Dim col = CType(Dgv().Columns(e.ColumnIndex).Tag, GridColumn)
            If col Is Nothing Then Return
            Dim bs = CellButtons(col, e.CellBounds)
            If bs.Count = 0 Then Return
            e.Paint(e.ClipBounds, DataGridViewPaintParts.All And Not DataGridViewPaintParts.ContentForeground)
            ' The cell's text between the left and the right buttons.
            Dim l = bs.Where(Function(t) t.Item1.IsLeft).Sum(Function(t) t.Item2.Width), r = bs.Where(Function(t) Not t.Item1.IsLeft).Sum(Function(t) t.Item2.Width)
            Dim sel = (e.State And DataGridViewElementStates.Selected) <> 0
            TextRenderer.DrawText(e.Graphics, Convert.ToString(e.FormattedValue), If(e.CellStyle.Font, Control.DefaultFont), New Rectangle(e.CellBounds.X + l + 2, e.CellBounds.Y, e.CellBounds.Width - l - r - 4, e.CellBounds.Height),
                                  If(sel, e.CellStyle.SelectionForeColor, e.CellStyle.ForeColor), TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
            For Each t In bs
                ControlPaint.DrawButton(e.Graphics, t.Item2, ButtonState.Normal)
                Dim txt = ButtonText(t.Item1)
                If TextRenderer.MeasureText(txt, Control.DefaultFont).Width > t.Item2.Width Then txt = txt.Substring(0, 1) ' a squeezed button shows its initial
                TextRenderer.DrawText(e.Graphics, txt, Control.DefaultFont, t.Item2, SystemColors.ControlText, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            Next
            e.Handled = True
        End Sub

        ''' <summary>A click on a cell's editor button: a combo's drop-down offers its items; other buttons raise ButtonClick
        ''' (sender: the grid's in-cell editor, whose Parent is the grid and EditValue the cell's value).</summary>
        Private Function ClickCellButton(rowHandle As Integer, col As GridColumn, cell As Rectangle, pt As Point) As Boolean
            Dim hit = CellButtons(col, cell).FirstOrDefault(Function(t) t.Item2.Contains(pt))
            If hit Is Nothing Then Return False
            If _newRow IsNot Nothing Then UpdateCurrentRow() ' a new row is added before its buttons act on it
            FocusedRowHandle = rowHandle
            Dim ed = GridControl.Editor
            ed.EditValue = GetRowCellValue(rowHandle, col) : ed.OldEditValue = ed.EditValue
            Dim ri = CType(col.ColumnEdit, RepositoryItemButtonEdit)
            ri.OwnerEdit = ed
            If TypeOf ri Is RepositoryItemColorEdit AndAlso hit.Item1.IsDropDown Then
                ' A colour editor's drop-down picks the colour in a ColorDialog; the cell keeps it as an ARGB integer.
                Using dlg As New ColorDialog With {.FullOpen = True}
                    Try
                        dlg.Color = Color.FromArgb(CInt(ed.EditValue))
                    Catch ex As Exception
                    End Try
                    If dlg.ShowDialog() = DialogResult.OK Then SetRowCellValue(rowHandle, col, dlg.Color.ToArgb())
                End Using
                Return True
            End If
            Dim combo = TryCast(ri, RepositoryItemComboBox)
            ri.RaiseButtonClick(New ButtonPressedEventArgs(hit.Item1)) ' every button raises ButtonClick
            If combo Is Nothing OrElse hit.Item1.Index <> combo.ActionButtonIndex Then ' the action button also opens the list
                Return True
            End If
            Dim ce As New CancelEventArgs
            combo.RaiseQueryPopUp(ed, ce)
            If ce.Cancel Then Return True
            Dim m As New ContextMenuStrip
            For Each it In combo.Items
                Dim v = it
                m.Items.Add(Convert.ToString(it), Nothing, Sub(s, e)
                                                             ed.EditValue = v
                                                             SetRowCellValue(rowHandle, col, v)
                                                             combo.RaiseSelectedIndexChanged(ed)
                                                             combo.RaiseSelectedValueChanged(ed)
                                                             combo.RaiseEditValueChanged(ed)
                                                             combo.RaiseCloseUp(ed, New CloseUpEventArgs(v, True))
                                                         End Sub)
            Next
            If m.Items.Count > 0 Then m.Show(Dgv(), New Point(cell.Left, cell.Bottom))
            Return True
        End Function

        Friend Sub OnCellMouseClick(e As DataGridViewCellMouseEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse Not IsValidRowHandle(e.RowIndex) Then Return
            Dim g = Dgv()
            Dim col = CType(g.Columns(e.ColumnIndex).Tag, GridColumn)
            Dim r = g.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
            Dim pt As New Point(r.X + e.X, r.Y + e.Y)
            If e.Button = MouseButtons.Left AndAlso col IsNot Nothing AndAlso CellButtons(col, r).Any(Function(t) t.Item2.Contains(pt)) Then
                ' After the grid's own click handling: the button's action may remove the clicked row.
                ' A cell edit the click began is dropped first, or it would be written to whatever row comes next.
                g.BeginInvoke(New MethodInvoker(Sub()
                                                    g.CancelEdit() : g.EndEdit()
                                                    ClickCellButton(e.RowIndex, col, r, pt)
                                                End Sub))
                Return
            End If
            Dim me2 As New MouseEventArgs(e.Button, e.Clicks, r.X + e.X, r.Y + e.Y, e.Delta)
            RaiseEvent RowCellClick(Me, New RowCellClickEventArgs(me2, e.RowIndex, col, GetRowCellValue(e.RowIndex, col)))
        End Sub

        Friend Sub OnHeaderClick(e As DataGridViewCellMouseEventArgs)
            If e.Button <> MouseButtons.Left OrElse Not OptionsCustomization.AllowSort OrElse e.ColumnIndex < 0 Then Return
            Dim col = CType(Dgv().Columns(e.ColumnIndex).Tag, GridColumn)
            If col Is Nothing OrElse col.OptionsColumn.AllowSort = DefaultBoolean.False Then Return
            ' Ctrl-click here sorts by this column while keeping the other sorted columns. In
            ' DevExpress, Shift-click adds a column to the sort and Ctrl-click clears the column's
            ' sorting.
            SortBy(col, If(col.SortOrder = ColumnSortOrder.Ascending, ColumnSortOrder.Descending, ColumnSortOrder.Ascending), (Control.ModifierKeys And Keys.Control) <> 0)
        End Sub

        ''' <summary>Right-click: raises PopupMenuShowing with the column menu (headers) or no menu (rows), then shows the menu.</summary>
        Friend Sub OnGridMouseUp(e As MouseEventArgs)
            If e.Button <> MouseButtons.Right Then Return
            Dim hi = CalcHitInfo(e.Location)
            Dim args As PopupMenuShowingEventArgs
            If hi.InColumn Then
                If Not OptionsMenu.EnableColumnMenu Then Return
                Dim m As New GridViewColumnMenu(Me, hi.Column)
                m.Init(hi)
                args = New PopupMenuShowingEventArgs(GridMenuType.Column, m, hi)
            ElseIf IsValidRowHandle(hi.RowHandle) Then
                FocusedRowHandle = hi.RowHandle
                args = New PopupMenuShowingEventArgs(GridMenuType.Row, Nothing, hi)
            Else
                Return
            End If
            RaiseEvent PopupMenuShowing(Me, args)
            If args.Allow AndAlso args.Menu IsNot Nothing AndAlso args.Menu.Items.Count > 0 Then args.Menu.ShowPopup(Dgv(), e.Location)
        End Sub

        Friend Sub OnGridMouseMove(e As MouseEventArgs)
            RaiseEvent MouseMove(Me, e)
            Dim h = CalcHitInfo(e.Location).RowHandle
            If h <> _hoverRow Then
                RefreshRow(_hoverRow) : RefreshRow(h)
                _hoverRow = h
            End If
        End Sub

        Friend Sub OnGridClick(e As EventArgs, dbl As Boolean)
            If dbl Then RaiseEvent DoubleClick(Me, e) Else RaiseEvent Click(Me, e)
        End Sub

        Friend Sub OnCellBeginEdit(e As DataGridViewCellCancelEventArgs)
            Dim ce As New CancelEventArgs
            RaiseShowingEditor(ce)
            Dim be = TryCast(CType(Dgv().Columns(e.ColumnIndex).Tag, GridColumn)?.ColumnEdit, RepositoryItemButtonEdit)
            e.Cancel = ce.Cancel OrElse (be IsNot Nothing AndAlso be.TextEditStyle = TextEditStyles.HideTextEditor) ' no text editor: the value comes from the list
        End Sub

        Friend Sub OnGridCellValueChanged(e As DataGridViewCellEventArgs)
            If _syncing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim col = CType(Dgv().Columns(e.ColumnIndex).Tag, GridColumn)
            OnCellValueChanged(New Base.CellValueChangedEventArgs(e.RowIndex, col, Dgv()(e.ColumnIndex, e.RowIndex).Value))
        End Sub

        ''' <summary>A click on the new-item strip: a new row (InitNewRow raised), its first editable cell in edit mode.</summary>
        Friend Sub AddNewRowAndEdit()
            ' The grid is entered first: a handler of Enter may rebind it, or refuse and move the focus away.
            Dim g = Dgv()
            If g Is Nothing Then Return
            g.Focus()
            If Not g.Focused Then Return
            UpdateCurrentRow()
            AddNewRow()
            If g Is Nothing OrElse FocusedRowHandle < 0 OrElse FocusedRowHandle >= g.Rows.Count Then Return
            Dim dc = g.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible AndAlso Not c.ReadOnly).OrderBy(Function(c) c.DisplayIndex).FirstOrDefault()
            g.Focus()
            If dc Is Nothing Then Return
            g.CurrentCell = g(dc.Index, FocusedRowHandle)
            Dim be = TryCast(CType(dc.Tag, GridColumn).ColumnEdit, RepositoryItemButtonEdit)
            If be Is Nothing OrElse be.TextEditStyle <> TextEditStyles.HideTextEditor Then g.BeginEdit(True)
        End Sub

        Friend Sub OnUserAddedRow(e As DataGridViewRowEventArgs)
            Dim h = e.Row.Index - 1
            If IsValidRowHandle(h) Then OnNewRow(h)
        End Sub

        Friend Sub OnColumnResized(e As DataGridViewColumnEventArgs)
            If _syncing Then Return
            Dim c = CType(e.Column.Tag, GridColumn)
            _syncing = True
            If c IsNot Nothing Then c.Width = e.Column.Width
            _syncing = False
            GridControl.FooterStrip.Invalidate()
        End Sub

        Friend Sub OnColumnMoved()
            If _syncing Then Return
            _syncing = True
            For Each dc As DataGridViewColumn In Dgv().Columns
                If dc.Tag IsNot Nothing Then CType(dc.Tag, GridColumn).VisibleIndex = dc.DisplayIndex
            Next
            _syncing = False
            GridControl.FooterStrip.Invalidate()
        End Sub

        ''' <summary>A combo box editor's items are offered as suggestions in the cell's text editor.</summary>
        Friend Sub OnEditingControlShowing(e As DataGridViewEditingControlShowingEventArgs)
            Dim tb = TryCast(e.Control, TextBox)
            Dim c = FocusedColumn
            If tb Is Nothing OrElse c Is Nothing OrElse Not TypeOf c.ColumnEdit Is XtraEditors.Repository.RepositoryItemComboBox Then Return
            Dim src As New AutoCompleteStringCollection
            For Each it In CType(c.ColumnEdit, XtraEditors.Repository.RepositoryItemComboBox).Items
                src.Add(Convert.ToString(it))
            Next
            tb.AutoCompleteCustomSource = src
            tb.AutoCompleteSource = AutoCompleteSource.CustomSource
            tb.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        End Sub

        Friend Overrides Sub BestFitColumn(column As GridColumn)
            Dim g = Dgv()
            If g Is Nothing Then Return
            Dim dc = g.Columns.Cast(Of DataGridViewColumn).FirstOrDefault(Function(x) x.Tag Is column)
            If dc IsNot Nothing Then column.Width = dc.GetPreferredWidth(DataGridViewAutoSizeColumnMode.AllCells, True)
        End Sub

        Public Sub BestFitColumns()
            For Each c In VisibleColumns
                BestFitColumn(c)
            Next
        End Sub

        ''' <summary>Asks for a filter (DataView RowFilter syntax, e.g. [Qty] > 5) and applies it.</summary>
        Public Sub ShowFilterEditor(column As GridColumn)
            Dim start = If(ActiveFilterString <> "", ActiveFilterString, If(column Is Nothing, "", "[" & column.FieldName & "] = ''"))
            ' DevExpress opens its Filter Editor dialog; here an input box takes DataView
            ' RowFilter text instead. An empty answer, which is also what Cancel gives, leaves the
            ' current filter unchanged, so this box cannot clear a filter.
            Dim f = InputBox("Filter (e.g. [Field] = 'value', [Qty] > 5, [Name] LIKE 'A%'):", "Filter Editor", start)
            If f <> "" Then ActiveFilterString = f
        End Sub

        ''' <summary>The group strip's menu: group by a column, or clear grouping.</summary>
        Friend Sub ShowGroupChooser()
            Dim m As New ContextMenuStrip
            For Each c In Columns.Where(Function(x) x.Visible OrElse x.GroupIndex >= 0)
                Dim col = c
                Dim it As New ToolStripMenuItem(c.GetCaption(), Nothing, Sub(s, e) col.GroupIndex = If(col.GroupIndex >= 0, -1, GroupedColumns.Count))
                it.Checked = c.GroupIndex >= 0
                m.Items.Add(it)
            Next
            m.Items.Add(New ToolStripSeparator)
            m.Items.Add(GridLocalizer.Active.GetLocalizedString(GridStringId.MenuGroupPanelClearGrouping), Nothing, Sub(s, e) ClearGrouping())
            m.Show(GridControl.GroupStrip, New Point(0, GridControl.GroupStrip.Height))
        End Sub

        ''' <summary>A small window that shows or hides columns.</summary>
        Public Sub ShowCustomization()
            ' DevExpress's Customization Form lists the hidden columns so they can be dragged
            ' back. Here a modeless checked list of every column shows or hides each one directly
            ' as it is ticked.
            Dim f As New Form With {.Text = "Customization", .Size = New Size(220, 300), .FormBorderStyle = FormBorderStyle.SizableToolWindow, .StartPosition = FormStartPosition.CenterParent}
            Dim l As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True}
            For Each c In Columns
                l.Items.Add(c, c.Visible)
            Next
            AddHandler l.ItemCheck, Sub(s, e) CType(l.Items(e.Index), GridColumn).Visible = (e.NewValue = CheckState.Checked)
            f.Controls.Add(l)
            f.Show(GridControl)
        End Sub

        ''' <summary>Writes the columns' order, width, visibility, sort and grouping and the filter as XML.</summary>
        Public Sub SaveLayoutToStream(stream As IO.Stream)
            ' The XML is a DataTable with its schema, holding only these seven column values and
            ' the filter. It is not DevExpress's layout format, so layout files are not
            ' interchangeable with DevExpress's own.
            Dim t = LayoutTable()
            t.ExtendedProperties("Filter") = ActiveFilterString
            For Each c In Columns
                t.Rows.Add(c.Name, c.FieldName, c.VisibleIndex, c.Width, CInt(c.SortOrder), c.SortIndex, c.GroupIndex)
            Next
            t.WriteXml(stream, XmlWriteMode.WriteSchema)
        End Sub

        Public Sub RestoreLayoutFromStream(stream As IO.Stream)
            Dim t = LayoutTable()
            t.ReadXml(stream)
            For Each r As DataRow In t.Rows
                Dim c = If(Columns.ColumnByName(CStr(r("Name"))), Columns.ColumnByFieldName(CStr(r("FieldName"))))
                If c Is Nothing Then Continue For
                c.VisibleIndex = CInt(r("VisibleIndex"))
                c.Width = CInt(r("Width"))
                c.SortIndex = CInt(r("SortIndex"))
                c.SortOrder = CType(CInt(r("SortOrder")), ColumnSortOrder)
                c.GroupIndex = CInt(r("GroupIndex"))
            Next
            If t.ExtendedProperties.Contains("Filter") Then ActiveFilterString = CStr(t.ExtendedProperties("Filter"))
        End Sub

        Public Sub SaveLayoutToXml(path As String)
            Using s = IO.File.Create(path)
                SaveLayoutToStream(s)
            End Using
        End Sub

        Public Sub RestoreLayoutFromXml(path As String)
            Using s = IO.File.OpenRead(path)
                RestoreLayoutFromStream(s)
            End Using
        End Sub

        Private Shared Function LayoutTable() As DataTable
            Dim t As New DataTable("GridLayout")
            t.Columns.Add("Name") : t.Columns.Add("FieldName")
            For Each n In {"VisibleIndex", "Width", "SortOrder", "SortIndex", "GroupIndex"}
                t.Columns.Add(n, GetType(Integer))
            Next
            Return t
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid.ViewInfo

    Public Class GridHitInfo
        Public Property HitPoint As Point
        Public Property RowHandle As Integer = XtraGrid.GridControl.InvalidRowHandle
        Public Property Column As GridColumn
        Public Property InColumn As Boolean
        Public Property View As GridView
        Public ReadOnly Property InRow As Boolean
            Get
                Return RowHandle >= 0
            End Get
        End Property
        Public ReadOnly Property InRowCell As Boolean
            Get
                Return RowHandle >= 0 AndAlso Column IsNot Nothing
            End Get
        End Property
    End Class

    Public Class GridViewInfo
        Public ReadOnly Property View As GridView
        Public Sub New(view As GridView)
            Me.View = view
        End Sub
        Public ReadOnly Property GridControl As GridControl
            Get
                Return View.GridControl
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.BandedGrid

    ''' <summary>A band: a caption over a group of columns (kept; the columns show as plain columns).</summary>
    Public Class GridBand
        Inherits Component
        Public Property Caption As String = ""
        Public Property Name As String = ""
        Public Property Width As Integer = 75
        Public Property MinWidth As Integer
        Public Property Visible As Boolean = True
        Public Property VisibleIndex As Integer
        Public ReadOnly Property Columns As New List(Of BandedGridColumn)
        Public ReadOnly Property Children As New GridBandCollection
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
    End Class

    Public Class GridBandCollection
        Inherits ItemCollection(Of GridBand)
    End Class

    Public Class BandedGridColumn
        Inherits GridColumn
        Public Property RowIndex As Integer
        Public Property ColVIndex As Integer
        Public Property OwnerBand As GridBand
    End Class

    Public Class BandedGridView
        Inherits GridView
        Public ReadOnly Property Bands As New GridBandCollection
    End Class

    Public Class AdvBandedGridView
        Inherits BandedGridView
    End Class

End Namespace
