' Stand-in for DevExpress.XtraPivotGrid (the DevExpress WinForms pivot grid): a plain control that sums
' the data fields of its DataSource by its row and column fields, with grand totals, and shows the
' result in a DataGridView under a strip of field headers (drag a header to another area, click a row or
' column header to reverse its sort). The layout is saved as the stand-in's own XML.
Imports System.ComponentModel
Imports System.IO
Imports System.Xml
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu

Namespace DevExpress.XtraPivotGrid

    Public Enum PivotArea
        RowArea
        ColumnArea
        FilterArea
        DataArea
    End Enum

    Public Enum PivotGridMenuType
        Header
        HeaderArea
        FieldValue
        Cell
    End Enum

    ''' <summary>
    ''' Only these five summary kinds exist in this stub; the DevExpress enumeration also has
    ''' others, such as standard deviation and variance.
    ''' </summary>
    Public Enum PivotSummaryType
        Sum
        Count
        Average
        Max
        Min
    End Enum

    Public Enum PivotSortOrder
        Ascending
        Descending
    End Enum

    Public Class PivotGridFieldAppearances
        Public ReadOnly Property Header As New AppearanceObject
        Public ReadOnly Property Cell As New AppearanceObject
        Public ReadOnly Property Value As New AppearanceObject
        Public ReadOnly Property CellTotal As New AppearanceObject
        Public ReadOnly Property CellGrandTotal As New AppearanceObject
        Public ReadOnly Property ValueTotal As New AppearanceObject
        Public ReadOnly Property ValueGrandTotal As New AppearanceObject
    End Class

    Public Class PivotGridFieldOptions
        Public Property AllowEdit As Boolean = True
    End Class

    ''' <summary>A field's format: FormatType, FormatString and an optional format provider (e.g. for Boolean texts).</summary>
    Public Class PivotFormatInfo
        Inherits FormatInfo
        Public Property Format As IFormatProvider
    End Class

    Public Class PivotGridField
        Private mCaption As String = ""
        Public Property Name As String = ""
        Public Property FieldName As String = ""
        Public Property Area As PivotArea = PivotArea.FilterArea
        Public Property AreaIndex As Integer = -1
        Public Property Visible As Boolean = True
        Public Property Width As Integer = 100
        Public Property SummaryType As PivotSummaryType = PivotSummaryType.Sum
        Public Property SortOrder As PivotSortOrder = PivotSortOrder.Ascending
        ''' <summary>The field's editor (a repository item); a hyperlink editor makes its cells open on click.</summary>
        Public Property FieldEdit As Object
        Public ReadOnly Property CellFormat As New PivotFormatInfo
        Public ReadOnly Property ValueFormat As New PivotFormatInfo
        Public ReadOnly Property TotalCellFormat As New PivotFormatInfo
        Public ReadOnly Property TotalValueFormat As New PivotFormatInfo
        Public ReadOnly Property Appearance As New PivotGridFieldAppearances
        Public ReadOnly Property Options As New PivotGridFieldOptions
        Public Sub New()
        End Sub
        Public Sub New(fieldName As String, area As PivotArea)
            Me.FieldName = fieldName
            Me.Area = area
        End Sub
        Public Property Caption As String
            Get
                Return If(mCaption = "", FieldName, mCaption)
            End Get
            Set(value As String)
                mCaption = If(value, "")
            End Set
        End Property
    End Class

    Public Class PivotGridFieldCollection
        Inherits ObjectModel.Collection(Of PivotGridField)
        Private ReadOnly mOwner As PivotGridControl
        Friend Sub New(owner As PivotGridControl)
            mOwner = owner
        End Sub
        ''' <summary>The field bound to the data column fieldName (or, failing that, so named); Nothing if none.</summary>
        Default Public Overloads ReadOnly Property Item(fieldName As String) As PivotGridField
            Get
                Return If(Me.FirstOrDefault(Function(f) String.Equals(f.FieldName, fieldName, StringComparison.OrdinalIgnoreCase)),
                          Me.FirstOrDefault(Function(f) f.Name = fieldName))
            End Get
        End Property
        Public Sub AddRange(fields As PivotGridField())
            For Each f In fields
                Add(f)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As PivotGridField)
            MyBase.InsertItem(index, item)
            mOwner.LayoutChanged()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            mOwner.LayoutChanged()
        End Sub
    End Class

    Public Class PivotGridStyleFormatCondition
        Public ReadOnly Property Appearance As New AppearanceObject With {.Font = Control.DefaultFont}
        Public Property ApplyToCell As Boolean = True
        Public Property ApplyToCustomTotalCell As Boolean
        Public Property ApplyToGrandTotalCell As Boolean
        Public Property ApplyToTotalCell As Boolean
        ''' <summary>A DevExpress.XtraGrid.FormatConditionEnum value (Equal, NotEqual, Greater, GreaterOrEqual, Less, LessOrEqual, Between); read by its name.</summary>
        Public Property Condition As Object
        ''' <summary>The data field whose cells the rule checks; Nothing checks every data field.</summary>
        Public Property Field As PivotGridField
        Public Property Value1 As Object
        Public Property Value2 As Object

        Friend Function Matches(v As Object) As Boolean
            If v Is Nothing OrElse IsDBNull(v) Then Return False
            Select Case Convert.ToString(Condition)
                Case "Equal" : Return Compare(v, Value1) = 0
                Case "NotEqual" : Return Compare(v, Value1) <> 0
                Case "Greater" : Return Compare(v, Value1) > 0
                Case "GreaterOrEqual" : Return Compare(v, Value1) >= 0
                Case "Less" : Return Compare(v, Value1) < 0
                Case "LessOrEqual" : Return Compare(v, Value1) <= 0
                Case "Between" : Return Compare(v, Value1) >= 0 AndAlso Compare(v, Value2) <= 0
            End Select
            Return False
        End Function

        ''' <summary>Numbers compare as numbers, anything else as text (case-insensitive).</summary>
        Private Shared Function Compare(v As Object, rule As Object) As Integer
            Dim a, b As Double
            If Double.TryParse(Convert.ToString(v), a) AndAlso Double.TryParse(Convert.ToString(rule), b) Then Return a.CompareTo(b)
            Return String.Compare(Convert.ToString(v), Convert.ToString(rule), StringComparison.OrdinalIgnoreCase)
        End Function
    End Class

    Public Class PivotGridFormatConditionCollection
        Inherits ObjectModel.Collection(Of PivotGridStyleFormatCondition)
        Private ReadOnly mOwner As PivotGridControl
        Friend Sub New(owner As PivotGridControl)
            mOwner = owner
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As PivotGridStyleFormatCondition)
            MyBase.InsertItem(index, item)
            mOwner.LayoutChanged()
        End Sub
    End Class

    ''' <summary>The grid's editors; Add(kind) records the kind's name and returns it.</summary>
    Public Class PivotRepositoryItemCollection
        Inherits List(Of Object)
        ''' <summary>
        ''' Returns the given name string itself, not a new editor object as the DevExpress
        ''' repository collection does, so callers get back only the kind's name.
        ''' </summary>
        Public Overloads Function Add(kind As String) As Object
            MyBase.Add(kind)
            Return kind
        End Function
    End Class

    Public Class PivotGridAppearancesPrint
        Public ReadOnly Property Cell As New AppearanceObject
        Public ReadOnly Property CustomTotalCell As New AppearanceObject
        Public ReadOnly Property FieldHeader As New AppearanceObject
        Public ReadOnly Property FieldValue As New AppearanceObject
        Public ReadOnly Property FieldValueGrandTotal As New AppearanceObject
        Public ReadOnly Property FieldValueTotal As New AppearanceObject
        Public ReadOnly Property GrandTotalCell As New AppearanceObject
        Public ReadOnly Property Lines As New AppearanceObject
        Public ReadOnly Property TotalCell As New AppearanceObject
    End Class

    Public Class PivotGridOptionsCustomization
        ''' <summary>
        ''' AllowFilter is never read here, and the stub offers no way to filter field values, while
        ''' the DevExpress grid lets users filter a field through its header.
        ''' </summary>
        Public Property AllowFilter As Boolean = True
        Public Property AllowSort As Boolean = True
        Public Property AllowDrag As Boolean = True
    End Class

    Public Class PivotGridOptionsLayoutColumns
        Public Property RemoveOldColumns As Boolean = True
        Public Property StoreAllOptions As Boolean
    End Class

    Public Class PivotGridOptionsLayout
        Public ReadOnly Property Columns As New PivotGridOptionsLayoutColumns
    End Class

    Public Class PivotGridOptionsPrint
        Public Property ColumnFieldValueSeparator As Integer
        Public Property PrintColumnHeaders As DefaultBoolean = DefaultBoolean.Default
        Public Property PrintDataHeaders As DefaultBoolean = DefaultBoolean.Default
        Public Property PrintFilterHeaders As DefaultBoolean = DefaultBoolean.Default
        Public Property PrintHeadersOnEveryPage As Boolean
        Public Property PrintHorzLines As DefaultBoolean = DefaultBoolean.Default
        Public Property PrintRowHeaders As DefaultBoolean = DefaultBoolean.Default
        Public Property PrintVertLines As DefaultBoolean = DefaultBoolean.Default
        Public Property UsePrintAppearance As Boolean
    End Class

    Public Class PivotGridOptionsView
        Public Property HeaderFilterButtonShowMode As XtraEditors.Controls.FilterButtonShowMode
    End Class

    Public Class PopupMenuShowingEventArgs
        Inherits EventArgs
        Public Property Menu As DXPopupMenu
        Public Property MenuType As PivotGridMenuType
        Public Property Field As PivotGridField
        Public Property Allow As Boolean = True
    End Class

    Public Class PivotGridControl
        Inherits Control
        Implements ISupportInitialize, DevExpress.XtraPrinting.IPrintable

        Public Event PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs)

        Private mDataSource As Object
        Private mPending As Boolean
        Private ReadOnly mHeaders As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True, .BackColor = SystemColors.Control, .AllowDrop = True}
        ''' <summary>The result table: row field values, then one column per column value and data field, then grand totals.</summary>
        Public ReadOnly Property Grid As New DataGridView With {
            .Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
            .AllowUserToResizeRows = False, .RowHeadersVisible = False, .BackgroundColor = Color.White,
            .BorderStyle = BorderStyle.None, .SelectionMode = DataGridViewSelectionMode.CellSelect}
        ' What each result cell shows: its field and raw value (for hyperlinks and menus).
        Private mCellFields As New Dictionary(Of DataGridViewCell, KeyValuePair(Of PivotGridField, Object))

        Public ReadOnly Property Fields As PivotGridFieldCollection
        Public ReadOnly Property FormatConditions As PivotGridFormatConditionCollection
        Public ReadOnly Property RepositoryItems As New PivotRepositoryItemCollection
        Public ReadOnly Property AppearancePrint As New PivotGridAppearancesPrint
        Public ReadOnly Property OptionsCustomization As New PivotGridOptionsCustomization
        Public ReadOnly Property OptionsLayout As New PivotGridOptionsLayout
        Public ReadOnly Property OptionsPrint As New PivotGridOptionsPrint
        Public ReadOnly Property OptionsView As New PivotGridOptionsView

        Public Sub New()
            Fields = New PivotGridFieldCollection(Me)
            FormatConditions = New PivotGridFormatConditionCollection(Me)
            Grid.RowTemplate.Height = 20
            Controls.Add(Grid)
            Controls.Add(mHeaders)
            AddHandler mHeaders.MouseUp, Sub(s, e) If e.Button = MouseButtons.Right Then ShowMenu(PivotGridMenuType.HeaderArea, Nothing, mHeaders, e.Location)
            AddHandler mHeaders.DragEnter, Sub(s, e) e.Effect = DragDropEffects.Move
            AddHandler Grid.CellMouseUp, AddressOf Grid_CellMouseUp
            AddHandler Grid.CellClick, AddressOf Grid_CellClick
        End Sub

        ''' <summary>A DataTable, DataView or DataSet (its first table).</summary>
        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(value As Object)
                mDataSource = value
                LayoutChanged()
            End Set
        End Property

        ''' <summary>
        ''' Empty in this stub, unlike DevExpress, where BeginInit holds back updates until EndInit;
        ''' here changes made in between are only batched by the deferred rebuild in LayoutChanged.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            LayoutChanged()
        End Sub

        ''' <summary>Rebuilds the result soon (once the control has a window), so that settings made in a row apply together.</summary>
        Friend Sub LayoutChanged()
            If mPending OrElse Not IsHandleCreated Then Return
            mPending = True
            BeginInvoke(New MethodInvoker(AddressOf RefreshData))
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            RefreshData()
        End Sub

        Private Function AreaFields(area As PivotArea) As List(Of PivotGridField)
            Return Fields.Where(Function(f) f.Visible AndAlso f.Area = area).
                OrderBy(Function(f) f.AreaIndex).ThenBy(Function(f) Fields.IndexOf(f)).ToList()
        End Function

        Private Function SourceTable() As DataTable
            If TypeOf mDataSource Is DataTable Then Return CType(mDataSource, DataTable)
            If TypeOf mDataSource Is DataView Then Return CType(mDataSource, DataView).ToTable()
            If TypeOf mDataSource Is DataSet AndAlso CType(mDataSource, DataSet).Tables.Count > 0 Then Return CType(mDataSource, DataSet).Tables(0)
            ' Any other source, such as a list of objects, yields no data here, while the
            ' DevExpress grid also binds to IList and IListSource sources.
            Return Nothing
        End Function

        ''' <summary>Sums the data fields of the DataSource by the row and column fields and shows the result.</summary>
        Public Sub RefreshData()
            mPending = False
            Dim rowF = AreaFields(PivotArea.RowArea), colF = AreaFields(PivotArea.ColumnArea), dataF = AreaFields(PivotArea.DataArea)
            Dim table = SourceTable()
            Dim rowKeys As New Dictionary(Of String, Object()), colKeys As New Dictionary(Of String, Object())
            Dim values As New Dictionary(Of String, List(Of Object))
            If table IsNot Nothing Then
                For Each r As DataRow In table.Rows
                    If r.RowState = DataRowState.Deleted Then Continue For
                    Dim rk = KeyOf(r, rowF, rowKeys), ck = KeyOf(r, colF, colKeys)
                    For d = 0 To dataF.Count - 1
                        Dim v = If(table.Columns.Contains(dataF(d).FieldName), r(dataF(d).FieldName), Nothing)
                        For Each k In {rk & vbTab & ck, rk & vbTab & "*", "*" & vbTab & ck, "*" & vbTab & "*"}
                            Dim lst As List(Of Object) = Nothing
                            If Not values.TryGetValue(k & vbTab & d, lst) Then lst = New List(Of Object) : values(k & vbTab & d) = lst
                            lst.Add(v)
                        Next
                    Next
                Next
            End If
            ' Only grand totals are built; with two or more row or column fields the DevExpress
            ' grid also shows a total for each outer field value, which this stub never produces.
            Dim rows = SortKeys(rowKeys, rowF), cols = SortKeys(colKeys, colF)

            Grid.SuspendLayout()
            Grid.Rows.Clear()
            Grid.Columns.Clear()
            mCellFields.Clear()
            ' Columns: row fields, then each column value by each data field, then the grand totals.
            Dim colDefs As New List(Of KeyValuePair(Of String, Integer)) ' column key, data field index
            For Each f In rowF
                AddColumn(f.Caption, f.Width, f.Appearance.Value)
            Next
            Dim suffix = Function(d As Integer) If(dataF.Count > 1, " - " & dataF(d).Caption, "")
            For Each ck In cols
                For d = 0 To dataF.Count - 1
                    If colF.Count = 0 Then
                        AddColumn(dataF(d).Caption, dataF(d).Width, dataF(d).Appearance.Cell)
                    Else
                        AddColumn(String.Join(" | ", colKeys(ck).Select(Function(v, i) Fmt(colF(i).ValueFormat, v))) & suffix(d), dataF(d).Width, dataF(d).Appearance.Cell)
                    End If
                    colDefs.Add(New KeyValuePair(Of String, Integer)(ck, d))
                Next
            Next
            If colF.Count > 0 Then
                For d = 0 To dataF.Count - 1
                    AddColumn("Grand Total" & suffix(d), dataF(d).Width, dataF(d).Appearance.CellGrandTotal)
                    colDefs.Add(New KeyValuePair(Of String, Integer)("*", d))
                Next
            End If
            If Grid.Columns.Count = 0 Then AddColumn("", 100, Nothing)
            ' Rows: each row value, then the grand total row.
            If rowF.Count = 0 Then rows.Clear()
            rows.Add("*")
            For Each rk In rows
                Dim gr = Grid.Rows(Grid.Rows.Add())
                For i = 0 To rowF.Count - 1
                    If rk = "*" Then
                        If i = 0 Then gr.Cells(0).Value = "Grand Total"
                    Else
                        Dim v = rowKeys(rk)(i)
                        gr.Cells(i).Value = Fmt(rowF(i).ValueFormat, v)
                        mCellFields(gr.Cells(i)) = New KeyValuePair(Of PivotGridField, Object)(rowF(i), v)
                    End If
                Next
                For c = 0 To colDefs.Count - 1
                    Dim df = dataF(colDefs(c).Value), lst As List(Of Object) = Nothing
                    If Not values.TryGetValue(rk & vbTab & colDefs(c).Key & vbTab & colDefs(c).Value, lst) Then Continue For
                    Dim v = Summarize(lst, df.SummaryType)
                    Dim cell = gr.Cells(rowF.Count + c)
                    cell.Value = Fmt(df.CellFormat, v)
                    mCellFields(cell) = New KeyValuePair(Of PivotGridField, Object)(df, v)
                    Dim total = rk = "*" OrElse colDefs(c).Key = "*"
                    For Each fc In FormatConditions
                        ' Only ApplyToCell and ApplyToGrandTotalCell are consulted;
                        ' ApplyToTotalCell and ApplyToCustomTotalCell are never read, whereas
                        ' DevExpress uses them to style total cells.
                        If (fc.Field Is Nothing OrElse fc.Field Is df) AndAlso If(total, fc.ApplyToGrandTotalCell, fc.ApplyToCell) AndAlso fc.Matches(v) Then
                            If fc.Appearance.Options.UseBackColor Then cell.Style.BackColor = fc.Appearance.BackColor
                            If fc.Appearance.Options.UseForeColor Then cell.Style.ForeColor = fc.Appearance.ForeColor
                            If fc.Appearance.Options.UseFont Then cell.Style.Font = fc.Appearance.Font
                        End If
                    Next
                Next
                If rk = "*" Then gr.DefaultCellStyle.Font = New Font(Grid.Font, FontStyle.Bold)
            Next
            Grid.ResumeLayout()
            Grid.ClearSelection()
            BuildHeaders()
        End Sub

        Private Sub AddColumn(header As String, width As Integer, app As AppearanceObject)
            Dim c As New DataGridViewTextBoxColumn With {.HeaderText = header, .Width = Math.Max(width, 20), .SortMode = DataGridViewColumnSortMode.NotSortable}
            If app IsNot Nothing Then
                If app.ForeColor <> Color.Empty Then c.DefaultCellStyle.ForeColor = app.ForeColor
                Select Case app.TextOptions.HAlignment
                    Case HorzAlignment.Center : c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Case HorzAlignment.Far : c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End Select
            End If
            Grid.Columns.Add(c)
        End Sub

        ''' <summary>The key of row r over the given fields (their values joined), recording the values the first time.</summary>
        Private Shared Function KeyOf(r As DataRow, fl As List(Of PivotGridField), keys As Dictionary(Of String, Object())) As String
            Dim vals = fl.Select(Function(f) If(r.Table.Columns.Contains(f.FieldName), r(f.FieldName), DBNull.Value)).ToArray()
            Dim k = String.Join(ChrW(1), vals.Select(Function(v) Convert.ToString(v)))
            If Not keys.ContainsKey(k) Then keys(k) = vals
            Return k
        End Function

        Private Shared Function SortKeys(keys As Dictionary(Of String, Object()), fl As List(Of PivotGridField)) As List(Of String)
            Dim l = keys.Keys.ToList()
            l.Sort(Function(a, b)
                       For i = 0 To fl.Count - 1
                           Dim c = CompareValues(keys(a)(i), keys(b)(i))
                           If c <> 0 Then Return If(fl(i).SortOrder = PivotSortOrder.Descending, -c, c)
                       Next
                       Return 0
                   End Function)
            Return l
        End Function

        Private Shared Function CompareValues(a As Object, b As Object) As Integer
            If IsDBNull(a) OrElse a Is Nothing Then Return If(IsDBNull(b) OrElse b Is Nothing, 0, -1)
            If IsDBNull(b) OrElse b Is Nothing Then Return 1
            If a.GetType() Is b.GetType() AndAlso TypeOf a Is IComparable Then Return CType(a, IComparable).CompareTo(b)
            Return String.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCulture)
        End Function

        ''' <summary>Sum, Count, Average, Max or Min of the values (nulls skipped); values that are not numbers give their Max (Min for Min).</summary>
        Private Shared Function Summarize(vals As List(Of Object), t As PivotSummaryType) As Object
            Dim present = vals.Where(Function(v) v IsNot Nothing AndAlso Not IsDBNull(v)).ToList()
            If t = PivotSummaryType.Count Then Return present.Count
            If present.Count = 0 Then Return Nothing
            If present.All(Function(v) Type.GetTypeCode(v.GetType()) >= TypeCode.SByte AndAlso Type.GetTypeCode(v.GetType()) <= TypeCode.Decimal) Then
                Dim d = present.Select(Function(v) Convert.ToDecimal(v)).ToList()
                Select Case t
                    Case PivotSummaryType.Average : Return d.Average()
                    Case PivotSummaryType.Max : Return d.Max()
                    Case PivotSummaryType.Min : Return d.Min()
                    Case Else : Return d.Sum()
                End Select
            End If
            present.Sort(AddressOf CompareValues)
            Return If(t = PivotSummaryType.Min, present.First(), present.Last())
        End Function

        ''' <summary>A value as text by a field's format: the format provider, else FormatString for numbers and dates.</summary>
        Friend Shared Function Fmt(fi As PivotFormatInfo, v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If fi IsNot Nothing AndAlso fi.Format IsNot Nothing Then
                Return String.Format(fi.Format, If(fi.FormatString = "", "{0}", "{0:" & fi.FormatString & "}"), v)
            End If
            If fi IsNot Nothing AndAlso fi.FormatType <> FormatType.None AndAlso fi.FormatString <> "" AndAlso TypeOf v Is IFormattable Then
                Return CType(v, IFormattable).ToString(fi.FormatString, Nothing)
            End If
            Return v.ToString()
        End Function

        ' --- field header strip: right-click for the header menu, drag to move, click to reverse the sort ---

        Private Sub BuildHeaders()
            mHeaders.SuspendLayout()
            mHeaders.Controls.Clear()
            For Each a In {PivotArea.FilterArea, PivotArea.DataArea, PivotArea.ColumnArea, PivotArea.RowArea}
                AddHeader(a.ToString().Replace("Area", "") & ":", Nothing, a)
                For Each f In AreaFields(a)
                    AddHeader(f.Caption & If(a = PivotArea.RowArea OrElse a = PivotArea.ColumnArea, If(f.SortOrder = PivotSortOrder.Ascending, " ▲", " ▼"), ""), f, a)
                Next
            Next
            mHeaders.ResumeLayout()
        End Sub

        Private Sub AddHeader(text As String, f As PivotGridField, area As PivotArea)
            ' Compatible text rendering: else (the program's default) Mono sizes a bordered label too short to draw its text.
            Dim l As New Label With {.Text = text, .AutoSize = True, .Tag = area, .AllowDrop = True, .Margin = New Padding(2), .UseCompatibleTextRendering = True,
                .BorderStyle = If(f Is Nothing, BorderStyle.None, BorderStyle.FixedSingle), .ForeColor = If(f Is Nothing, Color.Gray, ForeColor)}
            AddHandler l.MouseDown, Sub(s, e)
                                        If f IsNot Nothing AndAlso e.Button = MouseButtons.Left AndAlso OptionsCustomization.AllowDrag Then
                                            If l.DoDragDrop(f, DragDropEffects.Move) = DragDropEffects.None Then HeaderClick(f)
                                        End If
                                    End Sub
            AddHandler l.MouseUp, Sub(s, e) If e.Button = MouseButtons.Right Then ShowMenu(If(f Is Nothing, PivotGridMenuType.HeaderArea, PivotGridMenuType.Header), f, l, e.Location)
            AddHandler l.DragEnter, Sub(s, e) e.Effect = If(e.Data.GetDataPresent(GetType(PivotGridField)), DragDropEffects.Move, DragDropEffects.None)
            AddHandler l.DragDrop, Sub(s, e) MoveField(CType(e.Data.GetData(GetType(PivotGridField)), PivotGridField), area, f)
            mHeaders.Controls.Add(l)
        End Sub

        Private Sub HeaderClick(f As PivotGridField)
            If Not OptionsCustomization.AllowSort OrElse Not (f.Area = PivotArea.RowArea OrElse f.Area = PivotArea.ColumnArea) Then Return
            f.SortOrder = If(f.SortOrder = PivotSortOrder.Ascending, PivotSortOrder.Descending, PivotSortOrder.Ascending)
            RefreshData()
        End Sub

        ''' <summary>Puts field f into area, before the field "before" (at the end when Nothing), and renumbers the area.</summary>
        Public Sub MoveField(f As PivotGridField, area As PivotArea, before As PivotGridField)
            If f Is Nothing OrElse f Is before Then Return
            Dim l = AreaFields(area)
            l.Remove(f)
            Dim i = If(before Is Nothing, l.Count, l.IndexOf(before))
            l.Insert(If(i < 0, l.Count, i), f)
            f.Area = area
            For n = 0 To l.Count - 1
                l(n).AreaIndex = n
            Next
            RefreshData()
        End Sub

        Private Sub ShowMenu(type As PivotGridMenuType, f As PivotGridField, c As Control, p As Point)
            Dim e As New PopupMenuShowingEventArgs With {.Menu = New DXPopupMenu, .MenuType = type, .Field = f}
            RaiseEvent PopupMenuShowing(Me, e)
            If e.Allow AndAlso e.Menu.Items.Any(Function(i) i.Visible) Then e.Menu.ShowPopup(c, p)
        End Sub

        Private Function CellField(row As Integer, col As Integer) As KeyValuePair(Of PivotGridField, Object)
            Dim kv As KeyValuePair(Of PivotGridField, Object) = Nothing
            If row >= 0 AndAlso col >= 0 Then mCellFields.TryGetValue(Grid.Rows(row).Cells(col), kv)
            Return kv
        End Function

        Private Sub Grid_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs)
            If e.Button <> MouseButtons.Right Then Return
            Dim kv = CellField(e.RowIndex, e.ColumnIndex)
            Dim type = If(e.RowIndex < 0 OrElse (kv.Key IsNot Nothing AndAlso kv.Key.Area <> PivotArea.DataArea), PivotGridMenuType.FieldValue, PivotGridMenuType.Cell)
            ShowMenu(type, kv.Key, Grid, Grid.PointToClient(Control.MousePosition))
        End Sub

        ''' <summary>A cell of a field whose editor is a hyperlink editor opens its text.</summary>
        Private Sub Grid_CellClick(sender As Object, e As DataGridViewCellEventArgs)
            Dim kv = CellField(e.RowIndex, e.ColumnIndex)
            If kv.Key Is Nothing OrElse kv.Key.FieldEdit Is Nothing OrElse Not TypeName(kv.Key.FieldEdit).Contains("HyperLink") Then Return
            Dim target = Convert.ToString(kv.Value)
            If target <> "" Then
                Try
                    Process.Start(target)
                Catch ex As Exception
                End Try
            End If
        End Sub

        ' --- layout: the fields' area, order, visibility, width and sort, as XML ---

        Public Sub SaveLayoutToStream(stream As Stream)
            Dim s As New XmlWriterSettings With {.Indent = True, .CloseOutput = False}
            Using w = XmlWriter.Create(stream, s)
                w.WriteStartElement("PivotGridLayout")
                For Each f In Fields
                    w.WriteStartElement("Field")
                    w.WriteAttributeString("Name", f.Name)
                    w.WriteAttributeString("FieldName", f.FieldName)
                    w.WriteAttributeString("Area", f.Area.ToString())
                    w.WriteAttributeString("AreaIndex", f.AreaIndex.ToString())
                    w.WriteAttributeString("Visible", f.Visible.ToString())
                    w.WriteAttributeString("Width", f.Width.ToString())
                    w.WriteAttributeString("SortOrder", f.SortOrder.ToString())
                    w.WriteAttributeString("SummaryType", f.SummaryType.ToString())
                    w.WriteEndElement()
                Next
                w.WriteEndElement()
            End Using
        End Sub

        ''' <summary>Applies a saved layout to the fields it names; with OptionsLayout.Columns.RemoveOldColumns, fields it does not name are removed.</summary>
        Public Sub RestoreLayoutFromStream(stream As Stream)
            Dim doc As New XmlDocument
            doc.Load(stream)
            Dim seen As New List(Of PivotGridField)
            For Each x As XmlElement In doc.DocumentElement.SelectNodes("Field")
                Dim f = If(Fields.FirstOrDefault(Function(p) p.Name <> "" AndAlso p.Name = x.GetAttribute("Name")), Fields(x.GetAttribute("FieldName")))
                If f Is Nothing Then Continue For
                f.Area = CType([Enum].Parse(GetType(PivotArea), x.GetAttribute("Area")), PivotArea)
                f.AreaIndex = CInt(x.GetAttribute("AreaIndex"))
                f.Visible = CBool(x.GetAttribute("Visible"))
                f.Width = CInt(x.GetAttribute("Width"))
                f.SortOrder = CType([Enum].Parse(GetType(PivotSortOrder), x.GetAttribute("SortOrder")), PivotSortOrder)
                f.SummaryType = CType([Enum].Parse(GetType(PivotSummaryType), x.GetAttribute("SummaryType")), PivotSummaryType)
                seen.Add(f)
            Next
            If OptionsLayout.Columns.RemoveOldColumns Then
                For Each f In Fields.Except(seen).ToList()
                    Fields.Remove(f)
                Next
            End If
            LayoutChanged()
        End Sub
    End Class

End Namespace
