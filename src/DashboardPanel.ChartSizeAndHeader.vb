' Sizes dashboard charts into up to six side-by-side columns, builds a header strip above each
' chart, and handles mouse clicks on a chart. ChartSizeLocation stacks each chart under the
' earlier charts in its column. It keeps running column tops and overall totals in shared
' DashboardLoad fields, so charts must be placed in display order, and those tops must start at
' zero for a fresh layout. AddChartHeader reads the chart's final size and location, so it has to
' run after ChartSizeLocation. chartView_MouseDown reads _mFormName, which AddChartHeader sets.
' Every method logs exceptions through UpdateLog instead of rethrowing them.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraCharts
Imports DevExpress.Data.PivotGrid
Partial Public Class DashboardPanel

    ''' <summary>
    ''' A column's X position is the sum of the widths of the columns before it plus mGapLeft times
    ''' the column number. For example, with every width 300 and a gap of 10, column 1 starts at
    ''' x=10 and column 2 at 300+20=320, which leaves a 10-pixel gap between them. Every chart gets
    ''' height mChartHeight plus DashboardLoad._gintSkinAdjust.
    ''' </summary>
    Public Sub ChartSizeLocation(ByVal Chart As ChartControl, Optional ByVal strFormName As String = "Dashboard")
        Try
            With Chart
                ' A column number outside 1 to 6 matches no branch, so the chart keeps its current
                ' size and location and no shared totals change.
                If mDashboardColumn = 1 Then
                    .Size = New Point(mColumnWidth1, mChartHeight + DashboardLoad._gintSkinAdjust)
                    ' The running top holds the bottom of the column's last chart plus one gap.
                    ' With gap 10 and height 200, the first chart lands at y=10 and the top
                    ' becomes 210; the next lands at y=220 and the top becomes 430.
                    If DashboardLoad._gintTop1 = 0 Then
                        .Location = New Point(mGapLeft, mGapTop)
                        DashboardLoad._gintTop1 = DashboardLoad._gintTop1 + .Size.Height + mGapTop
                    Else
                        .Location = New Point(mGapLeft, DashboardLoad._gintTop1 + mGapTop)
                        DashboardLoad._gintTop1 = DashboardLoad._gintTop1 + .Size.Height + mGapTop
                    End If
                    ' The total width only ever grows, so it stays the widest extent reached by
                    ' any column used so far. For column 1 with width 300 and gap 10 it becomes
                    ' 330, which leaves room for gaps on both sides.
                    If DashboardLoad._gintTotalWidth < mColumnWidth1 + mGapLeft * 3 Then
                        DashboardLoad._gintTotalWidth = mColumnWidth1 + mGapLeft * 3
                    End If
                    ' The column's total height equals its running top, so it includes one
                    ' trailing gap below the last chart.
                    DashboardLoad._gintTotalHeight1 = DashboardLoad._gintTop1
                ElseIf mDashboardColumn = 2 Then
                    .Size = New Point(mColumnWidth2, mChartHeight + DashboardLoad._gintSkinAdjust)
                    If DashboardLoad._gintTop2 = 0 Then
                        ' For column 2 the offset is the first column's width plus two gaps.
                        .Location = New Point(mColumnWidth1 + mGapLeft * mDashboardColumn, mGapTop)
                        DashboardLoad._gintTop2 = DashboardLoad._gintTop2 + .Size.Height + mGapTop
                    Else
                        .Location = New Point(mColumnWidth1 + mGapLeft * mDashboardColumn, DashboardLoad._gintTop2 + mGapTop)
                        DashboardLoad._gintTop2 = DashboardLoad._gintTop2 + .Size.Height + mGapTop
                    End If
                    ' Covering two columns takes both widths plus four gaps, which keeps the same
                    ' margin pattern as column 1.
                    If DashboardLoad._gintTotalWidth < mColumnWidth1 + mColumnWidth2 + mGapLeft * 4 Then
                        DashboardLoad._gintTotalWidth = mColumnWidth1 + mColumnWidth2 + mGapLeft * 4
                    End If
                    DashboardLoad._gintTotalHeight2 = DashboardLoad._gintTop2
                ElseIf mDashboardColumn = 3 Then
                    .Size = New Point(mColumnWidth3, mChartHeight + DashboardLoad._gintSkinAdjust)
                    If DashboardLoad._gintTop3 = 0 Then
                        .Location = New Point(mColumnWidth1 + mColumnWidth2 + mGapLeft * mDashboardColumn, mGapTop)
                        DashboardLoad._gintTop3 = DashboardLoad._gintTop3 + .Size.Height + mGapTop
                    Else
                        .Location = New Point(mColumnWidth1 + mColumnWidth2 + mGapLeft * mDashboardColumn, DashboardLoad._gintTop3 + mGapTop)
                        DashboardLoad._gintTop3 = DashboardLoad._gintTop3 + .Size.Height + mGapTop
                    End If
                    If DashboardLoad._gintTotalWidth < mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mGapLeft * 5 Then
                        DashboardLoad._gintTotalWidth = mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mGapLeft * 5
                    End If
                    DashboardLoad._gintTotalHeight3 = DashboardLoad._gintTop3
                ElseIf mDashboardColumn = 4 Then
                    .Size = New Point(mColumnWidth4, mChartHeight + DashboardLoad._gintSkinAdjust)
                    If DashboardLoad._gintTop4 = 0 Then
                        .Location = New Point(mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mGapLeft * mDashboardColumn, mGapTop)
                        DashboardLoad._gintTop4 = DashboardLoad._gintTop4 + .Size.Height + mGapTop
                    Else
                        .Location = New Point(mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mGapLeft * mDashboardColumn, DashboardLoad._gintTop4 + mGapTop)
                        DashboardLoad._gintTop4 = DashboardLoad._gintTop4 + .Size.Height + mGapTop
                    End If
                    If DashboardLoad._gintTotalWidth < mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mColumnWidth4 + mGapLeft * 6 Then
                        DashboardLoad._gintTotalWidth = mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mColumnWidth4 + mGapLeft * 6
                    End If
                    DashboardLoad._gintTotalHeight4 = DashboardLoad._gintTop4
                ElseIf mDashboardColumn = 5 Then
                    .Size = New Point(mColumnWidth5, mChartHeight + DashboardLoad._gintSkinAdjust)
                    If DashboardLoad._gintTop5 = 0 Then
                        .Location = New Point(mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mColumnWidth4 + mGapLeft * mDashboardColumn, mGapTop)
                        DashboardLoad._gintTop5 = DashboardLoad._gintTop5 + .Size.Height + mGapTop
                    Else
                        .Location = New Point(mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mColumnWidth4 + mGapLeft * mDashboardColumn, DashboardLoad._gintTop5 + mGapTop)
                        DashboardLoad._gintTop5 = DashboardLoad._gintTop5 + .Size.Height + mGapTop
                    End If
                    If DashboardLoad._gintTotalWidth < mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mColumnWidth4 + mColumnWidth5 + mGapLeft * 7 Then
                        DashboardLoad._gintTotalWidth = mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mColumnWidth4 + mColumnWidth5 + mGapLeft * 7
                    End If
                    DashboardLoad._gintTotalHeight5 = DashboardLoad._gintTop5
                ElseIf mDashboardColumn = 6 Then
                    .Size = New Point(mColumnWidth6, mChartHeight + DashboardLoad._gintSkinAdjust)
                    If DashboardLoad._gintTop6 = 0 Then
                        .Location = New Point(mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mColumnWidth4 + mColumnWidth5 + mGapLeft * mDashboardColumn, mGapTop)
                        DashboardLoad._gintTop6 = DashboardLoad._gintTop6 + .Size.Height + mGapTop
                    Else
                        .Location = New Point(mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mColumnWidth4 + mColumnWidth5 + mGapLeft * mDashboardColumn, DashboardLoad._gintTop6 + mGapTop)
                        DashboardLoad._gintTop6 = DashboardLoad._gintTop6 + .Size.Height + mGapTop
                    End If
                    If DashboardLoad._gintTotalWidth < mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mColumnWidth4 + mColumnWidth5 + mColumnWidth6 + mGapLeft * 8 Then
                        DashboardLoad._gintTotalWidth = mColumnWidth1 + mColumnWidth2 + mColumnWidth3 + mColumnWidth4 + mColumnWidth5 + mColumnWidth6 + mGapLeft * 8
                    End If
                    DashboardLoad._gintTotalHeight6 = DashboardLoad._gintTop6
                End If
            End With
        Catch ex As Exception
            ' Because the exception is only logged, a failure part-way through can leave the chart
            ' sized but not moved, or leave the shared tops already advanced.
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Each call replaces the shared _Panel, _Picture, _Label, _ComboStyle and _Combo fields, so
    ''' afterwards they refer only to the most recently built header.
    ''' </summary>
    Public Sub AddChartHeader(ByVal Chart As ChartControl, Optional ByVal strFormName As String = "Dashboard")

        Try

            _Panel = New PanelControl
            _Picture = New PictureEdit
            _Label = New LabelControl
            _ComboStyle = New DevExpress.XtraEditors.ComboBoxEdit
            _Combo = New ComboBoxEdit

            'Instantiate a new panel
            With _Panel
                .Name = "pnl" & mPanelName
                .Controls.Add(_ComboStyle)
                .Controls.Add(_Label)
                .Controls.Add(_Combo)
                .Cursor = Cursors.Hand
                ' The header is 22 pixels high and as wide as the chart. It starts 19 pixels above
                ' the chart, so a chart at y=220 gets a header at y=201 that overlaps the chart's
                ' top 3 pixels.
                .Size = New Point(Chart.Size.Width, 22)
                .Location = New Point(Chart.Location.X, Chart.Location.Y - 19)
                ' Clicks on the panel and on the label both go to panelChart_Click.
                AddHandler .Click, AddressOf panelChart_Click
            End With

            'Instantiate a new style combo
            With _ComboStyle
                .Name = "pic" & mPanelName
                .Properties.AutoHeight = False
                .Properties.DropDownRows = 35
                .Properties.TextEditStyle = TextEditStyles.HideTextEditor
                .TabStop = False

                _SuperToolTip = New DevExpress.Utils.SuperToolTip
                _ToolTipItem = New DevExpress.Utils.ToolTipItem
                _ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
                _ToolTipTitleItem.Image = My.Resources.HelpTip
                _ToolTipTitleItem.Text = "Switch Panel Styles"
                _ToolTipItem.Text = "Quickly switch between panel styles that have been previously configured for this panel.  To do this you can change the Style combo box option in the Panel Settings form."
                _ToolTipItem.LeftIndent = 5
                _SuperToolTip.Items.Add(_ToolTipTitleItem)
                _SuperToolTip.Items.Add(_ToolTipItem)
                .SuperTip = _SuperToolTip

                ' The first button becomes a glyph that shows the small find image. The later
                ' DisableTextEditor setting overrides the HideTextEditor set above.
                .Properties.Buttons(0).Kind = ButtonPredefines.Glyph
                .Properties.Buttons(0).Image = My.Resources.FindSmall2
                .Properties.TextEditStyle = TextEditStyles.DisableTextEditor
                mStyleList.Add("Panel Settings")
                ' The drop-down items are the panel's configured styles from mStyleList, with the
                ' "Panel Settings" entry appended at the end.
                .Properties.Items.AddRange(mStyleList)
                .BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
                .Properties.Appearance.ForeColor = Color.FromArgb(64, 64, 64)
                .Size = New Point(20, 20)
                .Location = New Point(2, 1)
                ' A new selection is routed to gridHeaderPanelButton_Click.
                AddHandler .SelectedValueChanged, AddressOf gridHeaderPanelButton_Click
            End With
            'Instantiate a new label
            With _Label
                .Name = "lbl" & mPanelName
                .Text = mCaption
                ' New tooltip objects are made here so that the style combo keeps its own
                ' SuperToolTip. The fields are only reused as holders for the new objects.
                _SuperToolTip = New DevExpress.Utils.SuperToolTip
                _ToolTipItem = New DevExpress.Utils.ToolTipItem
                _ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem
                _ToolTipTitleItem.Text = mCaption
                _ToolTipItem.LeftIndent = 6
                _ToolTipItem.Text = mDescription
                _SuperToolTip.Items.Add(_ToolTipTitleItem)
                _SuperToolTip.Items.Add(_ToolTipItem)
                .SuperTip = _SuperToolTip

                ' The label starts at x=24, just to the right of the 20-pixel style combo placed
                ' at x=2.
                .Location = New Point(24, 4)
                AddHandler .Click, AddressOf panelChart_Click
            End With

            'Condition date combo
            With _Combo
                ' The date combo is hidden when the condition is "None" or empty. It is still
                ' fully built, so its name, text and handler exist either way.
                If mDateCondition = "None" Or mDateCondition = "" Then
                    .Visible = False
                Else
                    .Visible = True
                End If
                .Name = "cbo" & mPanelName
                ' The text is set to the stored condition even though that value may not be one of
                ' the items added below.
                .Text = mDateCondition
                .Properties.AutoHeight = False
                .Properties.DropDownRows = 35
                .Properties.TextEditStyle = TextEditStyles.HideTextEditor
                .Properties.Appearance.TextOptions.HAlignment = HorzAlignment.Far
                .Properties.Items.AddRange(New Object() {"All Dates", "Custom", "Today", "Yesterday", "2 Days Ago", "This Week", "This Month", "This Quarter", "This Year", "Last Week", "Last Week Sat to Fri", "Last 7 Days", "Last 7 to Next 7 Days", "Last Week to Date", "Last Month", "Last 30 Days", "Last 30 to Next 30 Days", "Last Month to Date", "Last Quarter", "Last Quarter to Date", "Last Year", "Last Year to Date"})
                .BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
                .Properties.Appearance.ForeColor = Color.FromArgb(64, 64, 64)
                .TabStop = False
                .Size = New Point(150, 19)
                ' The combo is right-aligned: a 400-pixel-wide chart puts it at x=249, so it ends
                ' at 399 with 1 pixel to spare.
                .Location = New Point(Chart.Size.Width - 151, 1)
                ' Both branches attach the same handler. Only _mFormName differs, and
                ' chartView_MouseDown later copies that value into the settings form's Tag.
                If strFormName = "Dashboard" Then
                    _mFormName = "Dashboard"
                    AddHandler .SelectedValueChanged, AddressOf panelChartComboBox_SelectedValueChanged
                Else
                    _mFormName = "DashboardDrillDown"
                    AddHandler .SelectedValueChanged, AddressOf panelChartComboBox_SelectedValueChanged
                End If
                Call UpdateSkin(DashboardLoad._gstrSkin, Dashboard)
            End With

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' The sender is late-bound as Object, so name, Diagram, AccessibleDescription and CalcHitInfo
    ''' are resolved at run time. A sender that lacks any of them throws, and the exception is
    ''' logged.
    ''' </summary>
    Private Sub chartView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Try
            ' This drops the first three characters of the control's name to get the panel name,
            ' so "abcSales" becomes "Sales". A name shorter than three characters throws.
            DashboardData._gstrPanel = sender.name.Remove(0, 3)

            ' Only diagrams whose serializable type name ends in "3D" take this path. Every other
            ' diagram goes to the hit test below.
            If Right(sender.Diagram.TypeNameSerializable, 2) = "3D" Then
                ' Only clicks in the top 25 pixels of a 3D chart open the settings form.
                If e.Y < 25 Then
                    Dim fSettings As New PanelSetting
                    fSettings.Show()
                    fSettings.TopMost = True
                    fSettings.txtPanelName.Enabled = False
                    If _mFormName = "Dashboard" Then
                        fSettings.Tag = "Dashboard"
                    Else
                        fSettings.Tag = "DashboardDrillDown"
                    End If
                    ' AccessibleDescription is read as milliseconds and divided by 1000, so "1500"
                    ' shows as 1.5 seconds. A non-numeric value throws after the form is already
                    ' shown, and the form stays open.
                    Dim intLoadTime As Double = (CDbl(sender.AccessibleDescription) / 1000)
                    fSettings.lblLoadTime.Text = "Load Time: " & intLoadTime & " Seconds"
                End If
            Else
                ' A hit test runs at the click position.
                Dim c As ChartHitInfo = sender.CalcHitInfo(e.X, e.Y)
                Dim strLabel As String
                ' The first branch is empty, so a click outside both the series and the diagram
                ' does nothing. A click inside just one of them matches neither branch.
                If Not (c.InSeries Or c.InDiagram) Then
                ElseIf (c.InSeries And c.InDiagram) Then
                    ' Only a click inside both the series and the diagram reads the first value of
                    ' the hit series point.
                    strLabel = c.SeriesPoint.Values(0).ToString
                End If
            End If
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try

    End Sub

End Class
