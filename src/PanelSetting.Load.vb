' Loads one dashboard panel's saved settings into this edit form and keeps the form's lists and
' enabled state in step with them. Load opens the dashboard dataset into ds, and
' GetPanelSettingData copies the matching tblSMDashboardPanel row into the controls. UpdateStyle
' then binds the column and format grids or fills the chart axis fields, depending on the style.
' EnableFormControls locks most controls for System panels, and each dropdown rebuilds its list
' when it opens. The _pblnCancel flag stops the style change handler from rebuilding while the
' saved style is being assigned, and FormClosing offers to save edits that IsDirty tracks.
#Region "Imports"
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports System.ComponentModel
Imports DevExpress.XtraTab
Imports DevExpress.XtraGrid.Views.Base
#End Region

Partial Public Class PanelSetting
    Inherits _base
    ''' <summary>
    ''' Order matters here: ds must be open before GetPanelSettingData reads from it, and the
    ''' enable/disable pass and style setup run only after the controls hold the loaded values. Any
    ''' exception is written to the log and not rethrown, so the form can stay open with only part
    ''' of its data loaded.
    ''' </summary>
    Public Sub PanelSetting_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim dr As DataRow

        ' Loading an existing panel, so the new-panel flag is cleared before anything else runs.
        _gblnNewPanel = False

        Try
            'Load user theme
            LookAndFeel.SkinName = _gstrSkin
            LookAndFeel.UseWindowsXPTheme = _gblnXPTheme

            ds = DashboardDatabaseOpen("ALL", "")

            GetPanelSettingData()

            ' Keep the panel name and style exactly as loaded, read after GetPanelSettingData has
            ' filled the text boxes.
            _pstrPanel = txtPanelName.Text
            _pstrStyle = cboStyle.Text

            ' Handlers are attached at run time on each load of this instance, so each grid and
            ' repository editor gets one subscription per form.
            AddHandler gvwColumn.InitNewRow, AddressOf repGridColumn_InitNewRow
            AddHandler repColumnComboBox.ButtonClick, AddressOf repColumnComboBox_ButtonClick
            AddHandler repColumnComboBox.Leave, AddressOf repColumnComboBox_LostFocus
            AddHandler repFormatComboBox.CloseUp, AddressOf repFormatComboBox_SelectedValueChanged

            AddHandler gvwFormatCondition.InitNewRow, AddressOf repGridFormat_InitNewRow
            AddHandler repFormatColumnComboBox.ButtonClick, AddressOf repFormatColumnComboBox_ButtonClick
            AddHandler repFormatColumnComboBox.Leave, AddressOf repFormatColumnComboBox_LostFocus
            AddHandler gvwFormatCondition.RowCellStyle, AddressOf repGridFormat_RowCellStyle
            AddHandler gvwFormatCondition.ShowingEditor, AddressOf repGridFormat_ShowingEditor
            AddHandler repConditionComboBox.SelectedValueChanged, AddressOf repConditionComboBox_SelectedValueChanged


            ' System panels are shown read-only. Other panels are editable and run the
            ' date-condition change handler once, with Nothing for sender and e, so dependent
            ' controls follow the loaded condition.
            If txtPanelType.Text = "System" Then
                EnableFormControls(False)
            Else
                EnableFormControls(True)
                cboDateCondition_SelectedIndexChanged(Nothing, Nothing)
            End If

            'Populate Drill Down Panel
            ds.Tables("tblSMDashboardPanel").DefaultView.Sort = "strPanelName"
            ' The drill-down list offers every panel in the table, not only this user's, added in
            ' alphabetical order because the Select call sorts by strPanelName itself.
            Dim drDataRow As DataRow() = ds.Tables("tblSMDashboardPanel").Select("", "strPanelName")
            For Each dr In drDataRow
                cboDrillDownPanel.Properties.Items.Add(dr("strPanelName"))
            Next
            'Set Style 
            ConfigureStyle(cboStyle.Text)

            'Set sizing
            tabPanelSetting.Size = New Size(Me.Size.Width - 18, Me.Size.Height - 102)
            ' The outer tab is 18 pixels narrower and 102 shorter than the form, and the options
            ' tab is 18 narrower and 220 shorter than the outer tab. For an 800x600 form that
            ' gives 782x498, then 764x278. Anchoring on all four sides keeps both tabs tracking
            ' later resizes.
            tabPanelSetting.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            tabPanelOptions.Size = New Size(tabPanelSetting.Width - 18, tabPanelSetting.Height - 220)
            tabPanelOptions.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

            'Clear Form IsDirty
            Call SetDirtyEvent(Me)
            ' Clear the dirty and saved flags after change tracking is wired, so the freshly
            ' loaded form counts as unmodified and FormClosing will not ask to save untouched
            ' data.
            IsDirty = False
            Call SetDataSaved(False)
            blnCheckClearLayout = True

            'Open New Panel Setting
            If _gblnAddNewPanel Then
                ' Clear the request flag before opening the new-panel flow, so the request is
                ' acted on only once.
                _gblnAddNewPanel = False
                btnNew_ItemClick(Nothing, Nothing)
            End If

        Catch ex As System.Exception
            UpdateLog(ex.Message, "")
        End Try

    End Sub

#Region "Load Functions"
    ''' <summary>
    ''' Finds the row whose panel name matches _gstrPanel and whose user name matches _gstrUserName,
    ''' then copies it into the controls. Apostrophes are doubled for the filter expression, so a
    ''' name like O'Brien is matched as 'O''Brien'. If no row matches, the controls keep their
    ''' current values. If several rows match, each one overwrites the last, so the final row wins.
    ''' </summary>
    Sub GetPanelSettingData()
        Dim dr As DataRow

        Try
            For Each dr In ds.Tables("tblSMDashboardPanel").Select("strPanelName = '" & Replace(_gstrPanel, "'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                txtPanelName.Text = dr("strPanelName").ToString
                txtPanelNameDuplicate.Text = dr("strPanelNameDuplicate").ToString
                cboClass.Text = dr("strClass").ToString
                txtCaption.Text = dr("strCaption").ToString
                cboDataSource.Text = dr("strDatasource").ToString
                cboDateCondition.Text = dr("strDateCondition").ToString
                ' Both date-condition combos take the same strDateCondition column.
                cboDateCondition2.Text = dr("strDateCondition").ToString
                cboDateFieldName.Text = dr("strDateFieldName").ToString
                cboDateFieldName2.Text = dr("strDateFieldName2").ToString
                cboDateVariable.Text = dr("strDateVariable").ToString
                cboDateVariable2.Text = dr("strDateVariable2").ToString
                cboDataSource2.Text = dr("strDatasource2").ToString
                txtDescription.Text = dr("strDescription").ToString
                cboDefaultColumn.Text = dr("intDefaultColumn").ToString
                cboDefaultRow.Text = dr("intDefaultRow").ToString
                cboDefaultTab.Text = dr("strDefaultTab").ToString
                cboDefaultWidth.Text = dr("intDefaultWidth").ToString
                cboConnectionName.Text = dr("strConnectionName").ToString

                txtPanelType.Text = dr("strPanelType").ToString
                ' Raise _pblnCancel around the style assignment so cboStyle_SelectedIndexChanged
                ' skips its rebuild while other fields are still stale. UpdateStyle is called
                ' explicitly once every field is set.
                _pblnCancel = True
                cboStyle.Text = dr("strStyle").ToString
                _pblnCancel = False
                cboRowsReturned.Text = dr("intRowsReturned").ToString
                cboRowsVisible.Text = dr("intRowsVisible").ToString

                cboChart.Text = dr("strChart").ToString
                cboChartPosition.Text = dr("strChartPosition").ToString
                cboChartColor.Text = dr("strChartColor").ToString
                cboChartZoom.Text = dr("intChartZoom").ToString
                cboChartHeight.Text = dr("intChartHeight").ToString
                ' The text of ysnChartLegend is converted implicitly to Boolean. A value that does
                ' not convert, such as an empty string from DBNull, throws. The Catch then logs
                ' it, and the drill-down panel and UpdateStyle are skipped.
                chkChartLegend.Checked = dr("ysnChartLegend").ToString

                cboDrillDownPanel.Text = dr("strDrillDownPanel").ToString

                'FORMATS
                UpdateStyle()

            Next

        Catch ex As System.Exception
            UpdateLog(ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Grid and Pivot Grid styles bind the column and format grids to live DataViews over the
    ''' shared tables. The views are filtered by the panel name in txtPanelName and by strType, and
    ''' sorted by intSort. Any other style text, including an empty one, falls through to the chart
    ''' branch.
    ''' </summary>
    Sub UpdateStyle()
        Dim drStyle As DataRow, strAxis As String

        Try
            If cboStyle.Text = "Grid" Then
                ' A DataView over ds means grid edits go straight into the shared tables, and only
                ' current rows are shown, so deleted rows stay hidden.
                grdColumn.DataSource = New DataView(ds.Tables("tblSMDashboardPanelColumn"), _
                          "strPanelName = '" & Replace(txtPanelName.Text, "'", "''") & "' AND strType = 'Grid'", "intSort Asc", DataViewRowState.CurrentRows)
                setColumnGridOptions()

                grdFormatCondition.DataSource = New DataView(ds.Tables("tblSMDashboardPanelFormat"), _
                         "strPanelName = '" & Replace(txtPanelName.Text, "'", "''") & "' AND strType = 'Grid'", "intSort Asc", DataViewRowState.CurrentRows)
                setGridFormatOptions()
            ElseIf cboStyle.Text = "Pivot Grid" Then
                grdColumn.DataSource = New DataView(ds.Tables("tblSMDashboardPanelColumn"), _
                            "strPanelName = '" & Replace(txtPanelName.Text, "'", "''") & "' AND strType = 'Pivot Grid'", "intSort Asc", DataViewRowState.CurrentRows)
                setColumnGridOptions()

                grdFormatCondition.DataSource = New DataView(ds.Tables("tblSMDashboardPanelFormat"), _
                         "strPanelName = '" & Replace(txtPanelName.Text, "'", "''") & "' AND strType = 'Pivot Grid'", "intSort Asc", DataViewRowState.CurrentRows)
                setGridFormatOptions()
            Else 'Chart 
                ' The chart branch filters by the global _gstrPanel rather than txtPanelName. Each
                ' row's strAxis picks which of the four axis control sets it fills. Rows with an
                ' unlisted axis are ignored, and a later row for the same axis overwrites an
                ' earlier one.
                For Each drStyle In ds.Tables("tblSMDashboardPanelColumn").Select("strPanelName = '" & Replace(_gstrPanel, "'", "''") & "' AND strType = 'Chart'", "intSort")

                    strAxis = drStyle("strAxis").ToString
                    If strAxis = "Series1AxisY" Then
                        cboFieldNameSeries1AxisY.Text = drStyle("strColumn").ToString
                        txtCaptionSeries1AxisY.Text = drStyle("strCaption").ToString
                        ' The ysnVisible text is converted implicitly to Boolean, as with the
                        ' legend checkbox.
                        chkDisplayTitleSeries1AxisY.Checked = drStyle("ysnVisible").ToString
                        cboFormatSeries1AxisY.Text = drStyle("strFormat").ToString
                    ElseIf strAxis = "Series1AxisX" Then
                        cboFieldNameSeries1AxisX.Text = drStyle("strColumn").ToString
                        txtCaptionSeries1AxisX.Text = drStyle("strCaption").ToString
                        chkDisplayTitleSeries1AxisX.Checked = drStyle("ysnVisible").ToString
                        cboFormatSeries1AxisX.Text = drStyle("strFormat").ToString
                    ElseIf strAxis = "Series2AxisY" Then
                        cboFieldNameSeries2AxisY.Text = drStyle("strColumn").ToString
                        txtCaptionSeries2AxisY.Text = drStyle("strCaption").ToString
                        chkDisplayTitleSeries2AxisY.Checked = drStyle("ysnVisible").ToString
                        cboFormatSeries2AxisY.Text = drStyle("strFormat").ToString
                    ElseIf strAxis = "Series2AxisX" Then
                        cboFieldNameSeries2AxisX.Text = drStyle("strColumn").ToString
                        txtCaptionSeries2AxisX.Text = drStyle("strCaption").ToString
                        cboFormatSeries2AxisX.Text = drStyle("strFormat").ToString
                        chkDisplayTitleSeries2AxisX.Checked = drStyle("ysnVisible").ToString
                    End If

                Next
            End If
        Catch ex As System.Exception
            UpdateLog(ex.Message, "")

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Sets whether the user can edit the panel's definition. The panel name, connection, row
    ''' counts and options tab are handled outside the blnEnable switch.
    ''' </summary>
    Sub EnableFormControls(ByVal blnEnable As Boolean)
        Dim gcColumn As GridColumn

        Try
            ' GENERAL 
            txtPanelName.Enabled = False
            cboClass.Enabled = blnEnable
            txtCaption.Enabled = blnEnable
            cboDataSource.Enabled = blnEnable
            ' The date-condition combos are only ever disabled here, and only when disabling with
            ' the condition set to "None". Enabling never touches them, so they keep whatever
            ' state they already had.
            If blnEnable = False And cboDateCondition.Text = "None" Then
                cboDateCondition.Enabled = blnEnable
                cboDateCondition2.Enabled = blnEnable
            End If
            cboDateFieldName.Enabled = blnEnable
            cboDateFieldName2.Enabled = blnEnable
            cboDateVariable.Enabled = blnEnable
            cboDateVariable2.Enabled = blnEnable
            cboDataSource2.Enabled = blnEnable
            txtDescription.Enabled = blnEnable
            cboDefaultColumn.Enabled = blnEnable
            cboDefaultRow.Enabled = blnEnable
            cboDefaultTab.Enabled = blnEnable
            cboDefaultWidth.Enabled = blnEnable

            ' The connection and row-count settings stay editable even on System panels.
            cboConnectionName.Enabled = True

            cboStyle.Enabled = blnEnable

            'LAYOUT Enable
            cboRowsReturned.Enabled = True
            cboRowsVisible.Enabled = True

            cboChart.Enabled = blnEnable
            cboChartPosition.Enabled = blnEnable
            cboChartColor.Enabled = blnEnable
            cboChartZoom.Enabled = blnEnable
            cboChartHeight.Enabled = blnEnable
            chkChartLegend.Enabled = blnEnable
            cboDrillDownPanel.Enabled = blnEnable
            tabPanelOptions.Enabled = True

            'COLUMN 
            If Not blnEnable Then
                ' Only the grid's existing columns are changed, so columns added later do not pick
                ' up these settings. Read-only columns are dimmed and editable ones use black
                ' text, and both take their background from txtCaption.
                For Each gcColumn In gvwColumn.Columns
                    gcColumn.OptionsColumn.AllowEdit = blnEnable
                    gcColumn.AppearanceCell.ForeColor = Color.DimGray
                    gcColumn.AppearanceCell.BackColor = txtCaption.BackColor
                Next

            Else
                For Each gcColumn In gvwColumn.Columns
                    gcColumn.OptionsColumn.AllowEdit = True
                    gcColumn.AppearanceCell.ForeColor = Color.Black
                    gcColumn.AppearanceCell.BackColor = txtCaption.BackColor
                Next
            End If

            btnMoveUpColumn.Enabled = blnEnable
            btnMoveDownColumn.Enabled = blnEnable


            'GRAPH
            cboFieldNameSeries1AxisX.Enabled = blnEnable
            txtCaptionSeries1AxisX.Enabled = blnEnable
            chkDisplayTitleSeries1AxisX.Enabled = blnEnable
            cboFormatSeries1AxisX.Enabled = blnEnable

            cboFieldNameSeries1AxisY.Enabled = blnEnable
            txtCaptionSeries1AxisY.Enabled = blnEnable
            chkDisplayTitleSeries1AxisY.Enabled = blnEnable
            cboFormatSeries1AxisY.Enabled = blnEnable

            cboFieldNameSeries2AxisX.Enabled = blnEnable
            txtCaptionSeries2AxisX.Enabled = blnEnable
            chkDisplayTitleSeries2AxisX.Enabled = blnEnable
            cboFormatSeries2AxisX.Enabled = blnEnable

            cboFieldNameSeries2AxisY.Enabled = blnEnable
            txtCaptionSeries2AxisY.Enabled = blnEnable
            chkDisplayTitleSeries2AxisY.Enabled = blnEnable
            cboFormatSeries2AxisY.Enabled = blnEnable

        Catch ex As System.Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

#Region "Form Events"

    ''' <summary>
    ''' Offers to save only when the form is dirty and has a panel name. Yes runs the normal save,
    ''' No closes without saving, and closing cannot be cancelled from this prompt.
    ''' </summary>
    Private Sub PanelSetting_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Dim blnPanelUserExists As Boolean
        Dim listSort As List(Of Integer), maxsort As Integer

        Try

            Dim dr As DataRow
            Dim strUserPanel As String

            blnCheckClearLayout = False

            If IsDirty Then
                If txtPanelName.Text <> "" Then
                    Dim result As DialogResult = MessageBox.Show("Do you want to save your changes to the Panel Settings?", "Save Panel Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                    If result = DialogResult.Yes Then
                        btnSave_ItemClick(Nothing, Nothing)
                    End If
                End If

            End If

            _gblnSystemPanel = False
            ' Send a Tab keystroke to move focus as the form closes.
            SendKeys.Send("{TAB}")
            blnPanelUserExists = False
            listSort = New List(Of Integer)
            ' Scan the user's panel layout, collecting sort positions of column-1 panels and
            ' checking case-insensitively whether this panel is already placed.
            For Each dr In ds.Tables("tblSMDashboardPanelUser").Rows
                strUserPanel = dr("strPanelName")
                If dr("intColumn") = 1 Then
                    listSort.Add(dr("intSort"))
                End If
                If strUserPanel.ToLower = txtPanelName.Text.ToLower Then
                    blnPanelUserExists = True
                End If
            Next

            maxsort = MaxValOfIntArray(listSort.ToArray)

            If blnPanelUserExists Then
                If IsDataSaved = True Then
                End If
            Else
                If IsDataSaved = True Then
                End If
            End If

        Catch ex As System.Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Button 0 stores the current connection in the global _gstrConnection before opening the
    ''' connection editor. The editor is shown non-modally and kept on top, so this form stays
    ''' usable.
    ''' </summary>
    Private Sub cboConnectionName_ButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles cboConnectionName.ButtonClick
        Try
            If e.Button.Index = 0 Then
                _gstrConnection = cboConnectionName.EditValue
                Dim x As New Connection
                x.Show()
                x.TopMost = True
            ElseIf e.Button.Index = 1 Then
            End If
        Catch ex As System.Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Button 0 opens the chosen drill-down panel in a new PanelSetting window. An empty selection
    ''' or "None" does nothing. The new window reads the panel name from the global _gstrPanel in
    ''' its own Load.
    ''' </summary>
    Private Sub cboDrillDownPanel_ButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles cboDrillDownPanel.ButtonClick
        Try
            If e.Button.Index = 0 Then
                If cboDrillDownPanel.EditValue.Length > 0 Then
                    If cboDrillDownPanel.EditValue = "None" Then
                        Exit Sub
                    End If
                    _gstrPanel = cboDrillDownPanel.EditValue
                Else
                    Exit Sub
                End If

                _gblnSystemPanel = True
                ' Close raises FormClosing for this window, which may offer to save, before the
                ' new window is created and shown.
                Me.Close()
                Dim x As New PanelSetting
                x.Show()
            ElseIf e.Button.Index = 1 Then
            End If
        Catch ex As System.Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

#End Region

#Region "ReadOnly Functions"
    ''' <summary>
    ''' Fills a combo with the column names of the first data source, or of the second when
    ''' intDataSource is anything other than 1. Existing items are cleared first, so repeated calls
    ''' do not pile up duplicates.
    ''' </summary>
    Sub PopulateFields(ByVal ctl As DevExpress.XtraEditors.ComboBoxEdit, Optional ByVal intDataSource As Integer = 1)
        Dim arData As ArrayList, strConnectionType As String

        Try
            arData = New ArrayList

            strConnectionType = GetConnectionDataType(cboConnectionName.Text)

            If intDataSource = 1 Then
                arData = GetColumnNamesWithAliases(cboDataSource.Text)
            Else
                arData = GetColumnNamesWithAliases(cboDataSource2.Text)
            End If

            With ctl
                .Properties.Items.Clear()
                .Properties.Items.AddRange(arData)
            End With

        Catch ex As System.Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

#End Region

#Region "ComboBox Refresh"
    ''' <summary>
    ''' Each dropdown rebuilds its list every time it opens, so the choices follow whatever
    ''' connection and data sources are selected at that moment.
    ''' </summary>
    Private Sub cboChart_QueryPopUp(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cboChart.QueryPopUp
        PopulateChartComboBox()
    End Sub

    Private Sub cboConnectionName_QueryPopUp(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cboConnectionName.QueryPopUp
        PopulateConnection()
    End Sub

    Private Sub cboDateFieldName_QueryPopUp(ByVal sender As Object, ByVal e As EventArgs) Handles cboDateFieldName.QueryPopUp
        PopulateFields(cboDateFieldName)
    End Sub

    Private Sub cboFieldName1Chart_QueryPopUp(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cboFieldNameSeries1AxisY.QueryPopUp
        PopulateFields(cboFieldNameSeries1AxisY)
    End Sub

    Private Sub cboFieldName2Chart_QueryPopUp(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cboFieldNameSeries1AxisX.QueryPopUp
        PopulateFields(cboFieldNameSeries1AxisX)
    End Sub

    ''' <summary>
    ''' Series 2 fields read their columns from the second data source.
    ''' </summary>
    Private Sub cboFieldName3Chart_QueryPopUp(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cboFieldNameSeries2AxisY.QueryPopUp
        PopulateFields(cboFieldNameSeries2AxisY, 2)
    End Sub

    Private Sub cboFieldName4Chart_QueryPopUp(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cboFieldNameSeries2AxisX.QueryPopUp
        PopulateFields(cboFieldNameSeries2AxisX, 2)
    End Sub

    Private Sub cboChartPosition_QueryPopUp(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cboChartPosition.QueryPopUp
        PopulatePositionComboBox()
    End Sub

    Private Sub cboFormat1Chart_QueryPopUp(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cboFormatSeries1AxisY.QueryPopUp
        PopulateChartFormatComboBox()
    End Sub

    Private Sub cboFormat2Chart_QueryPopUp(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cboFormatSeries1AxisX.QueryPopUp
        PopulateChartFormatComboBox()
    End Sub

    Private Sub cboFormat3Chart_QueryPopUp(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cboFormatSeries2AxisY.QueryPopUp
        PopulateChartFormatComboBox()
    End Sub

    Private Sub cboFormat4Chart_QueryPopUp(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cboFormatSeries2AxisX.QueryPopUp
        PopulateChartFormatComboBox()
    End Sub

    ''' <summary>
    ''' Pie, Doughnut and Funnel are matched as substrings, so any chart name containing them uses
    ''' Argument/Value labels. Bubble is matched exactly and changes the second series to a weight
    ''' field, hiding its other label.
    ''' </summary>
    Private Sub cboChart_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboChart.EditValueChanged
        Try
            If cboChart.Text.Contains("Pie") Or cboChart.Text.Contains("Doughnut") Or cboChart.Text.Contains("Funnel") Then
                lblAxisX.Text = "Argument"
                lblAxisY.Text = "Value"
                lblAxisX2.Text = "Argument"
                lblAxisY2.Text = "Value"

            Else
                lblAxisX.Text = "Axis Y"
                lblAxisY.Text = "Axis X"
                lblAxisX2.Text = "Axis Y"
                lblAxisY2.Text = "Axis X"

                If cboChart.EditValue = "Bubble" Then
                    lblAxisX2.Text = "Weight"
                    lblAxisY2.Visible = False
                Else
                    lblAxisY2.Visible = True
                End If

            End If
        Catch ex As System.Exception
            UpdateLog(ex.Message, "")
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' During load _pblnCancel is set, so the rebuild is skipped and the flag is cleared. On a user
    ''' change, UpdateStyle rebinds the grids or chart fields for the new style before
    ''' ConfigureStyle runs.
    ''' </summary>
    Private Sub cboStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboStyle.SelectedIndexChanged
        Try
            If Not _pblnCancel Then
                UpdateStyle()
                ConfigureStyle(cboStyle.Text)
                _pblnCancel = False
            Else
                _pblnCancel = False
            End If
        Catch ex As System.Exception
            UpdateLog(ex.Message, "")
        End Try

    End Sub

End Class
