' Builds a dashboard panel's chart from the panel's stored settings and places it on the
' dashboard. DisplayChart creates a new chart and takes its colors from the active skin. It gives
' both series the view named by the chart type, then reads the panel's axis rows from
' PanelColumnTable into per-series fields. Those fields drive data binding and, through
' ChartSeries and ChartAxis, the axis titles and label formats. Each stage logs its own exceptions
' through UpdateLog, and the next stage still runs. The two setters at the end change properties
' on the chart DisplayChart built, so it must run first.
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraEditors
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraReports.UI
Imports DevExpress.Skins

Partial Public Class DashboardPanel
    'Controls

#Region "Declarations"
    'Colors

    'Data

    'Panel and chart settings

    'Series field names

    'Series captions

    'Series title visibility

    'Series formats
#End Region

#Region "Methods"
    ''' <summary>
    ''' Sets up a new chart in fixed stages: colors, control settings and handlers, series views,
    ''' axis settings read from the table, data binding, and finally placement in the dashboard
    ''' container. DrillDownPanel is stored in AccessibleName, and frm is passed on through
    ''' DashboardLoad._frm before anything else is built.
    ''' </summary>
    Public Sub DisplayChart(Optional ByVal strFormName As String = "Dashboard", _
                            Optional ByVal DrillDownPanel As String = Nothing, _
                            Optional ByVal frm As DashboardDrillDown = Nothing)

        _Chart = New ChartControl
        ' Both series are always created and added to the chart. A series whose data source is
        ' Nothing stays unbound and shows no points.
        Dim s1 As New Series
        Dim s2 As New Series
        'First set the drilldown form variable
        DashboardLoad._frm = frm
        'Get the border color from the current skin
        Using bmpSkin As New Bitmap(FormSkins.GetSkin(Dashboard.LookAndFeel).Item(FormSkins.SkinFormFrameLeft).Image.Image)
            ' The pixel at (2,2) of the skin's left frame image becomes the border color for both
            ' the chart and its legend. The Using block disposes the copied bitmap once the color
            ' has been read.
            _BorderColor = bmpSkin.GetPixel(2, 2)
        End Using

        'Get the caption color from the current skin
        _CaptionColor = GridSkins.GetSkin(Dashboard.LookAndFeel).Item(GridSkins.SkinViewCaption).Color.ForeColor

        'Define chart variables
        Dim ChartType As String
        Dim dRow As DataRow

        'Set chart properties
        With _Chart
            ' An exception anywhere in this block skips the remaining settings, including the
            ' Series.Add calls. The method still goes on to binding, so s1 and s2 can then be
            ' bound without being in the chart.
            Try
                .Name = "cht" & mPanelName
                .RuntimeSelection = False
                .TabStop = False
                .Cursor = Cursors.Hand
                ' SetDrillDownChart can overwrite this value later.
                .AccessibleName = DrillDownPanel

                'Change color for the border
                .BorderOptions.Color = _BorderColor

                'Set color palette
                .PaletteName = mChartColor

                'Add Mouse_Click event
                AddHandler _Chart.MouseDown, AddressOf chartView_MouseDown

                'add hot tracked event
                AddHandler _Chart.ObjectHotTracked, AddressOf Chart_ObjectHotTracked

                ' This is a second MouseDown handler, so chartView_MouseDown and
                ' chartControl1_MouseDown both run on each press.
                AddHandler .MouseDown, AddressOf chartControl1_MouseDown

                'Set chart size and location
                ChartSizeLocation(_Chart, strFormName)

                'Add Header
                AddChartHeader(_Chart, strFormName)

                'Set Legends
                .Legend.Visible = mChartLegend
                .Legend.Border.Color = _BorderColor
                ' The legend gets a small fixed font, 12×12 markers and no indent, whatever the
                ' skin is.
                .Legend.Font = New Font("Tahoma", 7, FontStyle.Regular)
                .Legend.MarkerSize = New Point(12, 12)
                .Legend.HorizontalIndent = 0
                .Legend.VerticalIndent = 0

                ' Both series always get the same view type. A name that matches no case leaves
                ' each series with its default view. The pie, doughnut, funnel and 3D views do not
                ' use a 2D XYDiagram, so ChartSeries later sets no axis settings for them.
                Select Case mChart
                    Case "Area"
                        s1.View = New AreaSeriesView
                        s2.View = New AreaSeriesView
                    Case "Area Stacked"
                        s1.View = New StackedAreaSeriesView
                        s2.View = New StackedAreaSeriesView
                    Case "Area Stacked Full"
                        s1.View = New FullStackedAreaSeriesView
                        s2.View = New FullStackedAreaSeriesView
                    Case "Bar"
                        s1.View = New SideBySideBarSeriesView
                        s2.View = New SideBySideBarSeriesView
                    Case "Bar Stacked"
                        s1.View = New StackedBarSeriesView
                        s2.View = New StackedBarSeriesView
                    Case "Bar Stacked Full"
                        s1.View = New FullStackedBarSeriesView
                        s2.View = New FullStackedBarSeriesView
                    Case "Bubble"
                        s1.View = New BubbleSeriesView
                        s2.View = New BubbleSeriesView
                    Case "Doughnut"
                        s1.View = New DoughnutSeriesView
                        s2.View = New DoughnutSeriesView
                    Case "Funnel"
                        s1.View = New FunnelSeriesView
                        s2.View = New FunnelSeriesView
                    Case "Gantt"
                        s1.View = New OverlappedGanttSeriesView
                        s2.View = New OverlappedGanttSeriesView
                    Case "Gantt Side"
                        s1.View = New SideBySideGanttSeriesView
                        s2.View = New SideBySideGanttSeriesView
                    Case "Line"
                        s1.View = New LineSeriesView
                        s2.View = New LineSeriesView
                    Case "Line Step"
                        s1.View = New StepLineSeriesView
                        s2.View = New StepLineSeriesView
                    Case "Pie"
                        s1.View = New PieSeriesView
                        s2.View = New PieSeriesView
                    Case "Point"
                        s1.View = New PointSeriesView
                        s2.View = New PointSeriesView
                    Case "Range Bar"
                        s1.View = New OverlappedRangeBarSeriesView
                        s2.View = New OverlappedRangeBarSeriesView
                    Case "Range Bar Side"
                        s1.View = New SideBySideRangeBarSeriesView
                        s2.View = New SideBySideRangeBarSeriesView
                    Case "Scatter Line"
                        s1.View = New ScatterLineSeriesView
                        s2.View = New ScatterLineSeriesView
                    Case "Spline"
                        s1.View = New SplineSeriesView
                        s2.View = New SplineSeriesView
                    Case "Spline Area"
                        s1.View = New SplineAreaSeriesView
                        s2.View = New SplineAreaSeriesView
                    Case "Spline Area Stacked"
                        s1.View = New StackedSplineAreaSeriesView
                        s2.View = New StackedSplineAreaSeriesView
                    Case "Spline Area Stacked Full"
                        s1.View = New FullStackedSplineAreaSeriesView
                        s2.View = New FullStackedSplineAreaSeriesView
                    Case "3D Area"
                        s1.View = New Area3DSeriesView
                        s2.View = New Area3DSeriesView
                    Case "3D Area Stacked"
                        s1.View = New StackedArea3DSeriesView
                        s2.View = New StackedArea3DSeriesView
                    Case "3D Area Stacked Full"
                        s1.View = New FullStackedArea3DSeriesView
                        s2.View = New FullStackedArea3DSeriesView
                    Case "3D Bar"
                        s1.View = New SideBySideBar3DSeriesView
                        s2.View = New SideBySideBar3DSeriesView
                    Case "3D Bar Manhattan"
                        s1.View = New ManhattanBarSeriesView
                        s2.View = New ManhattanBarSeriesView
                    Case "3D Bar Stacked"
                        s1.View = New StackedBar3DSeriesView
                        s2.View = New StackedBar3DSeriesView
                    Case "3D Bar Stacked Full"
                        s1.View = New FullStackedBar3DSeriesView
                        s2.View = New FullStackedBar3DSeriesView
                    Case "3D Doughnut"
                        s1.View = New Doughnut3DSeriesView
                        s2.View = New Doughnut3DSeriesView
                    Case "3D Funnel"
                        s1.View = New Funnel3DSeriesView
                        s2.View = New Funnel3DSeriesView
                    Case "3D Line"
                        s1.View = New Line3DSeriesView
                        s2.View = New Line3DSeriesView
                    Case "3D Line Step"
                        s1.View = New StepLine3DSeriesView
                        s2.View = New StepLine3DSeriesView
                    Case "3D Pie"
                        s1.View = New Pie3DSeriesView
                        s2.View = New Pie3DSeriesView
                    Case "3D Spline"
                        s1.View = New Spline3DSeriesView
                        s2.View = New Spline3DSeriesView
                    Case "3D Spline Area"
                        s1.View = New SplineArea3DSeriesView
                        s2.View = New SplineArea3DSeriesView
                    Case "3D Spline Area Stacked"
                        s1.View = New StackedSplineArea3DSeriesView
                        s2.View = New StackedSplineArea3DSeriesView
                    Case "3D Spline Area Stacked Full"
                        s1.View = New FullStackedSplineArea3DSeriesView
                        s2.View = New FullStackedSplineArea3DSeriesView
                End Select

                'Add the series to the chart
                .Series.Add(s1)
                .Series.Add(s2)
            Catch ex As Exception
                UpdateLog(ex.Message, "")
            End Try
        End With

        'Set Chart
        For Each dRow In PanelColumnTable.Select("strPanelName = '" & Replace(mPanelName, "'", "''") & "'", "strAxis")
            ' Each row describes one axis of one series, chosen by strAxis. Rows with other
            ' strAxis values are ignored, and a repeated strAxis overwrites the earlier one. If no
            ' row exists for an axis, its fields keep whatever values they held before.
            ChartType = dRow("strAxis").ToString
            Select Case ChartType
                Case "Series1AxisX"
                    mFieldNameSeries1AxisX = dRow("strColumn").ToString
                    mCaptionSeries1AxisX = dRow("strCaption").ToString
                    mTitleVisibleSeries1AxisX = dRow("ysnVisible").ToString
                    mFormatSeries1AxisX = dRow("strFormat").ToString
                Case "Series1AxisY"
                    mFieldNameSeries1AxisY = dRow("strColumn").ToString
                    mCaptionSeries1AxisY = dRow("strCaption").ToString
                    mTitleVisibleSeries1AxisY = dRow("ysnVisible").ToString
                    mFormatSeries1AxisY = dRow("strFormat").ToString
                Case "Series2AxisX"
                    mFieldNameSeries2AxisX = dRow("strColumn").ToString
                    mCaptionSeries2AxisX = dRow("strCaption").ToString
                    mTitleVisibleSeries2AxisX = dRow("ysnVisible").ToString
                    mFormatSeries2AxisX = dRow("strFormat").ToString
                Case "Series2AxisY"
                    mFieldNameSeries2AxisY = dRow("strColumn").ToString
                    mCaptionSeries2AxisY = dRow("strCaption").ToString
                    mTitleVisibleSeries2AxisY = dRow("ysnVisible").ToString
                    mFormatSeries2AxisY = dRow("strFormat").ToString
            End Select
        Next

        ' Series 1 is bound only when mDataSource is set. Its name becomes "sr1" plus the panel
        ' name.
        If Not mDataSource Is Nothing Then
            s1.Name = "sr1" & mPanelName
            Try
                s1.ArgumentDataMember = mFieldNameSeries1AxisX
                s1.ValueDataMembers.Item(0) = mFieldNameSeries1AxisY
                ' A bubble point needs a second value for its size. It is taken from the column
                ' configured for Series2AxisY, so a bubble chart uses that row even though series
                ' 2 plots nothing unless mDataSource2 is also set.
                If mChart = "Bubble" Then
                    s1.ValueDataMembers.Item(1) = mFieldNameSeries2AxisY
                End If
                ' The data source is set after the members so binding uses the configured columns.
                ' On failure the Catch logs the message and leaves the series unbound.
                s1.DataSource = mDataSource
                'Populate Chart
                ChartSeries(_Chart, s1, 1)
            Catch ex As Exception
                ' A bad column name or data source only loses series 1. Series 2 and the placement
                ' still run.
                UpdateLog(ex.Message, "")
            End Try

        End If
        ' Series 2 is bound independently of series 1. Its axis settings are applied only when
        ' series 1 had no data source (see ChartSeries).
        If Not mDataSource2 Is Nothing Then
            s2.Name = "sr2" & mPanelName
            Try
                s2.ArgumentDataMember = mFieldNameSeries2AxisX
                s2.ValueDataMembers.Item(0) = mFieldNameSeries2AxisY
                s2.DataSource = mDataSource2
                'Populate Chart
                ChartSeries(_Chart, s2, 2)
            Catch ex As Exception
                UpdateLog(ex.Message, "")
            End Try
        End If
        'Add the chart to the panel
        Try
            ' The panel and chart go into the same scrollable container, found by the tab page and
            ' container names held in DashboardLoad. If either name is missing, the exception is
            ' logged and the chart may not be added, even though the panel was.
            Dashboard.Controls("tabDashboard").Controls.Item(DashboardLoad._gstrTabPage).Controls.Item(DashboardLoad._gstrScrollable).Controls.Add(_Panel)
            Dashboard.Controls("tabDashboard").Controls.Item(DashboardLoad._gstrTabPage).Controls.Item(DashboardLoad._gstrScrollable).Controls.Add(_Chart)
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Puts series n's axis captions, their visibility and formats (collected by DisplayChart) on the
    ''' chart's axes. Both series share the axes: series 2's settings apply when series 1 has no data.
    ''' </summary>
    Private Sub ChartSeries(ByVal chart As ChartControl, ByVal series As Series, ByVal intSeries As Integer)
        Dim diagram As XYDiagram = TryCast(chart.Diagram, XYDiagram)
        ' For example, when both data sources are set, only series 1's captions and formats reach
        ' the axes. When only mDataSource2 is set, series 2's settings are used instead.
        If diagram Is Nothing OrElse (intSeries = 2 AndAlso mDataSource IsNot Nothing) Then Exit Sub
        Dim blnFirst As Boolean = (intSeries = 1)
        ' blnFirst picks one series' caption, visibility and format for each axis. For example,
        ' intSeries = 2 sends mCaptionSeries2AxisX and mFormatSeries2AxisX to the X axis.
        ChartAxis(diagram.AxisX, If(blnFirst, mCaptionSeries1AxisX, mCaptionSeries2AxisX), If(blnFirst, mTitleVisibleSeries1AxisX, mTitleVisibleSeries2AxisX), If(blnFirst, mFormatSeries1AxisX, mFormatSeries2AxisX))
        ChartAxis(diagram.AxisY, If(blnFirst, mCaptionSeries1AxisY, mCaptionSeries2AxisY), If(blnFirst, mTitleVisibleSeries1AxisY, mTitleVisibleSeries2AxisY), If(blnFirst, mFormatSeries1AxisY, mFormatSeries2AxisY))
    End Sub

    ''' <summary>
    ''' Sets one axis's title text and visibility, and maps a format name to a numeric or date label
    ''' format. Format names not listed below leave the axis's current formats unchanged, and an
    ''' empty caption gives an empty title.
    ''' </summary>
    Private Sub ChartAxis(ByVal axis As Axis, ByVal strCaption As String, ByVal blnVisible As Boolean, ByVal strFormat As String)
        axis.Title.Text = strCaption
        axis.Title.Visible = blnVisible
        Select Case strFormat
            Case "Currency", "Fixed Point", "General", "Number", "Percent", "Scientific"
                ' Spaces are removed so the name matches the NumericFormat member, e.g. "Fixed
                ' Point" becomes "FixedPoint". Each of the other listed names parses unchanged.
                axis.NumericOptions.Format = [Enum].Parse(GetType(NumericFormat), strFormat.Replace(" ", ""))
            Case "Short Date"
                axis.DateTimeOptions.Format = DateTimeFormat.ShortDate
            Case "Day", "Month", "Year"
                axis.DateTimeOptions.Format = DateTimeFormat.Custom
                ' The custom pattern is chosen by format name: "Day" gives "d", "Month" gives
                ' "MMM", and "Year" gives "yyyy".
                axis.DateTimeOptions.FormatString = If(strFormat = "Day", "d", If(strFormat = "Month", "MMM", "yyyy"))
        End Select
    End Sub

    Public Sub SetLoadTimeChart(ByVal intTime As Integer)
        ' The load time is stored as text in AccessibleDescription. _Chart must already exist,
        ' which means DisplayChart has to run first.
        _Chart.AccessibleDescription = intTime
    End Sub

    Public Sub SetDrillDownChart(ByVal strField As String)
        ' This replaces the drill-down panel name that DisplayChart stored in AccessibleName.
        _Chart.AccessibleName = strField
    End Sub

#End Region
End Class
