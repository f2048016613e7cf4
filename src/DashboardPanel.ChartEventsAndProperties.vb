' Handles user actions on a dashboard's chart panels and exposes the panel's settings as
' properties. When the date combo box changes, the panel's stored query text has its date
' placeholder replaced by a database-specific condition. The chart series are then rebound to the
' new query results, and the chosen condition is saved back to the dashboard dataset. Hovering
' over a point shows a tooltip, a click opens the settings form, and a right-click opens a shared
' context menu. MouseDown stores the panel name in _gstrPanel and _strControlName and attaches the
' menu handlers, so it must run before the menu handlers that read those fields. The properties at
' the end are plain wrappers around m-prefixed backing fields.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraEditors.Repository
Imports System.Drawing.Printing
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.UI
Imports DevExpress.LookAndFeel
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.Utils.Win
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.Drawing
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraEditors.Controls

Partial Public Class DashboardPanel

    ''' <summary>
    ''' Rebinds a chart panel after its date combo box changes. Sibling control names are built from
    ''' the sender's name by dropping its three-character prefix, so a sender named "cboSales" gives
    ''' "Sales", then "chtSales", "sr1Sales", "sr2Sales" and "pnlSales". Any exception ends the
    ''' method through the outer Catch, which logs it and skips the save at the end.
    ''' </summary>
    Private Sub panelChartComboBox_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim panelCombobox As ComboBoxEdit
            Dim panelChart As ChartControl

            Dim mDataSet As New DataSet
            Dim mDataTable As New DataTable
            Dim strDataSource As String
            Dim strDataSource2 As String
            Dim strDBtype As String = ""
            Dim strDateCondition As String = "None"
            Dim strDateFieldName As String = ""
            Dim strDateFieldName2 As String = ""
            Dim strDateVariable As String = ""
            Dim strDateVariable2 As String = ""
            Dim intRowsReturned As Integer = 0

            Dim strName As String
            Dim strChartName As String
            Dim strSeriesName1 As String
            Dim strSeriesName2 As String

            Dim strPanelName As String
            Dim strComboBox As String

            ' Sends a Tab keystroke to the active window, which moves focus out of the combo box
            ' before the panel is rebound.
            SendKeys.Send("{TAB}")

            strName = sender.name.Remove(0, 3)
            strChartName = "cht" + strName
            strSeriesName1 = "sr1" + strName
            strSeriesName2 = "sr2" + strName
            strPanelName = "pnl" + strName
            strComboBox = "cbo" + strName


            ' Loads the whole dashboard dataset. In the "Dashboard" branch, rows of this same
            ' DataSet are edited in place and written back by DashboardDatabaseSave at the end of
            ' the Try block.
            mDataSet = DashboardData.DashboardDatabaseOpen("ALL", "")
            mDataTable = mDataSet.Tables("tblSMDashboardPanel")
            ' The "Dashboard" form reads panel definitions from tblSMDashboardPanel. Any other
            ' form reads them from text boxes on DashboardLoad._frm, and that branch fills only
            ' the first series.
            If _mFormName = "Dashboard" Then
                panelCombobox = CType(Dashboard.Controls.Item("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls.Item(strPanelName).Controls(strComboBox), DevExpress.XtraEditors.ComboBoxEdit)
                panelChart = CType(Dashboard.Controls.Item("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls.Item(strChartName), DevExpress.XtraCharts.ChartControl)

                ' Single quotes in the panel and user names are doubled so the Select filter stays
                ' valid, so O'Brien becomes O''Brien. With no matching row nothing is rebound, but
                ' the dataset is still saved. With duplicate rows, each row rebinds the same
                ' series and the last one wins.
                For Each mDataRow As DataRow In mDataTable.Select("strPanelName = '" & strName.Replace("'", "''") & "' AND strUserName = '" & DashboardData._gstrUserName.Replace("'", "''") & "'")
                    strDataSource = mDataRow.Item("strDataSource").ToString
                    strDataSource2 = mDataRow.Item("strDataSource2").ToString
                    strDateCondition = panelCombobox.Text
                    strDateFieldName = mDataRow.Item("strDateFieldName").ToString
                    strDateFieldName2 = mDataRow.Item("strDateFieldName2").ToString
                    strDateVariable = mDataRow.Item("strDateVariable").ToString
                    strDateVariable2 = mDataRow.Item("strDateVariable2").ToString
                    strDBtype = DashboardData.GetConnectionDataType(mDataRow.Item("strConnectionName").ToString)
                    Try

                        ' Rewrites the query only when a real preset is chosen, that is, not
                        ' "None" and not "Custom". The placeholder text must also be non-empty and
                        ' appear in the first query. VB And does not short-circuit, so every
                        ' condition is evaluated.
                        If Not strDateCondition = "None" And Not strDateCondition = "Custom" And strDateVariable.Length > 0 And strDataSource.Contains(strDateVariable) Then
                            Dim strNewDateCondition As String = ""

                            ' Chooses the date-condition builder by connection type. A type
                            ' outside these lists leaves strNewDateCondition empty, so the Replace
                            ' below just deletes the placeholder.
                            If strDBtype = "SQL Server" Or strDBtype = "SQL Server 6.5" Or strDBtype = "MySQL" Or strDBtype = "Oracle" Or strDBtype = "DB2" Then
                                strNewDateCondition = DashboardLoad.GetDateConditionSQL(strDateCondition, strDateFieldName, strDBtype)
                            ElseIf strDBtype = "MS Access" Or strDBtype = "Sample" Then
                                strNewDateCondition = DashboardLoad.GetDateConditionAccess(strDateCondition, strDateFieldName, strDBtype)
                            ElseIf strDBtype = "XDBC" Or strDBtype = "Acu4GL SQL" Then
                                strNewDateCondition = DashboardLoad.GetDateConditionXDBC(strDateCondition, strDateFieldName, "")
                            End If


                            'then update datasource with new date condition
                            strDataSource = strDataSource.Replace(strDateVariable, strNewDateCondition)
                            ' The second query is rewritten only when its text, its date field
                            ' name and its own placeholder, strDateVariable2, are present.
                            If strDataSource2.Length > 0 And strDateFieldName2.Length > 0 And strDateVariable2.Length > 0 Then
                                ' The second query uses the same condition and connection type as
                                ' the first, but its own date field, strDateFieldName2.
                                If strDBtype = "SQL Server" Or strDBtype = "SQL Server 6.5" Or strDBtype = "MySQL" Or strDBtype = "Oracle" Or strDBtype = "DB2" Then
                                    strNewDateCondition = DashboardLoad.GetDateConditionSQL(strDateCondition, strDateFieldName2, strDBtype)
                                ElseIf strDBtype = "MS Access" Or strDBtype = "Sample" Then
                                    strNewDateCondition = DashboardLoad.GetDateConditionAccess(strDateCondition, strDateFieldName2, strDBtype)
                                ElseIf strDBtype = "XDBC" Or strDBtype = "Acu4GL SQL" Then
                                    strNewDateCondition = DashboardLoad.GetDateConditionXDBC(strDateCondition, strDateFieldName2, "")
                                End If

                                strDataSource2 = strDataSource2.Replace(strDateVariable2, strNewDateCondition)
                            End If
                        ElseIf IsNumeric(Left(strDateCondition, 1)) And strDataSource.Contains(strDateVariable) Or strDateCondition = "Custom" And strDataSource.Contains(strDateVariable) Then
                            ' The DateRange form is shown modelessly, so Show returns at once. The
                            ' series binding below therefore still runs in this pass with the
                            ' query text unchanged.
                            Dim frmDateRange As New DateRange

                            frmDateRange.Show()
                            frmDateRange.TopMost = True
                            frmDateRange.txtPanelName.Text = strName
                            frmDateRange.txtControlName.Text = strChartName
                            frmDateRange.txtPanel.Text = strPanelName
                            frmDateRange.txtPanelType.Text = "Chart"
                            frmDateRange.txtComboBox.Text = strComboBox
                            frmDateRange.dtmStartDate.DateTime = Today.Date
                            frmDateRange.dtmEndDate.DateTime = Today.Date
                            ' Passes the combo box's previous value, taken from OldEditValue, to
                            ' the date range form.
                            frmDateRange.txtOriginalDateCondition.Text = sender.OldEditValue
                            frmDateRange.txtFormName.Text = _mFormName
                        End If
                        ' Shows a wait cursor while the queries run. The reset after binding is
                        ' reached only when both GetDashboardData calls succeed.
                        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                        ' Looks up the series by its "sr1" name. The row limit is parsed with CInt
                        ' from the row's text, so a blank or non-numeric value throws into the
                        ' inner Catch.
                        panelChart.Series.Item(strSeriesName1).DataSource = DashboardData.GetDashboardData(mDataSet, strDataSource, mDataRow.Item("strConnectionName").ToString, CInt(mDataRow.Item("intRowsReturned").ToString), strName, True)
                        ' The second series is bound only when the panel has second query text.
                        If strDataSource2.Length > 0 Then panelChart.Series.Item(strSeriesName2).DataSource = DashboardData.GetDashboardData(mDataSet, strDataSource2, mDataRow.Item("strConnectionName").ToString, CInt(mDataRow.Item("intRowsReturned").ToString), strName, True)

                        System.Windows.Forms.Cursor.Current = Cursors.Default
                    Catch ex As Exception
                        ' The inner Catch logs the error and carries on, so the chosen condition
                        ' is still written into the row below even when the query failed.
                        UpdateLog(ex.Message, "")

                    End Try

                    ' Records the combo box selection in the panel row. The save after the loop
                    ' makes it persist.
                    mDataRow.Item("strDateCondition") = panelCombobox.Text
                Next
            Else
                ' Drill-down branch. The panel definition comes from text boxes at the same tab
                ' and scrollable path on DashboardLoad._frm, not from the dataset.
                panelCombobox = CType(DashboardLoad._frm.Controls.Item("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls.Item(strPanelName).Controls(strComboBox), DevExpress.XtraEditors.ComboBoxEdit)
                panelChart = CType(DashboardLoad._frm.Controls.Item("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls.Item(strChartName), DevExpress.XtraCharts.ChartControl)
                strDataSource = DashboardLoad._frm.Controls.Item("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls.Item("txtDataSource").Text
                Dim strWhereClause As String = DashboardLoad._frm.Controls.Item("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls.Item("txtWhereClause").Text
                Dim strConnectionName As String = DashboardLoad._frm.Controls.Item("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls.Item("txtConnectionName").Text
                ' CInt throws if txtRowsReturned is empty or non-numeric. The outer Catch then
                ' logs the error, and the dataset is not saved.
                intRowsReturned = CInt(DashboardLoad._frm.Controls.Item("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls.Item("txtRowsReturned").Text)
                strDateVariable = DashboardLoad._frm.Controls.Item("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls.Item("txtDateVariable").Text
                strDBtype = DashboardLoad._frm.Controls.Item("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls.Item("txtConnectionType").Text
                strDateFieldName = DashboardLoad._frm.Controls.Item("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls.Item("txtDateFieldName").Text
                strDateCondition = panelCombobox.Text

                ' Unlike the "Dashboard" branch, "Custom" is not excluded here, so it is passed
                ' straight to the date-condition builders.
                If Not strDateCondition = "None" And strDateVariable.Length > 0 And strDataSource.Contains(strDateVariable) Then
                    Dim strNewDateCondition As String = ""
                    If strDBtype = "SQL Server" Or strDBtype = "SQL Server 6.5" Or strDBtype = "MySQL" Or strDBtype = "Oracle" Or strDBtype = "DB2" Then
                        strNewDateCondition = DashboardLoad.GetDateConditionSQL(strDateCondition, strDateFieldName, strDBtype)
                    ElseIf strDBtype = "MS Access" Or strDBtype = "Sample" Then
                        strNewDateCondition = DashboardLoad.GetDateConditionAccess(strDateCondition, strDateFieldName, strDBtype)
                    ElseIf strDBtype = "XDBC" Or strDBtype = "Acu4GL SQL" Then
                        strNewDateCondition = DashboardLoad.GetDateConditionXDBC(strDateCondition, strDateFieldName, "")
                    End If
                    strDataSource = strDataSource.Replace(strDateVariable, strNewDateCondition)
                End If
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                ' Only the first series is refreshed in this branch, and the connection name and
                ' row limit come from the form's text boxes.
                panelChart.Series.Item(strSeriesName1).DataSource = DashboardData.GetDashboardData(mDataSet, strDataSource, strConnectionName, intRowsReturned, strName, True)
                System.Windows.Forms.Cursor.Current = Cursors.Default

            End If
            ' Writes the dataset back. In the drill-down branch this method has not changed any of
            ' its rows.
            DashboardData.DashboardDatabaseSave(mDataSet, "ALL")

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Shows a tooltip while the pointer is over a series point and hides it otherwise. The title
    ''' is the chart's name without its three-character prefix. The body is the point's argument, a
    ''' line break, then its first value to two decimals. Because the leading-digit option is
    ''' TriState.False, 0.5 is shown as ".50".
    ''' </summary>
    Private Sub Chart_ObjectHotTracked(ByVal sender As Object, ByVal e As DevExpress.XtraCharts.HotTrackEventArgs)
        Try
            If Not e.HitInfo.SeriesPoint Is Nothing Then
                Dim args As New ToolTipControllerShowEventArgs()

                Dim superTip As New SuperToolTip()

                Dim titleItem As New ToolTipTitleItem()

                Dim item As New ToolTipItem()
                ' The first value is turned into text and back with CDbl, so a value that does not
                ' parse as a number throws into the Catch and no tooltip is shown.
                Dim value As Double = CDbl(e.HitInfo.SeriesPoint.Values(0).ToString)
                Dim arg As String = e.HitInfo.SeriesPoint.Argument.ToString
                titleItem.Text = sender.name.Remove(0, 3)
                item.Text = arg + vbCrLf + FormatNumber(value, 2, TriState.False)

                superTip.Items.Add(titleItem)
                superTip.Items.Add(item)

                args.SuperTip = superTip
                args.ToolTipType = ToolTipType.SuperTip

                _ToolTip1.ShowHint(args, System.Windows.Forms.Control.MousePosition)
                ' Returns early so the HideHint call below runs only when no series point is under
                ' the pointer.
                Return
            End If
            _ToolTip1.HideHint()

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the panel settings form for the clicked chart and stores the panel name in _gstrPanel.
    ''' The name field is locked, and the form's Tag records whether it came from the main dashboard
    ''' or a drill-down. The load-time label shows the value stored in the chart's
    ''' AccessibleDescription.
    ''' </summary>
    Private Sub panelChart_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try

            SendKeys.Send("{TAB}")
            _gstrPanel = sender.name.Remove(0, 3)
            Dim panelName As String = "cht" + _gstrPanel
            ' When OpenForm returns True it is called a second time with the same arguments.
            If OpenForm(My.Forms.PanelSetting, True, True) Then
                OpenForm(My.Forms.PanelSetting, True, True)
            End If

            My.Forms.PanelSetting.txtPanelName.Enabled = False
            If _mFormName = "Dashboard" Then
                My.Forms.PanelSetting.Tag = "Dashboard"
            Else
                My.Forms.PanelSetting.Tag = "DashboardDrillDown"
            End If

            Dim panelChart As ChartControl
            ' The chart is always looked up on My.Forms.Dashboard, whatever _mFormName holds.
            panelChart = CType(My.Forms.Dashboard.Controls.Item("tabDashboard").Controls(DashboardLoad._gstrTabPage).Controls(DashboardLoad._gstrScrollable).Controls.Item(panelName), DevExpress.XtraCharts.ChartControl)
            ' AccessibleDescription holds the load time in milliseconds, so "2500" becomes 2.5
            ' seconds. An empty or non-numeric value throws, is logged, and the label keeps its
            ' old text.
            Dim Loadtime As Double = (CDbl(panelChart.AccessibleDescription) / 1000)

            My.Forms.PanelSetting.lblLoadTime.Text = "Load Time: " + CStr(Loadtime) + " Seconds"

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' On a right-click, stores which panel and control were clicked in the shared fields that the
    ''' menu handlers read. It then shows the dashboard's shared context menu. The menu position
    ''' converts e.Location using _Chart's coordinates rather than the sender's.
    ''' </summary>
    Private Sub chartControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            _gstrPanel = sender.name.Remove(0, 3)
            _strControlName = sender.Name

            My.Forms.Dashboard.ContextMenuStrip1.Show(_Chart.PointToScreen(e.Location))

            ' Removes the four handlers before adding them back, so repeated right-clicks attach
            ' each one only once. RemoveHandler on a handler that is not attached does nothing.
            RemoveHandler My.Forms.Dashboard.EditPanelMenuItem.Click, AddressOf EditPanelMenuItem_Click
            RemoveHandler My.Forms.Dashboard.RefreshPanelMenuItem.Click, AddressOf RefreshPanelMenuItem_Click
            RemoveHandler My.Forms.Dashboard.ExportPanelMenuItem.Click, AddressOf ExportPanelMenuItem_Click
            RemoveHandler My.Forms.Dashboard.PrintPanelMenuItem.Click, AddressOf PrintPanelMenuItem_Click
            AddHandler My.Forms.Dashboard.EditPanelMenuItem.Click, AddressOf EditPanelMenuItem_Click
            AddHandler My.Forms.Dashboard.RefreshPanelMenuItem.Click, AddressOf RefreshPanelMenuItem_Click
            AddHandler My.Forms.Dashboard.ExportPanelMenuItem.Click, AddressOf ExportPanelMenuItem_Click
            AddHandler My.Forms.Dashboard.PrintPanelMenuItem.Click, AddressOf PrintPanelMenuItem_Click
        End If
    End Sub

    ''' <summary>
    ''' Edits the panel last right-clicked, as stored in _gstrPanel. Each of the four menu handlers
    ''' detaches all four in its Finally block. After any one item is chosen, none stays attached
    ''' until the next right-click, and this holds even when the action throws.
    ''' </summary>
    Private Sub EditPanelMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            EditPanelSettings(_gstrPanel)
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        Finally
            RemoveHandler My.Forms.Dashboard.EditPanelMenuItem.Click, AddressOf EditPanelMenuItem_Click
            RemoveHandler My.Forms.Dashboard.RefreshPanelMenuItem.Click, AddressOf RefreshPanelMenuItem_Click
            RemoveHandler My.Forms.Dashboard.ExportPanelMenuItem.Click, AddressOf ExportPanelMenuItem_Click
            RemoveHandler My.Forms.Dashboard.PrintPanelMenuItem.Click, AddressOf PrintPanelMenuItem_Click
        End Try
    End Sub
    ''' <summary>
    ''' Refreshes the panel named in _gstrPanel, then detaches all four menu handlers, as the edit
    ''' handler does.
    ''' </summary>
    Private Sub RefreshPanelMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            RefreshPanel(_gstrPanel)
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        Finally
            RemoveHandler My.Forms.Dashboard.EditPanelMenuItem.Click, AddressOf EditPanelMenuItem_Click
            RemoveHandler My.Forms.Dashboard.RefreshPanelMenuItem.Click, AddressOf RefreshPanelMenuItem_Click
            RemoveHandler My.Forms.Dashboard.ExportPanelMenuItem.Click, AddressOf ExportPanelMenuItem_Click
            RemoveHandler My.Forms.Dashboard.PrintPanelMenuItem.Click, AddressOf PrintPanelMenuItem_Click
        End Try
    End Sub

    ''' <summary>
    ''' Exports the panel named in _gstrPanel, with True as the second argument. All four menu
    ''' handlers are detached afterwards.
    ''' </summary>
    Private Sub ExportPanelMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ExportPanel(_gstrPanel, True)
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        Finally
            RemoveHandler My.Forms.Dashboard.EditPanelMenuItem.Click, AddressOf EditPanelMenuItem_Click
            RemoveHandler My.Forms.Dashboard.RefreshPanelMenuItem.Click, AddressOf RefreshPanelMenuItem_Click
            RemoveHandler My.Forms.Dashboard.ExportPanelMenuItem.Click, AddressOf ExportPanelMenuItem_Click
            RemoveHandler My.Forms.Dashboard.PrintPanelMenuItem.Click, AddressOf PrintPanelMenuItem_Click
        End Try

    End Sub

    ''' <summary>
    ''' Printing is the only menu action that also needs the full control name, which MouseDown
    ''' stored in _strControlName.
    ''' </summary>
    Private Sub PrintPanelMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            PrintPanel(_gstrPanel, _strControlName)
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        Finally
            RemoveHandler My.Forms.Dashboard.EditPanelMenuItem.Click, AddressOf EditPanelMenuItem_Click
            RemoveHandler My.Forms.Dashboard.RefreshPanelMenuItem.Click, AddressOf RefreshPanelMenuItem_Click
            RemoveHandler My.Forms.Dashboard.ExportPanelMenuItem.Click, AddressOf ExportPanelMenuItem_Click
            RemoveHandler My.Forms.Dashboard.PrintPanelMenuItem.Click, AddressOf PrintPanelMenuItem_Click
        End Try

    End Sub

    ''' <summary>
    ''' The setters that compare first return early when the new value equals the stored one. None
    ''' of these setters raises a change notification or has any other side effect.
    ''' </summary>
    Public Property PanelName() As String
        Get
            Return mPanelName
        End Get
        Set(ByVal Value As String)
            If mPanelName = Value Then Return
            mPanelName = Value
        End Set
    End Property

    Public Property TabName() As String
        Get
            Return mTabName
        End Get
        Set(ByVal Value As String)
            If mTabName = Value Then Return
            mTabName = Value
        End Set
    End Property

    ''' <summary>
    ''' Stores the DataTable reference passed in, with no equality check. The getter returns that
    ''' same reference.
    ''' </summary>
    Public Property DataSource() As DataTable
        Get
            Return mDataSource
        End Get
        Set(ByVal value As DataTable)
            mDataSource = value

        End Set
    End Property

    ''' <summary>
    ''' Same pattern as DataSource, for the second data set.
    ''' </summary>
    Public Property DataSource2() As DataTable
        Get
            Return mDataSource2
        End Get
        Set(ByVal value As DataTable)
            mDataSource2 = value

        End Set
    End Property

    ''' <summary>
    ''' Stores the DataTable reference as given, with no check.
    ''' </summary>
    Public Property PanelColumnTable() As DataTable
        Get
            Return mPanelColumnTable
        End Get
        Set(ByVal value As DataTable)
            mPanelColumnTable = value
        End Set
    End Property

    Public Property PanelFormatTable() As DataTable
        Get
            Return mPanelFormatTable
        End Get
        Set(ByVal value As DataTable)
            mPanelFormatTable = value
        End Set
    End Property

    Public Property Caption() As String
        Get
            Return mCaption
        End Get
        Set(ByVal Value As String)
            If mCaption = Value Then Return
            mCaption = Value
        End Set
    End Property

    Public Property Chart() As String
        Get
            Return mChart
        End Get
        Set(ByVal Value As String)
            If mChart = Value Then Return
            mChart = Value
        End Set
    End Property

    ''' <summary>
    ''' Boolean setting with the same early return when the value is unchanged.
    ''' </summary>
    Public Property ChartLegend() As Boolean
        Get
            Return mChartLegend
        End Get
        Set(ByVal Value As Boolean)
            If mChartLegend = Value Then Return
            mChartLegend = Value
        End Set
    End Property

    Public Property ChartZoom() As Integer
        Get
            Return mChartZoom
        End Get
        Set(ByVal Value As Integer)
            If mChartZoom = Value Then Return
            mChartZoom = Value
        End Set
    End Property

    Public Property ChartPosition() As String
        Get
            Return mChartPosition
        End Get
        Set(ByVal Value As String)
            If mChartPosition = Value Then Return
            mChartPosition = Value
        End Set
    End Property

    Public Property ChartHeight() As Integer
        Get
            Return mChartHeight
        End Get
        Set(ByVal Value As Integer)
            If mChartHeight = Value Then Return
            mChartHeight = Value
        End Set
    End Property

    Public Property ChartColor() As String
        Get
            Return mChartColor
        End Get
        Set(ByVal Value As String)
            If mChartColor = Value Then Return
            mChartColor = Value
        End Set
    End Property

    Public Property ColumnWidth1() As Integer
        Get
            Return mColumnWidth1
        End Get
        Set(ByVal Value As Integer)
            If mColumnWidth1 = Value Then Return
            mColumnWidth1 = Value
        End Set
    End Property

    Public Property ColumnWidth2() As Integer
        Get
            Return mColumnWidth2
        End Get
        Set(ByVal Value As Integer)
            If mColumnWidth2 = Value Then Return
            mColumnWidth2 = Value
        End Set
    End Property

    Public Property ColumnWidth3() As Integer
        Get
            Return mColumnWidth3
        End Get
        Set(ByVal Value As Integer)
            If mColumnWidth3 = Value Then Return
            mColumnWidth3 = Value
        End Set
    End Property

    Public Property ColumnWidth4() As Integer
        Get
            Return mColumnWidth4
        End Get
        Set(ByVal Value As Integer)
            If mColumnWidth4 = Value Then Return
            mColumnWidth4 = Value
        End Set
    End Property

    Public Property ColumnWidth5() As Integer
        Get
            Return mColumnWidth5
        End Get
        Set(ByVal Value As Integer)
            If mColumnWidth5 = Value Then Return
            mColumnWidth5 = Value
        End Set
    End Property

    Public Property ColumnWidth6() As Integer
        Get
            Return mColumnWidth6
        End Get
        Set(ByVal Value As Integer)
            If mColumnWidth6 = Value Then Return
            mColumnWidth6 = Value
        End Set
    End Property

    Public Property DashboardColumn() As Integer
        Get
            Return mDashboardColumn
        End Get
        Set(ByVal Value As Integer)
            If mDashboardColumn = Value Then Return
            mDashboardColumn = Value
        End Set
    End Property

    Public Property RowsReturned() As Integer
        Get
            Return mRowsReturned
        End Get
        Set(ByVal Value As Integer)
            If mRowsReturned = Value Then Return
            mRowsReturned = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike most integer properties here, RowsVisible assigns without comparing first.
    ''' </summary>
    Public Property RowsVisible() As Integer
        Get
            Return mRowsVisible
        End Get
        Set(ByVal value As Integer)
            mRowsVisible = value
        End Set
    End Property

    ''' <summary>
    ''' The date settings from here through DateVariable2 assign directly without comparing. The
    ''' names mirror the strDateCondition, strDateFieldName and strDateVariable columns that the
    ''' combo box handler reads from the panel rows.
    ''' </summary>
    Public Property DateCondition() As String
        Get
            Return mDateCondition
        End Get
        Set(ByVal value As String)
            mDateCondition = value
        End Set
    End Property

    Public Property DateFieldName() As String
        Get
            Return mDateFieldName
        End Get
        Set(ByVal value As String)
            mDateFieldName = value
        End Set
    End Property

    Public Property DateFieldName2() As String
        Get
            Return mDateFieldName2
        End Get
        Set(ByVal value As String)
            mDateFieldName2 = value
        End Set
    End Property

    Public Property DateVariable() As String
        Get
            Return mDateVariable
        End Get
        Set(ByVal value As String)
            mDateVariable = value
        End Set
    End Property

    Public Property DateVariable2() As String
        Get
            Return mDateVariable2
        End Get
        Set(ByVal value As String)
            mDateVariable2 = value
        End Set
    End Property

    ''' <summary>
    ''' Assigns directly with no comparison.
    ''' </summary>
    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal value As String)
            mDescription = value
        End Set
    End Property

    ''' <summary>
    ''' The size and position integers below share the early-return setter pattern.
    ''' </summary>
    Public Property PanelWidth() As Integer
        Get
            Return mPanelWidth
        End Get
        Set(ByVal Value As Integer)
            If mPanelWidth = Value Then Return
            mPanelWidth = Value
        End Set
    End Property

    Public Property PanelHeight() As Integer
        Get
            Return mPanelHeight
        End Get
        Set(ByVal Value As Integer)
            If mPanelHeight = Value Then Return
            mPanelHeight = Value
        End Set
    End Property

    Public Property PanelColumn() As Integer
        Get
            Return mPanelColumn
        End Get
        Set(ByVal Value As Integer)
            If mPanelColumn = Value Then Return
            mPanelColumn = Value
        End Set
    End Property

    Public Property PanelRow() As Integer
        Get
            Return mPanelRow
        End Get
        Set(ByVal Value As Integer)
            If mPanelRow = Value Then Return
            mPanelRow = Value
        End Set
    End Property

    ''' <summary>
    ''' Is compares references, so a different array with identical bytes is still assigned, and
    ''' only the same array instance is skipped.
    ''' </summary>
    Public Property LayoutGrid() As Byte()
        Get
            Return mLayoutGrid
        End Get
        Set(ByVal Value As Byte())
            If mLayoutGrid Is Value Then Return
            mLayoutGrid = Value
        End Set
    End Property

    ''' <summary>
    ''' Same reference check as LayoutGrid, for the pivot grid's layout bytes.
    ''' </summary>
    Public Property LayoutPivotGrid() As Byte()
        Get
            Return mLayoutPivotGrid
        End Get
        Set(ByVal Value As Byte())
            If mLayoutPivotGrid Is Value Then Return
            mLayoutPivotGrid = Value
        End Set
    End Property

    ''' <summary>
    ''' Reference comparison again: only the same List instance is skipped, and the list's contents
    ''' are not compared.
    ''' </summary>
    Public Property StyleList() As List(Of String)
        Get
            Return mStyleList
        End Get
        Set(ByVal Value As List(Of String))
            If mStyleList Is Value Then Return
            mStyleList = Value
        End Set
    End Property

    ''' <summary>
    ''' Integer setting with the usual early return when unchanged.
    ''' </summary>
    Public Property DefaultWidth() As Integer
        Get
            Return mDefaultWidth
        End Get
        Set(ByVal Value As Integer)
            If mDefaultWidth = Value Then Return
            mDefaultWidth = Value
        End Set
    End Property
End Class
