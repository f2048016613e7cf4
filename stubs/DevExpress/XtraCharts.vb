' Stand-in for DevExpress.XtraCharts (the DevExpress WinForms chart): ChartControl draws its series from
' their bound data with plain GDI+ (Mono's System.Windows.Forms.DataVisualization only throws): bars,
' lines, splines, steps, areas (side by side, stacked, 100% stacked), points and bubbles on one X/Y
' diagram, or pies, doughnuts and funnels; titles, axis titles, axis label formats and a legend.
' Rows with the same argument text (after the X axis format) are summed into one point. 3-D views draw
' as their flat kind. Hit tests and hot tracking report the series point under the mouse.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace DevExpress.XtraCharts

    Friend Enum ViewKind
        Bar
        Line
        Spline
        StepLine
        Area
        Point
        Bubble
        Pie
        Doughnut
        Funnel
    End Enum

    ''' <summary>A series view: how its points are drawn, read from the view's type name (kind, stacked or stacked to 100%, 3-D).</summary>
    Public MustInherit Class SeriesViewBase
        Friend ReadOnly Property Kind As ViewKind
            Get
                Dim n = Me.GetType().Name
                For Each k In {"Bar", "Gantt", "StepLine", "SplineArea", "Spline", "Area", "Line", "Bubble", "Point", "Doughnut", "Pie", "Funnel"}
                    If n.Contains(k) Then Return CType([Enum].Parse(GetType(ViewKind), k.Replace("Gantt", "Bar").Replace("SplineArea", "Area")), ViewKind)
                Next
                Return ViewKind.Bar
            End Get
        End Property
        Friend ReadOnly Property Stack As Integer
            Get
                Return If(Me.GetType().Name.StartsWith("FullStacked"), 2, If(Me.GetType().Name.StartsWith("Stacked"), 1, 0))
            End Get
        End Property
        Friend ReadOnly Property IsSimple As Boolean
            Get
                Return Kind = ViewKind.Pie OrElse Kind = ViewKind.Doughnut OrElse Kind = ViewKind.Funnel
            End Get
        End Property
        Friend ReadOnly Property Is3D As Boolean
            Get
                Return Me.GetType().Name.Contains("3D") OrElse Me.GetType().Name.StartsWith("Manhattan")
            End Get
        End Property
    End Class

    Public Class SideBySideBarSeriesView : Inherits SeriesViewBase : End Class
    Public Class StackedBarSeriesView : Inherits SeriesViewBase : End Class
    Public Class FullStackedBarSeriesView : Inherits SeriesViewBase : End Class
    Public Class SideBySideBar3DSeriesView : Inherits SeriesViewBase : End Class
    Public Class StackedBar3DSeriesView : Inherits SeriesViewBase : End Class
    Public Class FullStackedBar3DSeriesView : Inherits SeriesViewBase : End Class
    Public Class ManhattanBarSeriesView : Inherits SeriesViewBase : End Class
    Public Class OverlappedGanttSeriesView : Inherits SeriesViewBase : End Class
    Public Class SideBySideGanttSeriesView : Inherits SeriesViewBase : End Class
    Public Class OverlappedRangeBarSeriesView : Inherits SeriesViewBase : End Class
    Public Class SideBySideRangeBarSeriesView : Inherits SeriesViewBase : End Class
    Public Class LineSeriesView : Inherits SeriesViewBase : End Class
    Public Class Line3DSeriesView : Inherits SeriesViewBase : End Class
    Public Class ScatterLineSeriesView : Inherits SeriesViewBase : End Class
    Public Class StepLineSeriesView : Inherits SeriesViewBase : End Class
    Public Class StepLine3DSeriesView : Inherits SeriesViewBase : End Class
    Public Class SplineSeriesView : Inherits SeriesViewBase : End Class
    Public Class Spline3DSeriesView : Inherits SeriesViewBase : End Class
    Public Class AreaSeriesView : Inherits SeriesViewBase : End Class
    Public Class Area3DSeriesView : Inherits SeriesViewBase : End Class
    Public Class StackedAreaSeriesView : Inherits SeriesViewBase : End Class
    Public Class StackedArea3DSeriesView : Inherits SeriesViewBase : End Class
    Public Class FullStackedAreaSeriesView : Inherits SeriesViewBase : End Class
    Public Class FullStackedArea3DSeriesView : Inherits SeriesViewBase : End Class
    Public Class SplineAreaSeriesView : Inherits SeriesViewBase : End Class
    Public Class SplineArea3DSeriesView : Inherits SeriesViewBase : End Class
    Public Class StackedSplineAreaSeriesView : Inherits SeriesViewBase : End Class
    Public Class StackedSplineArea3DSeriesView : Inherits SeriesViewBase : End Class
    Public Class FullStackedSplineAreaSeriesView : Inherits SeriesViewBase : End Class
    Public Class FullStackedSplineArea3DSeriesView : Inherits SeriesViewBase : End Class
    Public Class PointSeriesView : Inherits SeriesViewBase : End Class
    Public Class BubbleSeriesView : Inherits SeriesViewBase : End Class
    Public Class PieSeriesView : Inherits SeriesViewBase : End Class
    Public Class Pie3DSeriesView : Inherits SeriesViewBase : End Class
    Public Class DoughnutSeriesView : Inherits SeriesViewBase : End Class
    Public Class Doughnut3DSeriesView : Inherits SeriesViewBase : End Class
    Public Class FunnelSeriesView : Inherits SeriesViewBase : End Class
    Public Class Funnel3DSeriesView : Inherits SeriesViewBase : End Class

    Public Class SeriesLabelBase
        Implements ISupportInitialize
        Public Property Visible As Boolean
        Public Property LineVisible As Boolean
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SideBySideBarSeriesLabel
        Inherits SeriesLabelBase
    End Class

    Public Enum NumericFormat
        General
        Scientific
        FixedPoint
        Currency
        Percent
        Number
    End Enum

    Public Enum DateTimeFormat
        General
        ShortDate
        LongDate
        MonthAndDay
        MonthAndYear
        Year
        Custom
    End Enum

    Public Class NumericOptions
        Public Property Format As NumericFormat = NumericFormat.General
        Public Property Precision As Integer = 2
    End Class

    Public Class DateTimeOptions
        Public Property Format As DateTimeFormat = DateTimeFormat.General
        Public Property FormatString As String = ""
    End Class

    Public Class ChartTitle
        Public Property Text As String = ""
        Public Property Visible As Boolean = True
        Public Property Font As Font
        Public Property TextColor As Color = Color.Empty
    End Class

    Public Class AxisTitle
        Inherits ChartTitle
        Public Sub New()
            Visible = False
        End Sub
    End Class

    Public Class ScrollingRange
        Public Property SideMarginsEnabled As Boolean
    End Class

    Public Class AxisRange
        Public Property SideMarginsEnabled As Boolean
        Public ReadOnly Property ScrollingRange As New ScrollingRange
    End Class

    ''' <summary>An axis: its title and the formats of its labels (numbers by NumericOptions, dates by DateTimeOptions).</summary>
    Public Class Axis
        Public ReadOnly Property Title As New AxisTitle
        Public ReadOnly Property Range As New AxisRange
        Public ReadOnly Property NumericOptions As New NumericOptions
        Public ReadOnly Property DateTimeOptions As New DateTimeOptions
        Public Property VisibleInPanesSerializable As String
        Public Property Visible As Boolean = True

        Public Function FormatValue(v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If TypeOf v Is DateTime Then
                Dim d = CDate(v)
                Select Case DateTimeOptions.Format
                    Case DateTimeFormat.ShortDate : Return d.ToString("d")
                    Case DateTimeFormat.LongDate : Return d.ToString("D")
                    Case DateTimeFormat.MonthAndDay : Return d.ToString("MMM d")
                    Case DateTimeFormat.MonthAndYear : Return d.ToString("MMM yyyy")
                    Case DateTimeFormat.Year : Return d.ToString("yyyy")
                    Case DateTimeFormat.Custom : Return d.ToString(DateTimeOptions.FormatString)
                    Case Else : Return If(d.TimeOfDay = TimeSpan.Zero, d.ToString("d"), d.ToString("g"))
                End Select
            End If
            Dim code = Type.GetTypeCode(v.GetType())
            If code >= TypeCode.SByte AndAlso code <= TypeCode.Decimal Then
                Dim p = NumericOptions.Precision.ToString()
                Select Case NumericOptions.Format
                    Case NumericFormat.Scientific : Return CDbl(v).ToString("E" & p)
                    Case NumericFormat.FixedPoint : Return CDbl(v).ToString("F" & p)
                    Case NumericFormat.Currency : Return CDbl(v).ToString("C" & p)
                    Case NumericFormat.Percent : Return CDbl(v).ToString("P" & p)
                    Case NumericFormat.Number : Return CDbl(v).ToString("N" & p)
                    Case Else : Return CDbl(v).ToString("G")
                End Select
            End If
            Return v.ToString()
        End Function
    End Class

    Public Class Diagram
        Implements ISupportInitialize
        Friend Owner As ChartControl
        ''' <summary>"XYDiagram", or "SimpleDiagram" for pies and funnels; "3D" is appended when the first series has a 3-D view.</summary>
        Public ReadOnly Property TypeNameSerializable As String
            Get
                Dim v = If(Owner IsNot Nothing AndAlso Owner.Series.Count > 0, Owner.Series(0).View, Nothing)
                If v Is Nothing Then Return "XYDiagram"
                Return If(v.IsSimple, "SimpleDiagram", "XYDiagram") & If(v.Is3D, "3D", "")
            End Get
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XYDiagram
        Inherits Diagram
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
    End Class

    ''' <summary>One point: its argument (as the X axis shows it) and its values.</summary>
    Public Class SeriesPoint
        Public Property Argument As String
        Public Property Values As Double()
        Friend RawArgument As Object
        Public Sub New(argument As Object, ParamArray values As Double())
            Me.Argument = Convert.ToString(argument)
            RawArgument = argument
            Me.Values = values
        End Sub
    End Class

    Public Class ValueDataMemberCollection
        Private ReadOnly mItems As New List(Of String)
        ''' <summary>The data column of value i (0: the value, 1: e.g. a bubble's size); setting grows the list.</summary>
        Default Public Property Item(index As Integer) As String
            Get
                Return If(index < mItems.Count, mItems(index), "")
            End Get
            Set(value As String)
                While mItems.Count <= index
                    mItems.Add("")
                End While
                mItems(index) = value
            End Set
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return mItems.Count
            End Get
        End Property
        Public Sub AddRange(members As String())
            mItems.AddRange(members)
        End Sub
    End Class

    Public Class Series
        Implements ISupportInitialize
        Private mDataSource As Object
        Private mView As SeriesViewBase = New SideBySideBarSeriesView
        Friend Owner As ChartControl
        Public Property Name As String = ""
        Public Property LegendText As String = ""
        Public Property Visible As Boolean = True
        Public Property ArgumentDataMember As String = ""
        Public ReadOnly Property ValueDataMembers As New ValueDataMemberCollection
        Public Property Label As SeriesLabelBase = New SideBySideBarSeriesLabel
        ''' <summary>Points given by hand; used when the series is not bound to data.</summary>
        Public ReadOnly Property ManualPoints As New List(Of SeriesPoint)

        Public Sub New()
        End Sub
        Public Sub New(name As String, view As SeriesViewBase)
            Me.Name = name
            Me.View = view
        End Sub

        Public Property View As SeriesViewBase
            Get
                Return mView
            End Get
            Set(value As SeriesViewBase)
                mView = If(value, New SideBySideBarSeriesView)
                Owner?.Invalidate()
            End Set
        End Property

        ''' <summary>A DataTable, DataView or DataSet; when Nothing, the chart's DataSource.</summary>
        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(value As Object)
                mDataSource = value
                Owner?.Invalidate()
            End Set
        End Property

        ''' <summary>The points from the bound rows: one per argument text (X axis format), values summed; sorted when the arguments are dates or numbers.</summary>
        Public ReadOnly Property Points As List(Of SeriesPoint)
            Get
                Dim src = ChartControl.TableOf(If(mDataSource, Owner?.DataSource))
                If src Is Nothing OrElse ArgumentDataMember = "" OrElse Not src.Columns.Contains(ArgumentDataMember) Then Return ManualPoints
                Dim members = Enumerable.Range(0, ValueDataMembers.Count).Select(Function(i) ValueDataMembers(i)).Where(Function(m) src.Columns.Contains(m)).ToList()
                If members.Count = 0 Then Return ManualPoints
                Dim axisX = If(TypeOf Owner?.Diagram Is XYDiagram, CType(Owner.Diagram, XYDiagram).AxisX, New Axis)
                Dim byArg As New Dictionary(Of String, SeriesPoint), result As New List(Of SeriesPoint)
                For Each r As DataRow In src.Rows
                    If r.RowState = DataRowState.Deleted Then Continue For
                    Dim text = axisX.FormatValue(r(ArgumentDataMember))
                    Dim p As SeriesPoint = Nothing
                    If Not byArg.TryGetValue(text, p) Then
                        p = New SeriesPoint(text, New Double(members.Count - 1) {}) With {.RawArgument = r(ArgumentDataMember)}
                        byArg(text) = p
                        result.Add(p)
                    End If
                    For i = 0 To members.Count - 1
                        Dim v = r(members(i))
                        If Not IsDBNull(v) AndAlso IsNumeric(v) Then p.Values(i) += CDbl(v)
                    Next
                Next
                If result.All(Function(p) TypeOf p.RawArgument Is DateTime) OrElse result.All(Function(p) Not IsDBNull(p.RawArgument) AndAlso IsNumeric(p.RawArgument) AndAlso Not TypeOf p.RawArgument Is String) Then
                    result = result.OrderBy(Function(p) p.RawArgument).ToList()
                End If
                Return result
            End Get
        End Property

        Friend ReadOnly Property DisplayName As String
            Get
                Return If(LegendText <> "", LegendText, Name)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits ObjectModel.Collection(Of Series)
        Private ReadOnly mOwner As ChartControl
        Friend Sub New(owner As ChartControl)
            mOwner = owner
        End Sub
        ''' <summary>The series so named; Nothing if none.</summary>
        Default Public Overloads ReadOnly Property Item(name As String) As Series
            Get
                Return Me.FirstOrDefault(Function(s) s.Name = name)
            End Get
        End Property
        Public Sub AddRange(series As Series())
            For Each s In series
                Add(s)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            item.Owner = mOwner
            MyBase.InsertItem(index, item)
            mOwner.Invalidate()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            mOwner.Invalidate()
        End Sub
    End Class

    Public Class LegendBorder
        Public Property Color As Color = Color.Empty
        Public Property Visible As Boolean = True
    End Class

    Public Class Legend
        Public Property Visible As Boolean = True
        Public ReadOnly Property Border As New LegendBorder
        Public Property Font As Font
        Public Property MarkerSize As Point = New Point(10, 10)
        Public Property HorizontalIndent As Integer = 4
        Public Property VerticalIndent As Integer = 2
        Public Property TextColor As Color = Color.Black
    End Class

    Public Class RectangularBorderOptions
        Public Property Color As Color = Color.Empty
        Public Property Visible As Boolean = True
    End Class

    ''' <summary>What lies under a point of the chart.</summary>
    Public Class ChartHitInfo
        Public Property InDiagram As Boolean
        Public Property InSeries As Boolean
        Public Property InLegend As Boolean
        Public Property Series As Series
        Public Property SeriesPoint As SeriesPoint
    End Class

    Public Class HotTrackEventArgs
        Inherits EventArgs
        Public Property HitInfo As ChartHitInfo
        Public Property [Object] As Object
        Public Sub New(hitInfo As ChartHitInfo)
            Me.HitInfo = hitInfo
            [Object] = If(CObj(hitInfo.SeriesPoint), hitInfo.Series)
        End Sub
    End Class

    Public Delegate Sub HotTrackEventHandler(sender As Object, e As HotTrackEventArgs)

    Public Class ChartControl
        Inherits Control
        Implements ISupportInitialize

        Public Event ObjectHotTracked As HotTrackEventHandler

        Private mDiagram As Diagram
        Private mDataSource As Object
        Private ReadOnly mHits As New List(Of Tuple(Of GraphicsPath, Series, SeriesPoint))
        Private mDiagramRect, mLegendRect As Rectangle
        Private mHot As SeriesPoint

        Public ReadOnly Property Series As SeriesCollection
        Public ReadOnly Property SeriesTemplate As New Series
        Public ReadOnly Property Legend As New Legend
        Public ReadOnly Property Titles As New List(Of ChartTitle)
        Public ReadOnly Property BorderOptions As New RectangularBorderOptions
        Public Property PaletteName As String = ""
        Public Property RuntimeSelection As Boolean

        Public Sub New()
            Series = New SeriesCollection(Me)
            Diagram = New XYDiagram
            BackColor = Color.White
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Property Diagram As Diagram
            Get
                Return mDiagram
            End Get
            Set(value As Diagram)
                mDiagram = If(value, New XYDiagram)
                mDiagram.Owner = Me
                Invalidate()
            End Set
        End Property

        ''' <summary>The data of series that have no DataSource of their own.</summary>
        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(value As Object)
                mDataSource = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Replaces the series (designer code).</summary>
        Public WriteOnly Property SeriesSerializable As Series()
            Set(value As Series())
                Series.Clear()
                Series.AddRange(value)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Friend Shared Function TableOf(src As Object) As DataTable
            If TypeOf src Is DataTable Then Return CType(src, DataTable)
            If TypeOf src Is DataView Then Return CType(src, DataView).ToTable()
            If TypeOf src Is DataSet AndAlso CType(src, DataSet).Tables.Count > 0 Then Return CType(src, DataSet).Tables(0)
            Return Nothing
        End Function

        Private Shared ReadOnly Palette As Color() = {Color.FromArgb(79, 129, 189), Color.FromArgb(192, 80, 77), Color.FromArgb(155, 187, 89),
            Color.FromArgb(128, 100, 162), Color.FromArgb(75, 172, 198), Color.FromArgb(247, 150, 70), Color.FromArgb(44, 77, 117),
            Color.FromArgb(119, 44, 42), Color.FromArgb(95, 117, 48), Color.FromArgb(77, 59, 98), Color.FromArgb(39, 106, 124), Color.FromArgb(182, 87, 8)}

        ''' <summary>Color i of the palette: grays for the gray palettes, else the base colors started at a place taken from the palette name.</summary>
        Private Function PaletteColor(i As Integer) As Color
            Dim n = If(PaletteName, "")
            If n.Contains("Gray") OrElse n.Contains("Black") Then
                Dim g = 40 + (i * 45) Mod 180
                Return Color.FromArgb(g, g, g)
            End If
            Return Palette((i + n.Sum(Function(ch) AscW(ch))) Mod Palette.Length)
        End Function

        Public Function CalcHitInfo(x As Integer, y As Integer) As ChartHitInfo
            Return CalcHitInfo(New Point(x, y))
        End Function

        Public Function CalcHitInfo(p As Point) As ChartHitInfo
            Dim h As New ChartHitInfo With {.InDiagram = mDiagramRect.Contains(p), .InLegend = mLegendRect.Contains(p)}
            For i = mHits.Count - 1 To 0 Step -1
                If mHits(i).Item1.IsVisible(p) Then
                    h.InSeries = True
                    h.Series = mHits(i).Item2
                    h.SeriesPoint = mHits(i).Item3
                    Exit For
                End If
            Next
            Return h
        End Function

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim h = CalcHitInfo(e.Location)
            If h.SeriesPoint IsNot mHot Then
                mHot = h.SeriesPoint
                RaiseEvent ObjectHotTracked(Me, New HotTrackEventArgs(h))
            End If
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            DrawChart(e.Graphics, ClientRectangle)
        End Sub

        ''' <summary>Draws the whole chart into bounds (also used to print it).</summary>
        Public Sub DrawChart(g As Graphics, bounds As Rectangle)
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.FillRectangle(Brushes.White, bounds)
            mHits.Clear()
            Dim area = bounds
            area.Inflate(-6, -4)
            For Each t In Titles.Where(Function(x) x.Visible AndAlso x.Text <> "")
                Dim f = If(t.Font, New Font(Font.FontFamily, 10, FontStyle.Bold))
                Dim h = CInt(g.MeasureString(t.Text, f).Height)
                DrawText(g, t.Text, f, New Rectangle(area.X, area.Y, area.Width, h), If(t.TextColor.IsEmpty, Color.Black, t.TextColor), StringAlignment.Center)
                area = New Rectangle(area.X, area.Y + h, area.Width, area.Height - h)
            Next
            Dim visible = Series.Where(Function(s) s.Visible).ToList()
            Dim simple = visible.Count > 0 AndAlso visible(0).View.IsSimple
            Dim pts = visible.ToDictionary(Function(s) s, Function(s) s.Points)
            ' Legend: the series, or the first series' points for pies and funnels.
            Dim entries As New List(Of KeyValuePair(Of String, Color))
            If simple AndAlso visible.Count > 0 Then
                entries.AddRange(pts(visible(0)).Select(Function(p, i) New KeyValuePair(Of String, Color)(p.Argument, PaletteColor(i))))
            Else
                entries.AddRange(visible.Select(Function(s, i) New KeyValuePair(Of String, Color)(s.DisplayName, PaletteColor(i))))
            End If
            mLegendRect = Rectangle.Empty
            If Legend.Visible AndAlso entries.Count > 0 Then area = DrawLegend(g, area, entries)
            mDiagramRect = area
            If simple Then
                Dim w = area.Width \ Math.Max(1, visible.Count)
                For i = 0 To visible.Count - 1
                    DrawSimple(g, New Rectangle(area.X + i * w, area.Y, w, area.Height), visible(i), pts(visible(i)))
                Next
            Else
                DrawXY(g, area, visible, pts)
            End If
            Dim bc = If(BorderOptions.Color.IsEmpty, Color.Gray, BorderOptions.Color)
            If BorderOptions.Visible Then
                Using pen As New Pen(bc)
                    g.DrawRectangle(pen, bounds.X, bounds.Y, bounds.Width - 1, bounds.Height - 1)
                End Using
            End If
        End Sub

        Private Function DrawLegend(g As Graphics, area As Rectangle, entries As List(Of KeyValuePair(Of String, Color))) As Rectangle
            Dim f = If(Legend.Font, Font)
            Dim m = New Size(Math.Max(4, Legend.MarkerSize.X), Math.Max(4, Legend.MarkerSize.Y))
            Dim lineH = Math.Max(m.Height, f.Height) + Legend.VerticalIndent + 2
            Dim w = Math.Min(area.Width \ 2, CInt(entries.Max(Function(e) g.MeasureString(e.Key, f).Width)) + m.Width + Legend.HorizontalIndent + 12)
            Dim h = Math.Min(area.Height, entries.Count * lineH + 6)
            mLegendRect = New Rectangle(area.Right - w, area.Y, w, h)
            Using pen As New Pen(If(Legend.Border.Color.IsEmpty, Color.Silver, Legend.Border.Color))
                If Legend.Border.Visible Then g.DrawRectangle(pen, mLegendRect)
            End Using
            For i = 0 To entries.Count - 1
                Dim y = mLegendRect.Y + 3 + i * lineH
                If y + lineH > mLegendRect.Bottom Then Exit For
                Using b As New SolidBrush(entries(i).Value)
                    g.FillRectangle(b, mLegendRect.X + 4, y + (lineH - m.Height) \ 2, m.Width, m.Height)
                End Using
                DrawText(g, entries(i).Key, f, New Rectangle(mLegendRect.X + 6 + m.Width + Legend.HorizontalIndent, y, w - m.Width - 8, lineH), Legend.TextColor, StringAlignment.Near)
            Next
            Return New Rectangle(area.X, area.Y, area.Width - w - 6, area.Height)
        End Function

        Private Shared Sub DrawText(g As Graphics, text As String, f As Font, r As Rectangle, c As Color, align As StringAlignment)
            Using b As New SolidBrush(c), sf As New StringFormat With {.Alignment = align, .LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter, .FormatFlags = StringFormatFlags.NoWrap}
                g.DrawString(text, f, b, r, sf)
            End Using
        End Sub

        Private Sub AddHit(path As GraphicsPath, s As Series, p As SeriesPoint)
            mHits.Add(Tuple.Create(path, s, p))
        End Sub

        ''' <summary>A pie, doughnut or funnel of one series, with the point colors of the legend.</summary>
        Private Sub DrawSimple(g As Graphics, r As Rectangle, s As Series, points As List(Of SeriesPoint))
            Dim vals = points.Select(Function(p) Math.Max(0, If(p.Values.Length > 0, p.Values(0), 0))).ToList()
            Dim total = vals.Sum()
            If total <= 0 Then Return
            If s.View.Kind = ViewKind.Funnel Then
                Dim max = vals.Max(), h = r.Height / points.Count
                For i = 0 To points.Count - 1
                    Dim w = CSng((r.Width - 12) * vals(i) / max)
                    Dim path As New GraphicsPath
                    path.AddRectangle(New RectangleF(r.X + (r.Width - w) / 2, CSng(r.Y + i * h), w, CSng(h - 2)))
                    Using b As New SolidBrush(PaletteColor(i))
                        g.FillPath(b, path)
                    End Using
                    AddHit(path, s, points(i))
                Next
                Return
            End If
            Dim d = Math.Min(r.Width, r.Height) - 8
            If d < 10 Then Return
            Dim pie As New Rectangle(r.X + (r.Width - d) \ 2, r.Y + (r.Height - d) \ 2, d, d)
            Dim start = -90.0F
            For i = 0 To points.Count - 1
                Dim sweep = CSng(360 * vals(i) / total)
                Dim path As New GraphicsPath
                If sweep >= 360 Then path.AddEllipse(pie) Else path.AddPie(pie, start, sweep)
                Using b As New SolidBrush(PaletteColor(i))
                    g.FillPath(b, path)
                End Using
                g.DrawPath(Pens.White, path)
                AddHit(path, s, points(i))
                start += sweep
            Next
            If s.View.Kind = ViewKind.Doughnut Then
                Dim hole = pie
                hole.Inflate(-d \ 4, -d \ 4)
                g.FillEllipse(Brushes.White, hole)
            End If
        End Sub

        ''' <summary>Bars, lines and areas of all series over the arguments of all series, on one value axis.</summary>
        Private Sub DrawXY(g As Graphics, area As Rectangle, visible As List(Of Series), pts As Dictionary(Of Series, List(Of SeriesPoint)))
            Dim xy = TryCast(Diagram, XYDiagram)
            If xy Is Nothing Then xy = New XYDiagram
            Dim cats As New List(Of String)
            For Each s In visible
                For Each p In pts(s)
                    If Not cats.Contains(p.Argument) Then cats.Add(p.Argument)
                Next
            Next
            ' Value of series s at category c, and the stacked base below it.
            Dim value = Function(s As Series, c As Integer) As Double
                            Dim p = pts(s).FirstOrDefault(Function(q) q.Argument = cats(c))
                            Return If(p Is Nothing OrElse p.Values.Length = 0, 0, p.Values(0))
                        End Function
            Dim full = visible.Any(Function(s) s.View.Stack = 2)
            Dim stackTotal = Function(s As Series, c As Integer) visible.Where(Function(o) o.View.Stack > 0 AndAlso o.View.Kind = s.View.Kind).Sum(Function(o) Math.Abs(value(o, c)))
            Dim shown = Function(s As Series, c As Integer) As Double
                            Dim v = value(s, c)
                            If s.View.Stack = 2 Then
                                Dim t = stackTotal(s, c)
                                Return If(t = 0, 0, 100 * v / t)
                            End If
                            Return v
                        End Function
            Dim baseOf = Function(s As Series, c As Integer) As Double
                             If s.View.Stack = 0 Then Return 0
                             Return visible.TakeWhile(Function(o) o IsNot s).Where(Function(o) o.View.Stack > 0 AndAlso o.View.Kind = s.View.Kind).Sum(Function(o) shown(o, c))
                         End Function
            Dim lo = 0.0, hi = 0.0
            For Each s In visible
                For c = 0 To cats.Count - 1
                    Dim top = baseOf(s, c) + shown(s, c)
                    lo = Math.Min(lo, top) : hi = Math.Max(hi, top)
                Next
            Next
            If hi = lo Then hi = lo + 1
            Dim stepV = NiceStep((hi - lo) / 5)
            lo = Math.Floor(lo / stepV) * stepV : hi = Math.Ceiling(hi / stepV) * stepV
            Dim fnt = Font
            Dim yLabels As New List(Of String)
            Dim v0 = lo
            While v0 <= hi + stepV / 2
                yLabels.Add(If(full, v0.ToString("0") & "%", xy.AxisY.FormatValue(v0)))
                v0 += stepV
            End While
            Dim left = area.X + CInt(yLabels.Max(Function(t) g.MeasureString(t, fnt).Width)) + 8
            If xy.AxisY.Title.Visible AndAlso xy.AxisY.Title.Text <> "" Then left += fnt.Height + 4
            Dim bottom = area.Bottom - fnt.Height - 4
            If xy.AxisX.Title.Visible AndAlso xy.AxisX.Title.Text <> "" Then bottom -= fnt.Height + 4
            Dim plot = Rectangle.FromLTRB(left, area.Y + fnt.Height \ 2, area.Right - 4, bottom)
            If plot.Width < 10 OrElse plot.Height < 10 Then Return
            mDiagramRect = plot
            Dim yOf = Function(v As Double) CSng(plot.Bottom - (v - lo) / (hi - lo) * plot.Height)
            ' Grid lines, value labels and axis titles.
            For i = 0 To yLabels.Count - 1
                Dim y = yOf(lo + i * stepV)
                g.DrawLine(Pens.Gainsboro, plot.Left, y, plot.Right, y)
                DrawText(g, yLabels(i), fnt, New Rectangle(area.X, CInt(y) - fnt.Height \ 2, plot.Left - area.X - 3, fnt.Height), Color.DimGray, StringAlignment.Far)
            Next
            g.DrawLine(Pens.Gray, plot.Left, plot.Top, plot.Left, plot.Bottom)
            g.DrawLine(Pens.Gray, plot.Left, yOf(Math.Max(lo, 0)), plot.Right, yOf(Math.Max(lo, 0)))
            If xy.AxisX.Title.Visible AndAlso xy.AxisX.Title.Text <> "" Then
                DrawText(g, xy.AxisX.Title.Text, If(xy.AxisX.Title.Font, fnt), New Rectangle(plot.Left, area.Bottom - fnt.Height - 2, plot.Width, fnt.Height + 2), Color.Black, StringAlignment.Center)
            End If
            If xy.AxisY.Title.Visible AndAlso xy.AxisY.Title.Text <> "" Then
                Dim st = g.Save()
                g.TranslateTransform(area.X, plot.Top + plot.Height \ 2)
                g.RotateTransform(-90)
                Using sf As New StringFormat With {.Alignment = StringAlignment.Center}
                    g.DrawString(xy.AxisY.Title.Text, If(xy.AxisY.Title.Font, fnt), Brushes.Black, 0, 0, sf)
                End Using
                g.Restore(st)
            End If
            If cats.Count = 0 Then Return
            Dim cw = plot.Width / cats.Count
            Dim xOf = Function(c As Integer) CSng(plot.Left + (c + 0.5) * cw)
            Dim every = Math.Max(1, CInt(Math.Ceiling(cats.Max(Function(t) g.MeasureString(t, fnt).Width + 4) / cw)))
            For c = 0 To cats.Count - 1 Step every
                DrawText(g, cats(c), fnt, New Rectangle(CInt(xOf(c) - cw * every / 2), plot.Bottom + 2, CInt(cw * every), fnt.Height + 2), Color.DimGray, StringAlignment.Center)
            Next
            ' Series: side-by-side bars share the category width; stacked bars share one slot.
            Dim barSlots = visible.Where(Function(s) s.View.Kind = ViewKind.Bar AndAlso s.View.Stack = 0).ToList()
            Dim slots = barSlots.Count + If(visible.Any(Function(s) s.View.Kind = ViewKind.Bar AndAlso s.View.Stack > 0), 1, 0)
            For si = 0 To visible.Count - 1
                Dim s = visible(si)
                Dim col = PaletteColor(si)
                Dim pointsOf = Enumerable.Range(0, cats.Count).Where(Function(c) pts(s).Any(Function(q) q.Argument = cats(c))).ToList()
                Dim pointAt = Function(c As Integer) pts(s).First(Function(q) q.Argument = cats(c))
                Dim screen = pointsOf.Select(Function(c) New PointF(xOf(c), yOf(baseOf(s, c) + shown(s, c)))).ToArray()
                Select Case s.View.Kind
                    Case ViewKind.Bar
                        Dim slot = If(s.View.Stack > 0, barSlots.Count, barSlots.IndexOf(s))
                        Dim bw = CSng(cw * 0.7 / Math.Max(1, slots))
                        For Each c In pointsOf
                            Dim x = CSng(plot.Left + c * cw + cw * 0.15 + slot * bw)
                            Dim y1 = yOf(baseOf(s, c)), y2 = yOf(baseOf(s, c) + shown(s, c))
                            Dim path As New GraphicsPath
                            path.AddRectangle(New RectangleF(x, Math.Min(y1, y2), Math.Max(1, bw - 1), Math.Max(1, Math.Abs(y2 - y1))))
                            Using b As New SolidBrush(col)
                                g.FillPath(b, path)
                            End Using
                            AddHit(path, s, pointAt(c))
                        Next
                        Continue For
                    Case ViewKind.Area
                        If screen.Length > 0 Then
                            Dim poly = screen.ToList()
                            For Each c In Enumerable.Reverse(pointsOf)
                                poly.Add(New PointF(xOf(c), yOf(If(s.View.Stack > 0, baseOf(s, c), Math.Max(lo, 0)))))
                            Next
                            Using b As New SolidBrush(Color.FromArgb(170, col))
                                g.FillPolygon(b, poly.ToArray())
                            End Using
                        End If
                    Case ViewKind.Line, ViewKind.Spline, ViewKind.StepLine
                        Using pen As New Pen(col, 2)
                            If screen.Length > 1 AndAlso s.View.Kind = ViewKind.Spline Then
                                g.DrawCurve(pen, screen)
                            ElseIf screen.Length > 1 AndAlso s.View.Kind = ViewKind.StepLine Then
                                For i = 1 To screen.Length - 1
                                    g.DrawLines(pen, {screen(i - 1), New PointF(screen(i).X, screen(i - 1).Y), screen(i)})
                                Next
                            ElseIf screen.Length > 1 Then
                                g.DrawLines(pen, screen)
                            End If
                        End Using
                End Select
                ' Markers (points, bubbles, line and area points) and their hit areas.
                Dim maxSize = If(s.View.Kind = ViewKind.Bubble, pts(s).Select(Function(q) If(q.Values.Length > 1, Math.Abs(q.Values(1)), 0)).DefaultIfEmpty(0).Max(), 0)
                For i = 0 To screen.Length - 1
                    Dim p = pointAt(pointsOf(i))
                    Dim rad = 3.0F
                    If s.View.Kind = ViewKind.Bubble AndAlso maxSize > 0 AndAlso p.Values.Length > 1 Then rad = CSng(4 + 16 * Math.Abs(p.Values(1)) / maxSize)
                    Dim path As New GraphicsPath
                    path.AddEllipse(screen(i).X - Math.Max(rad, 5), screen(i).Y - Math.Max(rad, 5), 2 * Math.Max(rad, 5), 2 * Math.Max(rad, 5))
                    Using b As New SolidBrush(If(s.View.Kind = ViewKind.Bubble, Color.FromArgb(180, col), col))
                        g.FillEllipse(b, screen(i).X - rad, screen(i).Y - rad, 2 * rad, 2 * rad)
                    End Using
                    AddHit(path, s, p)
                Next
            Next
        End Sub

        Private Shared Function NiceStep(raw As Double) As Double
            Dim mag = Math.Pow(10, Math.Floor(Math.Log10(raw)))
            For Each m In {1.0, 2.0, 2.5, 5.0, 10.0}
                If raw <= m * mag Then Return m * mag
            Next
            Return 10 * mag
        End Function
    End Class

End Namespace
