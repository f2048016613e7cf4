' Imports a dashboard panel definition from a .dbp XML file that the user picks, after offering to
' save pending edits and starting a new panel. The file is read into its own DataSet. Its first
' tblSMDashboardPanel row fills the header controls, and its name is checked case-insensitively
' against the panels already in the form's ds. The style text then picks how columns are loaded:
' grid and pivot styles add rows to gvwColumn and gvwFormatCondition, and any other style fills
' four fixed series/axis control sets. Each branch reads a per-column table when the file has one,
' and otherwise four numbered field groups on the panel row.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns

Partial Public Class PanelSetting
    Inherits _base

#Region "Form Toolbar Events"

    ''' <summary>
    ''' Steps run in a fixed order: optional save, file pick, form reset, header fill, a column fill
    ''' that depends on the style, then re-enabling the form. Any exception from any step lands in
    ''' the single Catch at the end.
    ''' </summary>
    Private Sub btnImport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnImport.ItemClick
        Try

            ' Save if changed
            If Dirty.IsDirty Then
                ' The prompt has only Yes and No, so the user cannot cancel the import here.
                ' Declining leaves the edits unsaved and the import goes on.
                If MessageBox.Show("Do you want to save your changes to the Panel Settings?", "Save Panel Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                    ' The save handler is called directly with Nothing for both sender and event
                    ' args, so it must not depend on either.
                    btnSave_ItemClick(Nothing, Nothing)
                End If
            End If


            ' The Using block spans the whole import, so the dialog is disposed on every way out,
            ' including the duplicate-name Exit Sub and any exception.
            Using openFile As OpenFileDialog = New OpenFileDialog()
            openFile.Title = "Import Dashboard Panel"
            openFile.Filter = "iGuide Panel (*.dbp)|*.dbp|All files (*.*)|*.*"
            ' FilterIndex is 1-based, so 1 selects the *.dbp entry of the filter string.
            openFile.FilterIndex = 1
            ' RestoreDirectory makes the dialog put the process's current directory back when it
            ' closes, so browsing does not shift relative paths.
            openFile.RestoreDirectory = True
            openFile.InitialDirectory = My.Application.Info.DirectoryPath

            ' On Cancel this block is skipped, but the calls after End Using still run, so the
            ' form is re-enabled and refocused even though nothing was imported.
            If openFile.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Dim dsPanel As New DataSet
                Dim dtPanel As New DataTable
                Dim dtColumn As New DataTable
                Dim dtFormatCondition As New DataTable

                ' Start with a new Panel
                btnNew_ItemClick(Nothing, Nothing)


                ' Read information from the DBP file
                Using xmlPanelReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(openFile.FileName, New System.Xml.XmlReaderSettings With {.DtdProcessing = System.Xml.DtdProcessing.Prohibit, .XmlResolver = Nothing})
                    ' ReadXml builds its tables from the file's content, so which tables exist
                    ' depends on the file. The optional column and format tables are tested with
                    ' IndexOf further down, but the panel table is not: a file without it fails on
                    ' the next lines and the Catch reports it.
                    dsPanel.ReadXml(xmlPanelReader)
                End Using
                dtPanel = dsPanel.Tables("tblSMDashboardPanel")
                ' Only this first row feeds the header controls, and an empty table makes Rows(0)
                ' throw. The legacy column branches further down still loop over every row of the
                ' panel table.
                Dim drwPanel As DataRow = dtPanel.Rows(0)

                Dim strPanelName As String = Misc.GetColumnValue(drwPanel, "strPanelName", "")
                Dim strPanelNameFromTable As String = ""
                ' The comparison uses ToLower on both sides, so "Sales" in the file collides with
                ' "SALES" already in ds. A match stops the import before any imported value
                ' reaches the controls.
                For Each drwTemp In ds.Tables("tblSMDashboardPanel").Rows
                    ' A DBNull name in ds would throw on this conversion to String and be reported
                    ' by the Catch.
                    strPanelNameFromTable = drwTemp("strPanelName")
                    If strPanelNameFromTable.ToLower = strPanelName.ToLower Then
                        Beep()
                        MsgBox("A Panel already exists with the name '" & strPanelName & "'." & vbCrLf & vbCrLf & _
                               "Please enter a unique Panel Name and try to save it again.", , "Duplicate Panel Name")
                        txtPanelName.Focus()
                        ' Exit Sub leaves through the Using, so the dialog is still disposed.
                        ' EnableFormControls and the refocus at the end are skipped, which leaves
                        ' focus on txtPanelName.
                        Exit Sub
                    End If
                Next

                ' Set info on screen
                txtPanelName.Text = strPanelName
                ' Each header field goes through Misc.GetColumnValue with its own fallback
                ' argument, for example "Master" for the class, "None" for the date condition and
                ' "5" for the row counts.
                txtPanelNameDuplicate.Text = Misc.GetColumnValue(drwPanel, "strPanelNameDuplicate", "")
                cboClass.Text = Misc.GetColumnValue(drwPanel, "strClass", "Master")
                txtCaption.Text = Misc.GetColumnValue(drwPanel, "strCaption", "")
                cboDataSource.Text = Misc.GetColumnValue(drwPanel, "strDatasource", "")
                cboDateCondition.Text = Misc.GetColumnValue(drwPanel, "strDateCondition", "None")
                cboDateCondition2.Text = Misc.GetColumnValue(drwPanel, "strDateCondition", "None")
                cboDateFieldName.Text = Misc.GetColumnValue(drwPanel, "strDateFieldName", "")
                cboDateFieldName2.Text = Misc.GetColumnValue(drwPanel, "strDateFieldName2", "")
                cboDateVariable.Text = Misc.GetColumnValue(drwPanel, "strDateVariable", "")
                cboDateVariable2.Text = Misc.GetColumnValue(drwPanel, "strDateVariable2", "")
                cboDataSource2.Text = Misc.GetColumnValue(drwPanel, "strDatasource2", "")
                txtDescription.Text = Misc.GetColumnValue(drwPanel, "strDescription", "")
                cboDefaultColumn.Text = Misc.GetColumnValue(drwPanel, "intDefaultColumn", "")
                cboDefaultRow.Text = Misc.GetColumnValue(drwPanel, "intDefaultRow", "")
                cboDefaultTab.Text = Misc.GetColumnValue(drwPanel, "strDefaultTab", "")
                cboDefaultWidth.Text = Misc.GetColumnValue(drwPanel, "intDefaultWidth", "")
                ' The connection name is not read from the file. It comes from
                ' DashboardData.GetConnectionDataType with an empty argument, so the imported
                ' panel gets whatever that call returns here.
                Dim strDatasource As String = DashboardData.GetConnectionDataType("")
                cboConnectionName.Text = strDatasource
                txtPanelType.Text = Misc.GetColumnValue(drwPanel, "strPanelType", "User")
                ' cboStyle must be filled before the column section, because the Select Case below
                ' branches on the combo's text.
                cboStyle.Text = Misc.GetColumnValue(drwPanel, "strStyle", "Grid")
                cboRowsReturned.Text = Misc.GetColumnValue(drwPanel, "intRowsReturned", "5")
                cboRowsVisible.Text = Misc.GetColumnValue(drwPanel, "intRowsVisible", "5")
                cboChart.Text = Misc.GetColumnValue(drwPanel, "strChart", "")
                cboChartPosition.Text = Misc.GetColumnValue(drwPanel, "strChartPosition", "")
                cboChartColor.Text = Misc.GetColumnValue(drwPanel, "strChartColor", "Chameleon")
                cboChartZoom.Text = Misc.GetColumnValue(drwPanel, "intChartZoom", "100")
                cboChartHeight.Text = Misc.GetColumnValue(drwPanel, "intChartHeight", "250")
                ' This is the only header field whose fallback is the Boolean False rather than a
                ' string.
                chkChartLegend.Checked = Misc.GetColumnValue(drwPanel, "ysnChartLegend", False)
                ' The drill-down panel is set through EditValue rather than Text, so the editor
                ' receives the stored value itself.
                cboDrillDownPanel.EditValue = Misc.GetColumnValue(drwPanel, "strDrillDownPanel", "None")


#Region "Grid Columns"


                ' The match is exact and case-sensitive. "Grid" and "Pivot Grid" take the grid
                ' path, and every other style text, including an empty one, takes the chart-series
                ' path.
                Select Case cboStyle.Text

                    Case "Grid", "Pivot Grid"

                        ' A file with tblSMDashboardPanelColumn gives one row per column. A file
                        ' without it is read from the four numbered column groups on the panel row
                        ' in the Else part.
                        If dsPanel.Tables.IndexOf("tblSMDashboardPanelColumn") > -1 Then

                            With gvwColumn
                                ' dtPanel is reused here to hold the column table. The Else branch
                                ' still sees the panel table, because this assignment does not run
                                ' there.
                                dtPanel = dsPanel.Tables("tblSMDashboardPanelColumn")

                                ' Single quotes in the panel name are doubled so the filter stays
                                ' a valid string literal, for example O'Neil becomes 'O''Neil'.
                                ' The style text is inserted as is. Only columns of the current
                                ' style are taken.
                                For Each drwColumn As DataRow In dtPanel.Select("strPanelName = '" & Replace(strPanelName, "'", "''") & "' AND strType = '" & cboStyle.Text & "'", "strPanelName")
                                    ' AddNewRow creates a row and focuses it, so each
                                    ' SetRowCellValue below writes to FocusedRowHandle.
                                    ' UpdateCurrentRow then commits that row before the next
                                    ' iteration adds another.
                                    .AddNewRow()
                                    .SetRowCellValue(.FocusedRowHandle, "strPanelName", strPanelName)
                                    .SetRowCellValue(.FocusedRowHandle, "strColumn", Misc.GetColumnValue(drwColumn, "strColumn", ""))
                                    .SetRowCellValue(.FocusedRowHandle, "strCaption", Misc.GetColumnValue(drwColumn, "strCaption", ""))
                                    .SetRowCellValue(.FocusedRowHandle, "intWidth", Misc.GetColumnValue(drwColumn, "intWidth", ""))
                                    .SetRowCellValue(.FocusedRowHandle, "strAlignment", Misc.GetColumnValue(drwColumn, "strAlignment", ""))
                                    .SetRowCellValue(.FocusedRowHandle, "strFormat", Misc.GetColumnValue(drwColumn, "strFormat", ""))
                                    .SetRowCellValue(.FocusedRowHandle, "strFormatTrue", Misc.GetColumnValue(drwColumn, "strFormatTrue", ""))
                                    .SetRowCellValue(.FocusedRowHandle, "strFormatFalse", Misc.GetColumnValue(drwColumn, "strFormatFalse", ""))
                                    .SetRowCellValue(.FocusedRowHandle, "strFooter", Misc.GetColumnValue(drwColumn, "strFooter", ""))
                                    .SetRowCellValue(.FocusedRowHandle, "strDrillDownColumn", Misc.GetColumnValue(drwColumn, "strDrillDownColumn", ""))
                                    .SetRowCellValue(.FocusedRowHandle, "ysnVisible", Misc.GetColumnValue(drwColumn, "ysnVisible", ""))
                                    .SetRowCellValue(.FocusedRowHandle, "intSort", Misc.GetColumnValue(drwColumn, "intSort", ""))
                                    .SetRowCellValue(.FocusedRowHandle, "strType", Misc.GetColumnValue(drwColumn, "strType", ""))
                                    .SetRowCellValue(.FocusedRowHandle, "strArea", Misc.GetColumnValue(drwColumn, "strArea", ""))
                                    .UpdateCurrentRow()
                                    ' MakeRowVisible scrolls to the committed row and ShowEditor
                                    ' opens an editor on it, so the last imported row ends up
                                    ' focused and in edit mode.
                                    gvwColumn.MakeRowVisible(gvwColumn.FocusedRowHandle, True)
                                    gvwColumn.ShowEditor()
                                Next


                            End With

                        Else

                            With gvwColumn
                                ' Without a column table in the file, the column grid is rebound
                                ' to the form's own rows for this name and style, sorted by
                                ' intSort, and the legacy groups are then appended to that view.
                                ' setColumnGridOptions runs right after binding and before any
                                ' rows are added.
                                grdColumn.DataSource = New DataView(ds.Tables("tblSMDashboardPanelColumn"), "strPanelName = '" & Replace(strPanelName, "'", "''") & "' AND strType = '" & cboStyle.Text & "'", "intSort Asc", DataViewRowState.CurrentRows)
                                setColumnGridOptions()

                                Dim strFormat As String
                                Dim strFooter As String
                                ' dtPanel still holds the panel table here, so each panel row can
                                ' add up to four grid rows, one per numbered group. A group is
                                ' skipped when its FieldName is empty.
                                For Each drwColumn As DataRow In dtPanel.Select("", "strPanelName")
                                    ' Example: group 3 with FieldName "Amount", empty Caption,
                                    ' Width, Alignment and Visible, and Format "None" becomes a
                                    ' row with caption "", width 25, alignment "Left", format "",
                                    ' visible -1 and intSort 3.
                                    For intColumn = 1 To 4

                                        ' The numbered columns are indexed directly rather than
                                        ' through GetColumnValue. A file missing any of them, such
                                        ' as strColumn2Caption, raises an error that the Catch
                                        ' reports.
                                        If drwColumn("strColumn" & intColumn & "FieldName").ToString.Length > 0 Then

                                            .AddNewRow()
                                            .SetRowCellValue(.FocusedRowHandle, "strPanelName", strPanelName)

                                            .SetRowCellValue(.FocusedRowHandle, "strColumn", drwColumn("strColumn" & intColumn & "FieldName").ToString)

                                            If drwColumn("strColumn" & intColumn & "Caption").ToString.Length > 0 Then
                                                .SetRowCellValue(.FocusedRowHandle, "strCaption", drwColumn("strColumn" & intColumn & "Caption").ToString)
                                            Else
                                                .SetRowCellValue(.FocusedRowHandle, "strCaption", "")
                                            End If

                                            If drwColumn("intColumn" & intColumn & "Width").ToString.Length > 0 Then
                                                .SetRowCellValue(.FocusedRowHandle, "intWidth", drwColumn("intColumn" & intColumn & "Width").ToString)
                                            Else
                                                .SetRowCellValue(.FocusedRowHandle, "intWidth", 25)
                                            End If

                                            If drwColumn("strColumn" & intColumn & "Alignment").ToString.Length > 0 Then
                                                .SetRowCellValue(.FocusedRowHandle, "strAlignment", drwColumn("strColumn" & intColumn & "Alignment").ToString)
                                            Else
                                                .SetRowCellValue(.FocusedRowHandle, "strAlignment", "Left")
                                            End If


                                            ' Both "None" and an empty value store an empty
                                            ' format, so the grid never receives the literal word
                                            ' None.
                                            strFormat = drwColumn("strColumn" & intColumn & "Format").ToString
                                            If strFormat.Length > 0 Then
                                                If strFormat = "None" Then
                                                    .SetRowCellValue(.FocusedRowHandle, "strFormat", "")
                                                Else
                                                    .SetRowCellValue(.FocusedRowHandle, "strFormat", strFormat)
                                                End If
                                            Else
                                                .SetRowCellValue(.FocusedRowHandle, "strFormat", "")
                                            End If


                                            ' Footers follow the same rule as formats: "None" and
                                            ' empty both become "".
                                            strFooter = drwColumn("strColumn" & intColumn & "Footer").ToString
                                            If strFooter.Length > 0 Then
                                                If strFooter = "None" Then
                                                    .SetRowCellValue(.FocusedRowHandle, "strFooter", "")
                                                Else
                                                    .SetRowCellValue(.FocusedRowHandle, "strFooter", strFooter)
                                                End If
                                            Else
                                                .SetRowCellValue(.FocusedRowHandle, "strFooter", "")
                                            End If
                                            If drwColumn("strColumn" & intColumn & "DrillDownFieldName").ToString.Length > 0 Then
                                                .SetRowCellValue(.FocusedRowHandle, "strDrillDownColumn", drwColumn("strColumn" & intColumn & "DrillDownFieldName").ToString)
                                            Else
                                                .SetRowCellValue(.FocusedRowHandle, "strDrillDownColumn", "")
                                            End If

                                            If drwColumn("ysnColumn" & intColumn & "Visible").ToString.Length > 0 Then
                                                .SetRowCellValue(.FocusedRowHandle, "ysnVisible", drwColumn("ysnColumn" & intColumn & "Visible"))
                                            Else
                                                ' An empty flag stores -1, which is VB's integer
                                                ' value for True, so such columns come in visible.
                                                .SetRowCellValue(.FocusedRowHandle, "ysnVisible", -1)
                                            End If

                                            ' intSort takes the group number, so groups 1 to 4
                                            ' keep their numbered order in the grid.
                                            .SetRowCellValue(.FocusedRowHandle, "intSort", intColumn)

                                            .UpdateCurrentRow()

                                            gvwColumn.MakeRowVisible(gvwColumn.FocusedRowHandle, True)
                                            gvwColumn.ShowEditor()

                                        End If
                                    Next
                                Next

                            End With

                        End If


#End Region

#Region "Format Condition"

                        ' Format conditions are read only for grid and pivot styles, and only from
                        ' files that carry this table. There is no legacy fallback for them.
                        If dsPanel.Tables.IndexOf("tblSMDashboardPanelFormat") > -1 Then

                            With gvwFormatCondition

                                dtFormatCondition = New DataTable
                                dtFormatCondition = dsPanel.Tables("tblSMDashboardPanelFormat")
                                ' The panel name is escaped the same way as for columns, but there
                                ' is no style test, so every format row of the panel is taken.
                                For Each drwFormatCondition In dtFormatCondition.Select("strPanelName = '" & Replace(strPanelName, "'", "''") & "'", "strPanelName")
                                    .AddNewRow()
                                    .SetRowCellValue(.FocusedRowHandle, "strPanelName", strPanelName)
                                    .SetRowCellValue(.FocusedRowHandle, "strColumn", Misc.GetColumnValue(drwFormatCondition, "strColumn", ""))
                                    .SetRowCellValue(.FocusedRowHandle, "strCondition", Misc.GetColumnValue(drwFormatCondition, "strCondition", ""))
                                    .SetRowCellValue(.FocusedRowHandle, "strValue1", Misc.GetColumnValue(drwFormatCondition, "strValue1", ""))
                                    .SetRowCellValue(.FocusedRowHandle, "strValue2", Misc.GetColumnValue(drwFormatCondition, "strValue2", ""))
                                    .SetRowCellValue(.FocusedRowHandle, "intBackColor", Misc.GetColumnValue(drwFormatCondition, "intBackColor", ""))
                                    .SetRowCellValue(.FocusedRowHandle, "strFontStyle", Misc.GetColumnValue(drwFormatCondition, "strFontStyle", ""))
                                    .SetRowCellValue(.FocusedRowHandle, "intFontColor", Misc.GetColumnValue(drwFormatCondition, "intFontColor", ""))
                                    .SetRowCellValue(.FocusedRowHandle, "strApplyTo", Misc.GetColumnValue(drwFormatCondition, "strApplyTo", ""))
                                    .SetRowCellValue(.FocusedRowHandle, "ysnVisible", Misc.GetColumnValue(drwFormatCondition, "ysnVisible", ""))
                                    .SetRowCellValue(.FocusedRowHandle, "intSort", Misc.GetColumnValue(drwFormatCondition, "intSort", ""))
                                    .SetRowCellValue(.FocusedRowHandle, "strType", Misc.GetColumnValue(drwFormatCondition, "strType", ""))
                                    .SetRowCellValue(.FocusedRowHandle, "strArea", Misc.GetColumnValue(drwFormatCondition, "strArea", ""))
                                    .UpdateCurrentRow()

                                    gvwFormatCondition.MakeRowVisible(gvwFormatCondition.FocusedRowHandle, True)
                                    gvwFormatCondition.ShowEditor()
                                    ' setGridFormatOptions runs once per imported row, after that
                                    ' row has been committed and focused.
                                    setGridFormatOptions()
                                Next

                            End With

                        End If

#End Region

                    ' Chart styles map columns onto four fixed control sets, Series1 and Series2
                    ' each with AxisX and AxisY, instead of onto grid rows.
                    Case Else

                        If dsPanel.Tables.IndexOf("tblSMDashboardPanelColumn") > -1 Then

                            Dim strAlignment As String
                            ' Rows are limited to DashboardData._gstrUserName, with the same quote
                            ' doubling, so rows of other users in the file are ignored. Because
                            ' rows are ordered by intSort, when two rows name the same axis the
                            ' later one overwrites the controls.
                            For Each drwColumn As DataRow In dsPanel.Tables("tblSMDashboardPanelColumn").Select("strPanelName = '" & Replace(strPanelName, "'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'", "intSort")
                                ' strAxis is preferred, with the strAlignment text as the
                                ' fallback, so rows that keep the axis in strAlignment still map.
                                ' A value matching none of the four axis names is dropped without
                                ' notice.
                                strAlignment = Misc.GetColumnValue(drwColumn, "strAxis", drwColumn("strAlignment").ToString)
                                If strAlignment = "Series1AxisX" Then
                                    cboFieldNameSeries1AxisX.Text = drwColumn("strColumn").ToString
                                    txtCaptionSeries1AxisX.Text = drwColumn("strCaption").ToString
                                    ' Checked receives the flag through VisibleFlag. An empty flag
                                    ' counts as visible, as in the grid branch; other text must be
                                    ' True, False or numeric, or an error is raised that the
                                    ' outer Catch reports.
                                    chkDisplayTitleSeries1AxisX.Checked = VisibleFlag(drwColumn("ysnVisible"))
                                    cboFormatSeries1AxisX.Text = drwColumn("strFormat").ToString

                                ElseIf strAlignment = "Series1AxisY" Then
                                    cboFieldNameSeries1AxisY.Text = drwColumn("strColumn").ToString
                                    txtCaptionSeries1AxisY.Text = drwColumn("strCaption").ToString
                                    chkDisplayTitleSeries1AxisY.Checked = VisibleFlag(drwColumn("ysnVisible"))
                                    cboFormatSeries1AxisY.Text = drwColumn("strFormat").ToString

                                ElseIf strAlignment = "Series2AxisX" Then
                                    cboFieldNameSeries2AxisX.Text = drwColumn("strColumn").ToString
                                    txtCaptionSeries2AxisX.Text = drwColumn("strCaption").ToString
                                    chkDisplayTitleSeries2AxisX.Checked = VisibleFlag(drwColumn("ysnVisible"))
                                    cboFormatSeries2AxisX.Text = drwColumn("strFormat").ToString

                                ElseIf strAlignment = "Series2AxisY" Then
                                    cboFieldNameSeries2AxisY.Text = drwColumn("strColumn").ToString
                                    txtCaptionSeries2AxisY.Text = drwColumn("strCaption").ToString
                                    chkDisplayTitleSeries2AxisY.Checked = VisibleFlag(drwColumn("ysnVisible"))
                                    cboFormatSeries2AxisY.Text = drwColumn("strFormat").ToString

                                End If
                            Next

                        Else

                            ' The legacy mapping swaps each pair: group 2 feeds Series1 X, group 1
                            ' Series1 Y, group 4 Series2 X and group 3 Series2 Y. Every panel row
                            ' is visited, so with several rows the last non-empty group wins.
                            For Each drwColumn As DataRow In dtPanel.Select("", "strPanelName")

                                ' Example: strColumn1FieldName "Total" and strColumn2FieldName
                                ' "Month" put Month on the Series1 X axis and Total on its Y axis.
                                If drwColumn("strColumn2FieldName").ToString.Length > 0 Then
                                    cboFieldNameSeries1AxisX.Text = drwColumn("strColumn2FieldName").ToString
                                    txtCaptionSeries1AxisX.Text = drwColumn("strColumn2Caption").ToString
                                    chkDisplayTitleSeries1AxisX.Checked = VisibleFlag(drwColumn("ysnColumn2Visible"))
                                    cboFormatSeries1AxisX.Text = drwColumn("strColumn2Format").ToString
                                End If

                                If drwColumn("strColumn1FieldName").ToString.Length > 0 Then
                                    cboFieldNameSeries1AxisY.Text = drwColumn("strColumn1FieldName").ToString
                                    txtCaptionSeries1AxisY.Text = drwColumn("strColumn1Caption").ToString
                                    chkDisplayTitleSeries1AxisY.Checked = VisibleFlag(drwColumn("ysnColumn1Visible"))
                                    cboFormatSeries1AxisY.Text = drwColumn("strColumn1Format").ToString
                                End If

                                If drwColumn("strColumn4FieldName").ToString.Length > 0 Then
                                    cboFieldNameSeries2AxisX.Text = drwColumn("strColumn4FieldName").ToString
                                    txtCaptionSeries2AxisX.Text = drwColumn("strColumn4Caption").ToString
                                    chkDisplayTitleSeries2AxisX.Checked = VisibleFlag(drwColumn("ysnColumn4Visible"))
                                    cboFormatSeries2AxisX.Text = drwColumn("strColumn4Format").ToString
                                End If

                                If drwColumn("strColumn3FieldName").ToString.Length > 0 Then
                                    cboFieldNameSeries2AxisY.Text = drwColumn("strColumn3FieldName").ToString
                                    txtCaptionSeries2AxisY.Text = drwColumn("strColumn3Caption").ToString
                                    chkDisplayTitleSeries2AxisY.Checked = VisibleFlag(drwColumn("ysnColumn3Visible"))
                                    cboFormatSeries2AxisY.Text = drwColumn("strColumn3Format").ToString
                                End If

                            Next

                        End If


                End Select

            End If
            End Using

            ' These calls run after a completed import and after a cancelled dialog. They do not
            ' run after the duplicate-name exit or after an exception.
            EnableFormControls(True)
            ' The date-condition handler is called directly with Nothing arguments, so its effects
            ' follow the imported condition whether or not setting Text raised the event.
            cboDateCondition_SelectedIndexChanged(Nothing, Nothing)
            txtCaption.Focus()

        Catch ex As Exception
            ' The message is logged with an empty second argument and shown once. Controls and
            ' grid rows filled before the failure are left as they are.
            Log.UpdateLog(ex.Message, "")
            MsgBox("There was an error importing the selected panel." & vbCrLf & vbCrLf & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Nothing and DBNull, whose ToString is empty, give True, as does "". Otherwise CBool parses
    ''' the text: "True" or "False" in any case, or a number where 0 is False and any other value,
    ''' such as "-1", is True.
    ''' </summary>
    Private Function VisibleFlag(ByVal objValue As Object) As Boolean
        If objValue Is Nothing OrElse objValue.ToString.Length = 0 Then Return True
        Return CBool(objValue.ToString)
    End Function

#End Region


End Class
