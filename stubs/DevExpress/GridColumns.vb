' Stand-in for DevExpress.XtraGrid.Columns: a grid column (field, caption, width, order, sort, group,
' display format, editor, footer summary). The owning view shows it as a DataGridView column.
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Columns

    Public Enum FixedStyle
        None
        Left
        Right
    End Enum

    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property AllowFocus As Boolean = True
        Public Property AllowMove As Boolean = True
        Public Property AllowSize As Boolean = True
        Public Property AllowSort As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowGroup As DefaultBoolean = DefaultBoolean.Default
        Public Property FixedWidth As Boolean
        Public Property [ReadOnly] As Boolean
        Public Property TabStop As Boolean = True
        Public Property ShowInCustomizationForm As Boolean = True
    End Class

    Public Class OptionsColumnFilter
        Public Property AllowAutoFilter As Boolean = True
        Public Property AllowFilter As Boolean = True
    End Class

    ''' <summary>Display format of a column: FormatType, FormatString and an optional IFormatProvider.</summary>
    Public Class GridFormatInfo
        Inherits FormatInfo
        Public Property Format As IFormatProvider

        Public Function GetDisplayText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Dim fs = If(FormatString, "")
            Try
                Select Case FormatType
                    Case FormatType.Numeric
                        If fs <> "" AndAlso IsNumeric(value) AndAlso Not TypeOf value Is String Then Return String.Format(Format, "{0:" & fs & "}", value)
                    Case FormatType.DateTime
                        If TypeOf value Is Date Then Return String.Format(Format, "{0:" & If(fs = "", "d", fs) & "}", value)
                    Case FormatType.Custom
                        Return String.Format(Format, If(fs = "", "{0}", "{0:" & fs & "}"), value)
                End Select
            Catch ex As FormatException
            End Try
            Return Convert.ToString(value)
        End Function
    End Class

    Public Class GridColumn
        Inherits Component

        Private _visibleIndex As Integer = -1
        Private _sortOrder As ColumnSortOrder
        Private _groupIndex As Integer = -1
        Private _width As Integer = 75
        Private _caption As String = ""
        Private _fieldName As String = ""

        Friend Property Owner As ColumnView
        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property MinWidth As Integer = 20
        Public Property MaxWidth As Integer
        Public Property Fixed As FixedStyle
        Public Property ShowButtonMode As ShowButtonModeEnum
        Public Property ColumnEdit As XtraEditors.Repository.RepositoryItem
        Public Property UnboundType As Object
        Public Property ToolTip As String = ""
        Public Property SortIndex As Integer = -1
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
        Public ReadOnly Property DisplayFormat As New GridFormatInfo
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property OptionsFilter As New OptionsColumnFilter
        Public ReadOnly Property Summary As New GridColumnSummaryItemCollection

        ''' <summary>The column's footer summary (the first of Summary; made on first use).</summary>
        Public ReadOnly Property SummaryItem As GridColumnSummaryItem
            Get
                If Summary.Count = 0 Then Summary.Add(New GridColumnSummaryItem())
                Return CType(Summary(0), GridColumnSummaryItem)
            End Get
        End Property

        Public ReadOnly Property View As ColumnView
            Get
                Return Owner
            End Get
        End Property

        Public Property FieldName As String
            Get
                Return _fieldName
            End Get
            Set(value As String)
                _fieldName = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value
                Changed()
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                Return _visibleIndex
            End Get
            Set(value As Integer)
                _visibleIndex = Math.Max(-1, value)
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visibleIndex >= 0
            End Get
            Set(value As Boolean)
                If value = Visible Then Return
                If Not value Then
                    VisibleIndex = -1
                ElseIf Owner IsNot Nothing Then
                    VisibleIndex = Owner.VisibleColumns.Count
                Else
                    VisibleIndex = 0
                End If
            End Set
        End Property

        Public Property SortOrder As ColumnSortOrder
            Get
                Return _sortOrder
            End Get
            Set(value As ColumnSortOrder)
                _sortOrder = value
                If value = ColumnSortOrder.None Then SortIndex = -1 Else If SortIndex < 0 AndAlso Owner IsNot Nothing Then SortIndex = Owner.Columns.Cast(Of GridColumn).Max(Function(c) c.SortIndex) + 1
                If Owner IsNot Nothing Then Owner.ApplyFilterSort()
            End Set
        End Property

        Public Property GroupIndex As Integer
            Get
                Return _groupIndex
            End Get
            Set(value As Integer)
                _groupIndex = Math.Max(-1, value)
                If Owner IsNot Nothing Then Owner.ApplyFilterSort()
            End Set
        End Property

        Public Function GetCaption() As String
            Return If(_caption <> "", _caption, _fieldName)
        End Function

        Public Function GetTextCaption() As String
            Return GetCaption()
        End Function

        Public Sub BestFit()
            If Owner IsNot Nothing Then Owner.BestFitColumn(Me)
        End Sub

        Private Sub Changed()
            If Owner IsNot Nothing Then Owner.LayoutChanged()
        End Sub

        Public Overrides Function ToString() As String
            Return GetCaption()
        End Function
    End Class

    Public Class GridColumnCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridColumn)

        Private ReadOnly _view As ColumnView

        Public Sub New(view As ColumnView)
            _view = view
        End Sub

        ''' <summary>The column with this field name (or, failing that, this name); Nothing when none.</summary>
        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return ColumnByFieldName(fieldName)
            End Get
        End Property

        Public Function ColumnByFieldName(fieldName As String) As GridColumn
            For Each c In Me
                If String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            ' If no field name matches, the stub looks for a column with that Name, which
            ' DevExpress's ColumnByFieldName does not do.
            Return ColumnByName(fieldName)
        End Function

        Public Function ColumnByName(name As String) As GridColumn
            For Each c In Me
                If String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function

        Public Function AddField(fieldName As String) As GridColumn
            Dim c As New GridColumn With {.FieldName = fieldName, .Name = "col" & fieldName}
            Add(c)
            Return c
        End Function

        Public Function AddVisible(fieldName As String, Optional caption As String = Nothing) As GridColumn
            Dim c = AddField(fieldName)
            If caption IsNot Nothing Then c.Caption = caption
            c.Visible = True
            Return c
        End Function

        Public Sub AddRange(columns As GridColumn())
            For Each c In columns
                Add(c)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            MyBase.InsertItem(index, item)
            item.Owner = _view
            _view.LayoutChanged()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Owner = Nothing
            MyBase.RemoveItem(index)
            _view.LayoutChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each c In Me
                c.Owner = Nothing
            Next
            MyBase.ClearItems()
            _view.LayoutChanged()
        End Sub
    End Class

End Namespace
