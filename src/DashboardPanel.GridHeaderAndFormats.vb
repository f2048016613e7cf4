' Builds the header strip that sits above a dashboard grid or pivot grid, applies stored
' conditional-format rows to grid views and pivot grids, and handles clicks on that header. The
' header panel holds a style-switch combo, a caption label and a date-condition combo, all kept in
' shared fields that each AddGridHeader call replaces. Clicking the panel or label, or choosing
' "Panel Settings" in the style combo, opens the PanelSetting form. Any other style choice either
' reloads just this panel or writes the style to the database and reloads the whole dashboard.
' Controls are named with a three-letter prefix plus mPanelName, and the handlers strip those
' three characters to recover the panel name.
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraEditors.Controls
Imports System.Windows.Forms
Imports DevExpress.XtraCharts
Partial Public Class DashboardPanel

    ''' <summary>
    ''' The new panel is only stored in _Panel along with its child controls; this method does not
    ''' add it to any parent container. It also sets _mFormName, which gridOpenPanelSetting_Click
    ''' reads later.
    ''' </summary>
    Public Sub AddGridHeader(ByVal grid As Object, ByVal strFormName As String, ByVal strType As String)
        Dim objGrid As Object
        ' Any strType other than "Grid" is cast as a pivot grid. The cast sits outside the Try, so
        ' a control of the wrong type throws to the caller rather than being logged.
        If strType = "Grid" Then
            objGrid = CType(grid, DevExpress.XtraGrid.GridControl)
        Else
            objGrid = CType(grid, DevExpress.XtraPivotGrid.PivotGridControl)
        End If
        Try
            _Panel = New DevExpress.XtraEditors.PanelControl
            _Label = New DevExpress.XtraEditors.LabelControl
            _Combo = New DevExpress.XtraEditors.ComboBoxEdit
            _ComboStyle = New DevExpress.XtraEditors.ComboBoxEdit

            With _Panel
                .Name = "pnl" & mPanelName
                .Controls.Add(_ComboStyle)
                .Controls.Add(_Label)
                .Controls.Add(_Combo)
                .Cursor = Cursors.Hand

                ' The strip is as wide as the grid and 22 pixels tall. It starts 19 pixels above
                ' the grid's top, so it overlaps the grid by 3 pixels.
                .Size = New Point(objGrid.Size.Width, 22)
                .Location = New Point(objGrid.Location.X, objGrid.Location.Y - 19)

                ' The handler takes the panel name from this control's name by removing the "pnl"
                ' prefix.
                AddHandler .Click, AddressOf gridOpenPanelSetting_Click
            End With

            With _ComboStyle

                ' The "pic" prefix is three characters long because gridHeaderPanelButton_Click
                ' strips exactly three characters from the sender's name.
                .Name = "pic" & mPanelName
                .Properties.AutoHeight = False
                .Properties.DropDownRows = 35
                .Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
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

                ' Buttons(0) is the combo's default drop-down button. Here it is turned into an
                ' image button.
                .Properties.Buttons(0).Kind = ButtonPredefines.Glyph
                .Properties.Buttons(0).Image = My.Resources.FindSmall2

                ' This overrides the DisableTextEditor setting above, so only the glyph button is
                ' visible.
                .Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor


                ' mStyleList is changed in place. The appended "Panel Settings" entry is the one
                ' that gridHeaderPanelButton_Click routes to the settings form instead of treating
                ' it as a style.
                mStyleList.Add("Panel Settings")
                .Properties.Items.AddRange(mStyleList)


                .BorderStyle = BorderStyles.NoBorder
                .Properties.Appearance.ForeColor = Color.FromArgb(64, 64, 64)


                ' The combo is a 20x20 button at the left edge, and the label starts at x 24, just
                ' to its right.
                .Size = New System.Drawing.Size(20, 20)
                .Location = New System.Drawing.Point(2, 1)


                AddHandler .SelectedValueChanged, AddressOf gridHeaderPanelButton_Click
            End With

            With _Label
                .Name = "lbl" & mPanelName
                .Text = mCaption

                ' The tooltip fields are reused here. The style combo still keeps the objects
                ' already assigned to its SuperTip, so creating new ones does not change its
                ' tooltip.
                _SuperToolTip = New DevExpress.Utils.SuperToolTip
                _ToolTipItem = New DevExpress.Utils.ToolTipItem
                _ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem

                _ToolTipTitleItem.Image = My.Resources.HelpTip
                _ToolTipTitleItem.Text = mCaption
                _ToolTipItem.LeftIndent = 5
                _ToolTipItem.Text = mDescription & vbNewLine

                _SuperToolTip.Items.Add(_ToolTipTitleItem)
                _SuperToolTip.Items.Add(_ToolTipItem)

                .SuperTip = _SuperToolTip

                .Location = New System.Drawing.Point(24, 4)

                AddHandler .Click, AddressOf gridOpenPanelSetting_Click
            End With

            With _Combo

                ' The date combo is hidden when there is no date condition, but it is still fully
                ' configured and wired below.
                If mDateCondition = "None" Or mDateCondition = "" Then
                    .Visible = False
                Else
                    .Visible = True
                End If

                .Name = "cbo" & mPanelName
                .Text = mDateCondition

                _Combo.Properties.AutoHeight = False
                _Combo.Properties.DropDownRows = 35
                _Combo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
                _Combo.Properties.Appearance.TextOptions.HAlignment = HorzAlignment.Far

                ' These fixed choices are the date ranges the user can pick. The handler wired
                ' below receives the chosen text.
                _Combo.Properties.Items.AddRange(New Object() {"All Dates", "Custom", "Today", "Yesterday", "2 Days Ago", "This Week", "This Month", "This Quarter", "This Year", "Last Week", "Last Week Sat to Fri", "Last 7 Days", "Last 7 to Next 7 Days", "Last Week to Date", "Last Month", "Last 30 Days", "Last 30 to Next 30 Days", "Last Month to Date", "Last Quarter", "Last Quarter to Date", "Last Year", "Last Year to Date"})

                .BorderStyle = BorderStyles.NoBorder
                .Properties.Appearance.ForeColor = Color.FromArgb(64, 64, 64)

                .TabStop = False

                .Size = New System.Drawing.Size(150, 19)
                ' The combo is right-aligned inside the strip. For example, a 600-pixel-wide grid
                ' gives x = 449, so the combo's 150 pixels end at 599.
                .Location = New System.Drawing.Point(objGrid.Size.Width - 151, 1)

                ' Both branches attach the same handler. The only difference is the value stored
                ' in _mFormName, which gridOpenPanelSetting_Click copies into PanelSetting.Tag.
                If strFormName = "Dashboard" Then
                    _mFormName = "Dashboard"

                    AddHandler .SelectedValueChanged, AddressOf panelGridDateComboBox_SelectedValueChanged
                Else
                    _mFormName = "DashboardDrillDown"

                    AddHandler .SelectedValueChanged, AddressOf panelGridDateComboBox_SelectedValueChanged
                End If
            End With

        Catch ex As Exception
            ' A failure is logged and the method returns; controls created before the failure stay
            ' in the fields.
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    '####################################################################################################
    '## Conditional Formatting                                                                         ##
    '####################################################################################################
    Public Sub GridConditionalFormat(ByVal gv As Views.Grid.GridView)
        ' Reads every PanelFormatTable row for this panel with type 'Grid' and adds one
        ' StyleFormatCondition per row to gv, in intSort order.
        Dim frm As DevExpress.XtraGrid.StyleFormatCondition
        Dim nBackColor, nFontColor As Integer
        Dim strColumn, strCondition, strFontStyle As String
        Dim drPanel As DataRow

        Try
            PanelColumnTable.DefaultView.Sort = "intSort"

            ' Single quotes in the panel name are doubled so the filter expression stays valid,
            ' for example O'Brien becomes 'O''Brien'.
            For Each drPanel In PanelFormatTable.Select("strPanelName = '" & Replace(mPanelName, "'", "''") & "' AND strType = 'Grid'", "intSort")
                frm = New DevExpress.XtraGrid.StyleFormatCondition

                strColumn = drPanel.Item("strColumn").ToString
                strCondition = drPanel.Item("strCondition").ToString
                ' CInt throws on a null colour value. The Catch then ends the loop, so conditions
                ' already added stay on the view and the remaining rows are skipped.
                nBackColor = CInt(drPanel.Item("intBackColor"))
                strFontStyle = drPanel.Item("strFontStyle").ToString
                nFontColor = CInt(drPanel.Item("intFontColor"))

                With frm

                    ' The column is looked up by the name stored in the row.
                    .Column = gv.Columns(strColumn)

                    ' A condition string that matches none of these branches leaves Condition at
                    ' the default of the new object.
                    If strCondition = "Between" Then
                        .Condition = DevExpress.XtraGrid.FormatConditionEnum.Between
                    ElseIf strCondition = "=" Then
                        .Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
                    ElseIf strCondition = ">" Then
                        .Condition = DevExpress.XtraGrid.FormatConditionEnum.Greater
                    ElseIf strCondition = ">=" Then
                        .Condition = DevExpress.XtraGrid.FormatConditionEnum.GreaterOrEqual
                    ElseIf strCondition = "<" Then
                        .Condition = DevExpress.XtraGrid.FormatConditionEnum.Less
                    ElseIf strCondition = "<=" Then
                        .Condition = DevExpress.XtraGrid.FormatConditionEnum.LessOrEqual
                    ElseIf strCondition = "<>" Then
                        .Condition = DevExpress.XtraGrid.FormatConditionEnum.NotEqual
                    ElseIf strCondition = "Expression" Then
                        .Condition = DevExpress.XtraGrid.FormatConditionEnum.Expression
                    End If

                    ' Both values are assigned as strings; Value2 only matters for Between.
                    .Value1 = drPanel.Item("strValue1").ToString
                    .Value2 = drPanel.Item("strValue2").ToString

                    If strFontStyle = "Bold" Then
                        ' The font is built from the view's row font, so only the style changes
                        ' and the family and size stay the same.
                        .Appearance.Font = New Font(gv.Appearance.Row.Font, FontStyle.Bold)
                    ElseIf strFontStyle = "Italic" Then
                        .Appearance.Font = New Font(gv.Appearance.Row.Font, FontStyle.Italic)
                    Else
                        .Appearance.Font = New Font(gv.Appearance.Row.Font, FontStyle.Regular)
                    End If

                    ' Colours are stored as ARGB integers. Unlike the pivot version, -1 is applied
                    ' here as opaque white rather than skipped.
                    .Appearance.BackColor = Color.FromArgb(nBackColor)
                    .Appearance.ForeColor = Color.FromArgb(nFontColor)

                    .Appearance.Options.UseBackColor = True
                    .Appearance.Options.UseFont = True
                    .Appearance.Options.UseForeColor = True

                    ' Unless the row says "Row", ApplyToRow keeps its default and only the
                    ' column's cells are styled.
                    If drPanel.Item("strApplyTo").ToString = "Row" Then
                        .ApplyToRow = True
                    End If

                    gv.FormatConditions.Add(frm)
                End With

            Next drPanel
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Pivot-grid counterpart of GridConditionalFormat. It reads rows with type 'Pivot Grid' and
    ''' binds each condition to a pivot field looked up by the stored column name.
    ''' </summary>
    Public Sub PivotGridConditionalFormat(ByVal pv As DevExpress.XtraPivotGrid.PivotGridControl)
        Dim frm As DevExpress.XtraPivotGrid.PivotGridStyleFormatCondition
        Dim nBackColor, nFontColor As Integer
        Dim strColumn, strCondition, strFontStyle As String
        Dim drPanel As DataRow

        Try
            PanelColumnTable.DefaultView.Sort = "intSort"

            For Each drPanel In PanelFormatTable.Select("strPanelName = '" & Replace(mPanelName, "'", "''") & "' AND strType = 'Pivot Grid'", "intSort")
                frm = New DevExpress.XtraPivotGrid.PivotGridStyleFormatCondition

                strColumn = drPanel.Item("strColumn").ToString
                strCondition = drPanel.Item("strCondition").ToString
                nBackColor = CInt(drPanel.Item("intBackColor"))
                strFontStyle = drPanel.Item("strFontStyle").ToString
                nFontColor = CInt(drPanel.Item("intFontColor"))

                With frm
                    .Field = pv.Fields(strColumn)

                    If strCondition = "Between" Then
                        ' The pivot condition uses the XtraGrid FormatConditionEnum, so the same
                        ' operator strings map to the same members as in the grid version.
                        .Condition = DevExpress.XtraGrid.FormatConditionEnum.Between
                    ElseIf strCondition = "=" Then
                        .Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
                    ElseIf strCondition = ">" Then
                        .Condition = DevExpress.XtraGrid.FormatConditionEnum.Greater
                    ElseIf strCondition = ">=" Then
                        .Condition = DevExpress.XtraGrid.FormatConditionEnum.GreaterOrEqual
                    ElseIf strCondition = "<" Then
                        .Condition = DevExpress.XtraGrid.FormatConditionEnum.Less
                    ElseIf strCondition = "<=" Then
                        .Condition = DevExpress.XtraGrid.FormatConditionEnum.LessOrEqual
                    ElseIf strCondition = "<>" Then
                        .Condition = DevExpress.XtraGrid.FormatConditionEnum.NotEqual
                    ElseIf strCondition = "Expression" Then
                        .Condition = DevExpress.XtraGrid.FormatConditionEnum.Expression
                    End If

                    .Value1 = drPanel.Item("strValue1").ToString
                    .Value2 = drPanel.Item("strValue2").ToString

                    If strFontStyle = "Bold" Then
                        ' This font is derived from the condition's own appearance font, not from
                        ' a row font of the pivot grid.
                        .Appearance.Font = New Font(.Appearance.Font, FontStyle.Bold)
                    ElseIf strFontStyle = "Italic" Then
                        .Appearance.Font = New Font(.Appearance.Font, FontStyle.Italic)
                    Else
                        .Appearance.Font = New Font(.Appearance.Font, FontStyle.Regular)
                    End If
                    ' A back colour of -1 means none. UseBackColor stays off, so the cell keeps
                    ' its normal background.
                    If nBackColor <> -1 Then
                        .Appearance.BackColor = Color.FromArgb(nBackColor)
                        .Appearance.Options.UseBackColor = True
                    End If
                    .Appearance.ForeColor = Color.FromArgb(nFontColor)
                    .Appearance.Options.UseFont = True
                    .Appearance.Options.UseForeColor = True
                    ' Cells are always styled. "Row" extends the style to custom-total,
                    ' grand-total and total cells.
                    .ApplyToCell = True
                    If drPanel.Item("strApplyTo").ToString = "Row" Then
                        .ApplyToCustomTotalCell = True
                        .ApplyToGrandTotalCell = True
                        .ApplyToTotalCell = True
                    End If
                    pv.FormatConditions.Add(frm)
                End With

            Next drPanel
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    '####################################################################################################
    '## Dashboard Grid                                                                                 ##
    '####################################################################################################
    Private Sub gridHeaderPanelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Runs when a style is picked in the header's style combo. It opens the settings form,
        ' reloads one panel, or saves the style and reloads the whole dashboard.
        Dim blnDisposePanel As Boolean
        Dim strPanel, strStyle As String
        Dim cb As DevExpress.XtraEditors.ComboBoxEdit
        Dim CN As OleDbConnection
        Dim nDisplayOrder As Integer

        Try
            strPanel = ""
            strStyle = ""

            cb = CType(sender, DevExpress.XtraEditors.ComboBoxEdit)

            blnDisposePanel = True

            ' Tab moves keyboard focus off the combo before the panel is rebuilt.
            SendKeys.Send("{TAB}")

            ' An empty selection does nothing, for example after the text is cleared at the end of
            ' this handler.
            If cb.Text = "" Then Return

            ' The sender is the style combo, so removing the "pic" prefix leaves the panel name.
            strPanel = sender.name.Remove(0, 3)
            strStyle = cb.Text

            If strStyle = "Panel Settings" Then
                gridOpenPanelSetting_Click(sender, e)
            Else
                ' blnDisposePanel becomes False only when the chosen style matches the kind of
                ' control already shown. For example, a grid panel with "Grid" chosen reloads just
                ' that panel, while choosing "Chart" saves the style and reloads everything.
                If TypeOf Dashboard.Controls("tabDashboard").Controls(_gstrTabPage).Controls(_gstrScrollable).Controls("grd" & strPanel) Is DevExpress.XtraGrid.GridControl Then
                    If strStyle = "Grid" Then
                        blnDisposePanel = False
                    End If
                ElseIf TypeOf Dashboard.Controls("tabDashboard").Controls(_gstrTabPage).Controls(_gstrScrollable).Controls("grd" & strPanel) Is DevExpress.XtraPivotGrid.PivotGridControl Then
                    If strStyle = "Pivot Grid" Then
                        blnDisposePanel = False
                    End If

                ElseIf TypeOf Dashboard.Controls("tabDashboard").Controls(_gstrTabPage).Controls(_gstrScrollable).Controls("cht" & strPanel) Is DevExpress.XtraCharts.ChartControl Then
                    If strStyle = "Chart" Then
                        blnDisposePanel = False
                    End If

                End If

                If blnDisposePanel Then
                    ' Update the style value
                    CN = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Application.Info.DirectoryPath & "\Dashboard.ddb")
                    CN.Open()
                    ' This writes the chosen style into strStyle of the tblSMDashboardPanel row
                    ' whose strPanelName matches the panel.
                    AccessData.DashboardDatabaseUpdateData(CN, "tblSMDashboardPanel", "strStyle", strStyle, False, "strPanelName", strPanel)
                    CN.Close()

                    ' Clear the dashboard and then reload
                    DashboardClear()
                    ' The whole dashboard is cleared first so that the reload does not add a
                    ' second copy of each panel.
                    LoadDashboard("Dashboard_Load_All", "")
                Else
                    ' Retain the old display order when switching styles
                    nDisplayOrder = 1
                    ' The initial 1 is overwritten by the intColumn stored for this panel in
                    ' tblSMDashboardPanelUser. That value is passed on so the panel keeps its
                    ' place.
                    nDisplayOrder = CInt(AccessData.GetDefaultValue("SELECT intColumn FROM tblSMDashboardPanelUser WHERE strPanelName = '" & Replace(strPanel, "'", "''") & "'"))

                    ' Update the DB for this one, and do not recall the entire Dashboard page
                    DisposeDashboardPanel(strPanel, nDisplayOrder, strStyle)
                    LoadDashboard(strPanel, "")
                End If
            End If

            ' Clearing the text leaves the glyph-only combo blank, so the same entry can be picked
            ' again later.
            cb.Text = ""

        Catch ex As Exception
            ' The connection is disposed only if it was created before the failure.
            If CN IsNot Nothing Then CN.Dispose()
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the PanelSetting form for the panel whose header part was clicked and shows that
    ''' panel's recorded load time.
    ''' </summary>
    Private Sub gridOpenPanelSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim dblLoadTime As Double
        Dim strGrid As String
        Dim grd As Control
        Try

            SendKeys.Send("{TAB}")

            ' The sender may be the panel ("pnl"), the label ("lbl") or the style combo ("pic");
            ' each prefix has three characters, so the same Remove call works for all of them.
            _gstrPanel = sender.name.Remove(0, 3)

            strGrid = "grd" & _gstrPanel

            If OpenForm(PanelSetting, True, True) Then
                OpenForm(PanelSetting, True, False)
            End If

            PanelSetting.txtPanelName.Enabled = False

            ' The Tag tells PanelSetting whether it was opened from the main dashboard or the
            ' drill-down form, based on the value AddGridHeader stored.
            If _mFormName = "Dashboard" Then
                PanelSetting.Tag = "Dashboard"
            Else
                PanelSetting.Tag = "DashboardDrillDown"
            End If


            ' The grid is found by its "grd" name inside the current tab page's scrollable
            ' container.
            grd = Dashboard.Controls("tabDashboard").Controls(_gstrTabPage).Controls(_gstrScrollable).Controls(strGrid)

            ' The grid's AccessibleDescription holds the load time in milliseconds; for example,
            ' "2500" shows as 2.5 seconds. A non-numeric value throws and is logged.
            dblLoadTime = CType(grd.AccessibleDescription, Double) / 1000

            PanelSetting.lblLoadTime.Text = "Load Time: " & dblLoadTime & " Seconds"

        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

End Class
