' Handles the panel-settings form's toolbar commands and fills its combo boxes from fixed lists or
' dataset tables. btnNew resets the fields to defaults and rebinds the column and format grids to
' filtered views of the shared dataset ds. btnDelete marks the current user's rows for the panel
' as deleted in four tables and saves them together. btnRefresh, btnRename and btnDuplicate each
' call btnSave_ItemClick before doing anything else. RefreshDashboard compares _pstrStyle with the
' current style to choose between reloading one panel and rebuilding the whole dashboard, then
' stores the current style for the next call.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class PanelSetting
    Inherits _base

#Region "Save Loads"
    ''' <summary>
    ''' Puts the form into new-panel mode. It raises _gblnNewPanel, enables the controls, and writes
    ''' a default into every field this file sets, so nothing from the previously shown panel
    ''' carries over. The style defaults to Grid, and the chart options default to a Bar chart at
    ''' 100 zoom and 250 height.
    ''' </summary>
    Public Sub btnNew_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNew.ItemClick

        Try
            _gblnNewPanel = True
            EnableFormControls(True)

            cboDateCondition.Enabled = True
            cboDateCondition2.Enabled = True
            txtPanelName.Enabled = True

            txtPanelNameDuplicate.Text = ""
            cboClass.Text = "Master"
            txtPanelName.Text = ""
            txtCaption.Text = ""
            cboDataSource.Text = ""
            cboDataSource2.Text = ""
            cboDateCondition.Text = "None"
            cboDateCondition2.Text = "None"
            cboDateVariable.Text = ""
            cboDateVariable2.Text = ""
            cboDateFieldName.Text = ""
            cboDateFieldName2.Text = ""

            txtDescription.Text = ""
            cboDefaultColumn.Text = ""
            cboDefaultRow.Text = ""
            cboDefaultTab.Text = ""
            cboDefaultWidth.Text = ""

            Dim strDataType As String = GetConnectionDataType("")
            cboConnectionName.Text = strDataType
            txtPanelType.Text = "User"
            cboStyle.Text = "Grid"

            cboRowsReturned.Text = "5"
            cboRowsVisible.Text = "5"

            cboChart.Text = "Bar"
            cboChartPosition.Text = "Inside"
            cboChartColor.Text = "Chameleon"
            cboChartZoom.Text = "100"
            cboChartHeight.Text = "250"
            chkChartLegend.Checked = False
            cboDrillDownPanel.Text = "None"

            cboFieldNameSeries1AxisY.Text = ""
            txtCaptionSeries1AxisY.Text = ""
            chkDisplayTitleSeries1AxisY.Checked = False
            cboFormatSeries1AxisY.Text = ""

            cboFieldNameSeries1AxisX.Text = ""
            txtCaptionSeries1AxisX.Text = ""
            chkDisplayTitleSeries1AxisX.Checked = False
            cboFormatSeries1AxisX.Text = ""

            cboFieldNameSeries2AxisY.Text = ""
            txtCaptionSeries2AxisY.Text = ""
            chkDisplayTitleSeries2AxisY.Checked = False
            cboFormatSeries2AxisY.Text = ""

            cboFieldNameSeries2AxisX.Text = ""
            txtCaptionSeries2AxisX.Text = ""
            chkDisplayTitleSeries2AxisX.Checked = False
            cboFormatSeries2AxisX.Text = ""

            ' txtPanelName was cleared above, so both grid filters become strPanelName = '' AND
            ' strType = 'Grid'. The grids therefore show only rows with a blank panel name in Grid
            ' style. Single quotes in the name are doubled so the DataView filter expression stays
            ' valid.
            grdColumn.DataSource = New DataView(ds.Tables("tblSMDashboardPanelColumn"), "strPanelName = '" & Replace(txtPanelName.Text, "'", "''") & "' AND strType = '" & cboStyle.Text & "'", "intSort Asc", DataViewRowState.CurrentRows)
            setColumnGridOptions()

            grdFormatCondition.DataSource = New DataView(ds.Tables("tblSMDashboardPanelFormat"), "strPanelName = '" & Replace(txtPanelName.Text, "'", "''") & "' AND strType = '" & cboStyle.Text & "'", "intSort Asc", DataViewRowState.CurrentRows)
            setGridFormatOptions()

            ' Runs the date-condition change handler directly, passing Nothing for sender and e.
            ' This applies whatever that handler derives from the "None" conditions just written,
            ' without waiting for a user selection.
            cboDateCondition_SelectedIndexChanged(Nothing, Nothing)
            ' Cleared only after all the defaults are written, so those programmatic assignments
            ' are not left counted as unsaved edits.
            Dirty.IsDirty = False
            txtPanelName.Focus()
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Asks for confirmation with No as the default button, so pressing Enter does not delete. On
    ''' Yes, it marks the panel's rows for the current user as deleted in the panel, panel-user,
    ''' column and format tables, then saves the whole dataset in one call. The panel name and user
    ''' name are quote-escaped in every Select filter.
    ''' </summary>
    Private Sub btnDelete_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDelete.ItemClick
        Dim strPanelName As String = CType(txtPanelName.EditValue, String)
        Dim blnTabFound As Boolean = False

        Beep()
        If MessageBox.Show("Warning! You are about to Permanently Delete the '" & strPanelName & "' panel.  All your settings for this panel will be lost if you delete it." & ControlChars.CrLf & ControlChars.CrLf & "Are you sure you want to delete this panel?", "Delete Panel", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

            Try
                'set row in panel table as deleted
                For Each rowTable As DataRow In ds.Tables("tblSMDashboardPanel").Select("strPanelName = '" & Replace(txtPanelName.Text, "'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                    rowTable.Delete()
                    Exit For
                Next

                'set row in panel user table as deleted
                For Each rowTable As DataRow In ds.Tables("tblSMDashboardPanelUser").Select("strPanelName = '" & Replace(txtPanelName.Text, "'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                    ' Records whether the deleted panel sits on the currently shown tab. The tab
                    ' page name is "tab" plus strTabName, so strTabName "Sales" matches
                    ' _gstrTabPage "tabSales". Only in that case is the dashboard rebuilt after
                    ' the form closes.
                    If _gstrTabPage = "tab" & rowTable.Item("strTabName") Then
                        blnTabFound = True
                    End If
                    rowTable.Delete()
                    Exit For
                Next

                'set rows in column table as deleted
                For Each rowTable As DataRow In ds.Tables("tblSMDashboardPanelColumn").Select("strPanelName = '" & Replace(txtPanelName.Text, "'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                    rowTable.Delete()
                Next

                'set rows in format table as deleted
                For Each rowTable As DataRow In ds.Tables("tblSMDashboardPanelFormat").Select("strPanelName = '" & Replace(txtPanelName.Text, "'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                    rowTable.Delete()

                Next


                ' Saves every table at once, so the deletions in all four tables go out together
                ' after they have all been marked.
                DashboardDatabaseSave(ds, "ALL")

                ' Both flags are reset before Me.Close, so anything the closing path checks sees
                ' no pending changes.
                Dirty.IsDataSaved = False
                Dirty.IsDirty = False

                Me.Close()

                ' Runs after Me.Close, so the dashboard is rebuilt from the saved data once this
                ' form is gone.
                If blnTabFound Then
                    DashboardClear()
                    LoadDashboard("Dashboard_Load_All", "")
                End If

            Catch ex As Exception
                UpdateLog(ex.Message, "")
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Saves first, then refreshes using _pstrPanel, the name stored before this click. Only
    ''' afterwards is _pstrPanel updated to the current name. This order lets RefreshDashboard
    ''' dispose the panel under its previous name even if the name was edited.
    ''' </summary>
    Private Sub btnRefresh_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRefresh.ItemClick
        Try
            btnSave_ItemClick(sender, e)
            RefreshDashboard(_pstrPanel)

            _pstrPanel = CType(txtPanelName.EditValue, String)
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the dashboard display after a save. It does nothing while a form named
    ''' DashboardSetup is open. When the style has not changed, it replaces just this panel: on the
    ''' main dashboard if the form's Tag is "Dashboard", otherwise by closing _frm and reopening the
    ''' drill-down. When the style has changed, it clears the dashboard and reloads every panel.
    ''' </summary>
    Public Sub RefreshDashboard(ByVal strPanelUpdate As String)
        Dim gblnDataSetupFound As Boolean = False

        Try
            'loop through open forms to see if DashboardSetup is open
            For Each frmSearch As Form In My.Application.OpenForms
                If frmSearch.Name Is "DashboardSetup" Then
                    gblnDataSetupFound = True
                End If
            Next

            If gblnDataSetupFound = False Then
                ' Defaults to column 1 when the current user has no panel-user row for this panel.
                ' Otherwise the first matching row's intColumn is used.
                Dim intColumn As Integer = 1
                For Each rowTable As System.Data.DataRow In ds.Tables("tblSMDashboardPanelUser").Select("strPanelName = '" & Replace(txtPanelName.EditValue, "'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                    intColumn = rowTable.Item("intColumn")
                    Exit For
                Next

                ' _pstrStyle holds the style from the previous load. An unchanged style allows
                ' swapping one panel in place, while a change, for example Grid to Chart, triggers
                ' a full reload.
                If _pstrStyle = cboStyle.Text Then
                    If Me.Tag = "Dashboard" Then
                        DisposeDashboardPanel(strPanelUpdate, intColumn, cboStyle.EditValue)
                        LoadDashboard(txtPanelName.EditValue, "")
                    Else
                        _frm.Close()
                        LoadDashboardDrillDown(_gstrUserName, txtPanelName.EditValue, "None", Nothing)
                    End If

                Else
                    DashboardClear()
                    LoadDashboard("Dashboard_Load_All", "")
                End If

                ' Stored after the reload so the next refresh compares against the style now on
                ' screen.
                _pstrStyle = cboStyle.Text

                UpdateSkin(_gstrSkin, Dashboard)
            End If
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Repopulates the form through GetPanelSettingData, replacing the field values with those it
    ''' supplies.
    ''' </summary>
    Private Sub btnUndo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnUndo.ItemClick
        GetPanelSettingData()
    End Sub

    Private Sub btnClose_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClose.ItemClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves before opening the rename form. OpenForm is called a second time, with False as its
    ''' third argument, only when the first call returns True. The new name is pre-filled with a
    ''' suffix, so "Sales" becomes "Sales_NEW", and it is fully selected so typing replaces it.
    ''' </summary>
    Private Sub btnRename_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRename.ItemClick
        Try
            btnSave_ItemClick(Nothing, Nothing)

            If OpenForm(PanelRename, True, True) = True Then
                OpenForm(PanelRename, True, False)
            End If
            PanelRename.txtOriginalPanelName.Text = txtPanelName.Text
            PanelRename.txtNewPanelName.Text = txtPanelName.Text & "_NEW"
            PanelRename.txtNewPanelName.SelectAll()
            PanelRename.txtNewPanelName.Focus()
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try

    End Sub
    ''' <summary>
    ''' Follows the same steps as rename, but opens PanelDuplicate: save, open the form, then
    ''' pre-fill "name_NEW" with the text selected.
    ''' </summary>
    Private Sub btnDuplicate_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDuplicate.ItemClick
        Try

            btnSave_ItemClick(Nothing, Nothing)

            If OpenForm(PanelDuplicate, True, True) = True Then
                OpenForm(PanelDuplicate, True, False)
            End If

            PanelDuplicate.txtOriginalPanelName.Text = txtPanelName.Text
            PanelDuplicate.txtNewPanelName.Text = txtPanelName.Text & "_NEW"
            PanelDuplicate.txtNewPanelName.SelectAll()
            PanelDuplicate.txtNewPanelName.Focus()
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

#End Region
#Region "Load Combobox"
    ''' <summary>
    ''' Clears the list before adding one item per row of tblSMDashboardConnection, so repeated
    ''' calls do not pile up duplicate connection names. The items are added in row order.
    ''' </summary>
    Public Sub PopulateConnection()
        Dim row As Object
        Try

            cboConnectionName.Properties.Items.Clear()

            For Each row In ds.Tables("tblSMDashboardConnection").Rows
                cboConnectionName.Properties.Items.Add(row("strConnectionName"))
            Next row
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the tab list from the database each time the control is entered. It uses a separate
    ''' dataset, so unsaved edits in ds are not touched. Select with sort "intSort" returns the tabs
    ''' in intSort order, and that order becomes the item order.
    ''' </summary>
    Private Sub cboDefaultTab_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDefaultTab.Enter
        Try
            Dim ds_temp As New DataSet
            ds_temp = DashboardDatabaseOpen("ALL", "")

            cboDefaultTab.Properties.Items.Clear()

            ds_temp.Tables("tblSMDashboardPanelTab").DefaultView.Sort = "intSort"

            For Each rowTable As DataRow In ds_temp.Tables("tblSMDashboardPanelTab").Select("", "intSort")
                cboDefaultTab.Properties.Items.Add(rowTable.Item("strTabName"))
            Next
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the chart-type list with a fixed set of names. PopulatePositionComboBox matches these
    ''' strings exactly, such as "Pie", "3D Doughnut" and "Funnel".
    ''' </summary>
    Public Sub PopulateChartComboBox()
        Try
            cboChart.Properties.Items.Clear()

            cboChart.Properties.Items.Add("Area")
            cboChart.Properties.Items.Add("Area Stacked")
            cboChart.Properties.Items.Add("Area Stacked Full")
            cboChart.Properties.Items.Add("Bar")
            cboChart.Properties.Items.Add("Bar Stacked")
            cboChart.Properties.Items.Add("Bar Stacked Full")
            cboChart.Properties.Items.Add("Bubble")
            cboChart.Properties.Items.Add("Doughnut")
            cboChart.Properties.Items.Add("Funnel")
            cboChart.Properties.Items.Add("Line")
            cboChart.Properties.Items.Add("Line Step")
            cboChart.Properties.Items.Add("Pie")
            cboChart.Properties.Items.Add("Point")
            cboChart.Properties.Items.Add("Scatter Line")
            cboChart.Properties.Items.Add("Spline")
            cboChart.Properties.Items.Add("Spline Area")
            cboChart.Properties.Items.Add("Spline Area Stacked")
            cboChart.Properties.Items.Add("Spline Area Stacked Full")
            cboChart.Properties.Items.Add("3D Area")
            cboChart.Properties.Items.Add("3D Area Stacked")
            cboChart.Properties.Items.Add("3D Area Stacked Full")
            cboChart.Properties.Items.Add("3D Bar")
            cboChart.Properties.Items.Add("3D Bar Manhattan")
            cboChart.Properties.Items.Add("3D Bar Stacked")
            cboChart.Properties.Items.Add("3D Bar Stacked Full")
            cboChart.Properties.Items.Add("3D Doughnut")
            cboChart.Properties.Items.Add("3D Funnel")
            cboChart.Properties.Items.Add("3D Line")
            cboChart.Properties.Items.Add("3D Line Step")
            cboChart.Properties.Items.Add("3D Pie")
            cboChart.Properties.Items.Add("3D Spline")
            cboChart.Properties.Items.Add("3D Spline Area")
            cboChart.Properties.Items.Add("3D Spline Area Stacked")
            cboChart.Properties.Items.Add("3D Spline Area Stacked Full")
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Chooses the second chart option's label and items from the current cboChart.Text, so it must
    ''' run after the chart type is set. Pie and doughnut types, 2D or 3D, get label positions, and
    ''' funnel types get column and side positions. Every other type gets "Label Overlap" choices.
    ''' For example, "3D Funnel" yields Left Column through Right Column plus Hide. Only the item
    ''' list and label change; cboChartPosition.Text is left as it was.
    ''' </summary>
    Public Sub PopulatePositionComboBox()
        Try
            If cboChart.Text = "Pie" Or cboChart.Text = "3D Pie" Or cboChart.Text = "Doughnut" Or cboChart.Text = "3D Doughnut" Then
                lblPosition.Text = "Label Position"
                cboChartPosition.Properties.Items.Clear()
                cboChartPosition.Properties.Items.Add("Inside")
                cboChartPosition.Properties.Items.Add("Outside")
                cboChartPosition.Properties.Items.Add("Radial")
                cboChartPosition.Properties.Items.Add("Tangent")
                cboChartPosition.Properties.Items.Add("Two Columns")
                cboChartPosition.Properties.Items.Add("Hide")
            ElseIf cboChart.Text = "Funnel" Or cboChart.Text = "3D Funnel" Then
                lblPosition.Text = "Label Position"
                cboChartPosition.Properties.Items.Clear()
                cboChartPosition.Properties.Items.Add("Left Column")
                cboChartPosition.Properties.Items.Add("Left")
                cboChartPosition.Properties.Items.Add("Center")
                cboChartPosition.Properties.Items.Add("Right")
                cboChartPosition.Properties.Items.Add("Right Column")
                cboChartPosition.Properties.Items.Add("Hide")
            Else
                lblPosition.Text = "Label Overlap"
                cboChartPosition.Properties.Items.Clear()
                cboChartPosition.Properties.Items.Add("None")
                cboChartPosition.Properties.Items.Add("Default")
                cboChartPosition.Properties.Items.Add("Hide Overlapped")
                cboChartPosition.Properties.Items.Add("Justify")
                cboChartPosition.Properties.Items.Add("Hide")
            End If
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Gives all four series and axis format boxes the same list. Each list starts with a blank
    ''' entry, so a field can have no format chosen, which matches the blank value btnNew writes.
    ''' Each list is cleared first, so calling this again does not duplicate items.
    ''' </summary>
    Public Sub PopulateChartFormatComboBox()
        Try
            cboFormatSeries1AxisY.Properties.Items.Clear()
            cboFormatSeries1AxisY.Properties.Items.Add("")
            cboFormatSeries1AxisY.Properties.Items.Add("Currency")
            cboFormatSeries1AxisY.Properties.Items.Add("Fixed Point")
            cboFormatSeries1AxisY.Properties.Items.Add("General")
            cboFormatSeries1AxisY.Properties.Items.Add("Number")
            cboFormatSeries1AxisY.Properties.Items.Add("Percent")
            cboFormatSeries1AxisY.Properties.Items.Add("Scientific")
            cboFormatSeries1AxisY.Properties.Items.Add("Short Date")
            cboFormatSeries1AxisY.Properties.Items.Add("Day")
            cboFormatSeries1AxisY.Properties.Items.Add("Month")
            cboFormatSeries1AxisY.Properties.Items.Add("Year")


            cboFormatSeries1AxisX.Properties.Items.Clear()
            cboFormatSeries1AxisX.Properties.Items.Add("")
            cboFormatSeries1AxisX.Properties.Items.Add("Currency")
            cboFormatSeries1AxisX.Properties.Items.Add("Fixed Point")
            cboFormatSeries1AxisX.Properties.Items.Add("General")
            cboFormatSeries1AxisX.Properties.Items.Add("Number")
            cboFormatSeries1AxisX.Properties.Items.Add("Percent")
            cboFormatSeries1AxisX.Properties.Items.Add("Scientific")
            cboFormatSeries1AxisX.Properties.Items.Add("Short Date")
            cboFormatSeries1AxisX.Properties.Items.Add("Day")
            cboFormatSeries1AxisX.Properties.Items.Add("Month")
            cboFormatSeries1AxisX.Properties.Items.Add("Year")

            cboFormatSeries2AxisY.Properties.Items.Clear()
            cboFormatSeries2AxisY.Properties.Items.Add("")
            cboFormatSeries2AxisY.Properties.Items.Add("Currency")
            cboFormatSeries2AxisY.Properties.Items.Add("Fixed Point")
            cboFormatSeries2AxisY.Properties.Items.Add("General")
            cboFormatSeries2AxisY.Properties.Items.Add("Number")
            cboFormatSeries2AxisY.Properties.Items.Add("Percent")
            cboFormatSeries2AxisY.Properties.Items.Add("Scientific")
            cboFormatSeries2AxisY.Properties.Items.Add("Short Date")
            cboFormatSeries2AxisY.Properties.Items.Add("Day")
            cboFormatSeries2AxisY.Properties.Items.Add("Month")
            cboFormatSeries2AxisY.Properties.Items.Add("Year")


            cboFormatSeries2AxisX.Properties.Items.Clear()
            cboFormatSeries2AxisX.Properties.Items.Add("")
            cboFormatSeries2AxisX.Properties.Items.Add("Currency")
            cboFormatSeries2AxisX.Properties.Items.Add("Fixed Point")
            cboFormatSeries2AxisX.Properties.Items.Add("General")
            cboFormatSeries2AxisX.Properties.Items.Add("Number")
            cboFormatSeries2AxisX.Properties.Items.Add("Percent")
            cboFormatSeries2AxisX.Properties.Items.Add("Scientific")
            cboFormatSeries2AxisX.Properties.Items.Add("Short Date")
            cboFormatSeries2AxisX.Properties.Items.Add("Day")
            cboFormatSeries2AxisX.Properties.Items.Add("Month")
            cboFormatSeries2AxisX.Properties.Items.Add("Year")
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub
#End Region
End Class
