' Saves the panel being edited on the settings form back to the dashboard database. The Save
' handler checks the connection and name, then loads the whole dashboard dataset. It then either
' finds the current user's row for the panel named by _pstrPanel, or adds a new row after a
' case-insensitive name check, and copies the editor controls into that row. Grid and pivot-grid
' panels then merge the rows of the column and format-condition grids into their child tables,
' while every other style writes up to four chart-axis rows. After DashboardDatabaseSave, the
' new-panel flag and _pstrPanel are updated so later saves edit the same rows, and the child grids
' are rebound when any new child row was added.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Partial Public Class PanelSetting
    Inherits _base

    ''' <summary>
    ''' Runs when the Save toolbar button is clicked. A failed validation returns before anything is
    ''' written. Errors inside the grid or chart section are only logged by their own handlers, and
    ''' the save still goes ahead. Any other error stops the save and is shown to the user by the
    ''' outer handler.
    ''' </summary>
    Public Sub btnSave_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSave.ItemClick
        Dim dsPanel As New DataSet
        Dim dtblPanelColumn As New DataTable
        Dim dtblPanelFormat As New DataTable
        Dim drwParent As DataRow = Nothing
        Dim intID As Integer
        ' Placeholder ID for child rows added during this save. It starts at 0 and grows by
        ' 1000000 for each new row, and the column, format and chart sections all share it. For
        ' example, two new column rows and one new format row get 1000000, 2000000 and 3000000.
        Dim intIDNew As Integer
        ' Holds the panel style. It chooses between the grid branch and the chart branch, sets the
        ' strType written to grid child rows, and is the type filter used when the grids are
        ' rebound after saving.
        Dim T As String = ""
        Dim strPanelNameNew As String
        Dim blnFound As Boolean
        Dim strMessage As String
        ' Set only when a child row is added, not when an existing one is updated. It decides
        ' whether the grids are reloaded after the save.
        Dim blnChildDirty As Boolean = False
        Dim drwPanel As DataRow
        Dim drwPanelUser As DataRow

        ' Any failure past this point is logged and shown to the user.
        Try
            'Validate connection selection.
            If Me.cboConnectionName.Text = "" Then
                ' Both checks run before the database is opened, so a refused save costs no
                ' database round trip.
                Beep()
                MsgBox("You must select a valid Connection before you can save the panel.", MsgBoxStyle.OkOnly, "Select Connection")
                Exit Sub
            End If
            'Validate Panel Name entry.
            If Me.txtPanelName.Text = "" Then
                Beep()
                MsgBox("You must enter a Panel Name before you can save the panel.", MsgBoxStyle.OkOnly, "Panel Name Required")
                Exit Sub
            End If
            'Check for duplicate panel name on new panel saves.
            dsPanel = DashboardData.DashboardDatabaseOpen("ALL", "")
            ' An existing panel is looked up by its stored name _pstrPanel rather than by the text
            ' box, so a renamed panel still finds its row. Quotes are doubled so that names
            ' containing apostrophes stay valid in the Select filter. If no row matches, the (0)
            ' index throws and the outer handler reports the error.
            If DashboardData._gblnNewPanel = False Then
                drwPanel = dsPanel.Tables("tblSMDashboardPanel").Select("strPanelName = '" + Replace(_pstrPanel, "'", "''") + "' AND strUserName = '" + Replace(DashboardData._gstrUserName, "'", "''") + "'")(0)
            Else
                ' The duplicate check ignores case and covers every panel row, whichever user owns
                ' it. For example, 'Sales' is refused when 'SALES' already exists.
                For Each row As DataRow In dsPanel.Tables("tblSMDashboardPanel").Rows
                    strPanelNameNew = row.Item("strPanelName")
                    If strPanelNameNew.ToLower = Me.txtPanelName.Text.ToLower Then
                        Beep()
                        MsgBox("A panel already exists with this name." + vbCrLf + vbCrLf + _
                               "Please enter a unique Panel Name and try to save it again.", MsgBoxStyle.OkOnly, "Duplicate Panel Name")
                        Exit Sub
                    End If
                Next
                ' NewRow only builds a detached row with the table's columns. The row is attached
                ' further down, once its fields are filled.
                drwPanel = dsPanel.Tables("tblSMDashboardPanel").NewRow
            End If

            'Panel header.
            strPanelNameNew = CStr(Me.txtPanelName.EditValue)
            ' For an existing panel this also overwrites strPanelName, which is how a rename
            ' reaches the panel row.
            drwPanel.Item("strPanelName") = Me.txtPanelName.EditValue
            drwPanel.Item("strPanelNameDuplicate") = Me.txtPanelNameDuplicate.EditValue
            drwPanel.Item("strClass") = Me.cboClass.EditValue
            drwPanel.Item("strCaption") = Me.txtCaption.EditValue
            drwPanel.Item("strDatasource") = Me.cboDataSource.EditValue
            drwPanel.Item("strDateCondition") = Me.cboDateCondition.EditValue
            drwPanel.Item("strDateCondition2") = Me.cboDateCondition2.EditValue
            drwPanel.Item("strDateFieldName") = Me.cboDateFieldName.EditValue
            drwPanel.Item("strDateFieldName2") = Me.cboDateFieldName2.EditValue
            drwPanel.Item("strDateVariable") = Me.cboDateVariable.EditValue
            drwPanel.Item("strDateVariable2") = Me.cboDateVariable2.EditValue
            drwPanel.Item("strDatasource2") = Me.cboDataSource2.EditValue
            drwPanel.Item("strDescription") = Me.txtDescription.EditValue
            ' A blank default column, row or width is stored as DBNull rather than as an empty
            ' string, so these int fields get a null value.
            If Me.cboDefaultColumn.EditValue = "" Then
                drwPanel.Item("intDefaultColumn") = DBNull.Value
            Else
                drwPanel.Item("intDefaultColumn") = Me.cboDefaultColumn.EditValue
            End If
            If Me.cboDefaultRow.EditValue = "" Then
                drwPanel.Item("intDefaultRow") = DBNull.Value
            Else
                drwPanel.Item("intDefaultRow") = Me.cboDefaultRow.EditValue
            End If
            If Me.cboDefaultWidth.EditValue = "" Then
                drwPanel.Item("intDefaultWidth") = DBNull.Value
            Else
                drwPanel.Item("intDefaultWidth") = Me.cboDefaultWidth.EditValue
            End If
            drwPanel.Item("strDefaultTab") = Me.cboDefaultTab.EditValue
            drwPanel.Item("strConnectionName") = Me.cboConnectionName.EditValue
            drwPanel.Item("strPanelType") = Me.txtPanelType.EditValue
            drwPanel.Item("strStyle") = Me.cboStyle.EditValue
            drwPanel.Item("intRowsReturned") = Me.cboRowsReturned.EditValue
            drwPanel.Item("intRowsVisible") = Me.cboRowsVisible.EditValue
            drwPanel.Item("strChart") = Me.cboChart.EditValue
            drwPanel.Item("strChartPosition") = Me.cboChartPosition.EditValue
            drwPanel.Item("strChartColor") = Me.cboChartColor.EditValue
            drwPanel.Item("intChartZoom") = Me.cboChartZoom.EditValue
            drwPanel.Item("intChartHeight") = Me.cboChartHeight.EditValue
            ' Checked is converted to a byte, so the legend flag is stored as 1 or 0.
            drwPanel.Item("ysnChartLegend") = Convert.ToByte(Me.chkChartLegend.Checked)
            drwPanel.Item("strDrillDownPanel") = Me.cboDrillDownPanel.EditValue
            drwPanel.Item("strUserName") = DashboardData._gstrUserName
            ' Saved grid and pivot layouts are cleared for a new panel and whenever either
            ' clear-layout flag is set.
            If (_pblnClearLayout = True) Or (DashboardData._gblnNewPanel = True) Or (DashboardData._gblnClearLayoutEdit = True) Then
                drwPanel.Item("imgLayoutGrid") = Nothing
                drwPanel.Item("imgLayoutPivotGrid") = Nothing
            End If
            If DashboardData._gblnNewPanel = True Then
                ' Only a new row needs adding here. An existing row was edited in place and
                ' already belongs to the table.
                dsPanel.Tables("tblSMDashboardPanel").Rows.Add(drwPanel)
            End If
            '**********************************************************************************
            'Parent.
            '**********************************************************************************
            T = drwPanel.Item("strStyle")
            ' Grid and Pivot Grid styles take their child rows from the two editing grids. Every
            ' other style goes to the chart-axis branch below.
            If T = "Grid" Or T = "Pivot Grid" Then
                ' PostEditor commits a cell that is still being edited, so its value is in the
                ' data source before the grid rows are read.
                Me.gvwFormatCondition.PostEditor()
                Me.gvwColumn.PostEditor()
                Try
                    'Column.
                    dtblPanelColumn = dsPanel.Tables("tblSMDashboardPanelColumn")
                    ' Rows.Find needs a primary key, so intID is made the key of the loaded table.
                    dtblPanelColumn.PrimaryKey = New DataColumn() {dtblPanelColumn.Columns("intID")}
                    ' ToTable copies the rows visible through the grid's DataView. This loop only
                    ' updates or adds rows and never deletes one from the table.
                    For Each row As DataRow In CType(Me.grdColumn.DataSource, DataView).ToTable.Rows
                        ' A blank intID marks a grid row that has never been saved, and it moves
                        ' the placeholder ID on to its next value.
                        If row("intID").ToString.Length > 0 Then
                            intID = row("intID")
                            drwParent = dtblPanelColumn.Rows.Find(intID)
                        Else
                            intIDNew = intIDNew + 1000000
                            drwParent = Nothing
                        End If
                        ' A found row is updated in place, including strPanelName, so a rename
                        ' carries over to the panel's existing columns.
                        If Not drwParent Is Nothing Then
                            drwParent.Item("strPanelName") = Me.txtPanelName.EditValue
                            drwParent.Item("strColumn") = row.Item("strColumn")
                            drwParent.Item("strCaption") = row.Item("strCaption")
                            drwParent.Item("intWidth") = row.Item("intWidth")
                            drwParent.Item("strAlignment") = row.Item("strAlignment")
                            drwParent.Item("strFormat") = row.Item("strFormat")
                            drwParent.Item("strFormatTrue") = row.Item("strFormatTrue")
                            drwParent.Item("strFormatFalse") = row.Item("strFormatFalse")
                            drwParent.Item("strFooter") = row.Item("strFooter")
                            drwParent.Item("strDrillDownColumn") = row.Item("strDrillDownColumn")
                            drwParent.Item("strArea") = row.Item("strArea")
                            drwParent.Item("ysnVisible") = row.Item("ysnVisible")
                            drwParent.Item("intSort") = row.Item("intSort")
                            ' strType follows the panel style, so existing column rows are
                            ' retagged when a panel switches between Grid and Pivot Grid.
                            If T = "Grid" Then
                                drwParent.Item("strType") = "Grid"
                            Else
                                drwParent.Item("strType") = "Pivot Grid"
                            End If
                            drwParent.Item("strUserName") = DashboardData._gstrUserName
                        Else
                            ' A row that was not found in the table, whether its ID was blank or
                            ' not, is added as a new row carrying the current placeholder ID.
                            drwParent = dtblPanelColumn.NewRow
                            drwParent.Item("strPanelName") = Me.txtPanelName.EditValue
                            drwParent.Item("strColumn") = row.Item("strColumn")
                            drwParent.Item("strCaption") = row.Item("strCaption")
                            drwParent.Item("intWidth") = row.Item("intWidth")
                            drwParent.Item("strAlignment") = row.Item("strAlignment")
                            drwParent.Item("strFormat") = row.Item("strFormat")
                            drwParent.Item("strFormatTrue") = row.Item("strFormatTrue")
                            drwParent.Item("strFormatFalse") = row.Item("strFormatFalse")
                            drwParent.Item("strFooter") = row.Item("strFooter")
                            drwParent.Item("strDrillDownColumn") = row.Item("strDrillDownColumn")
                            drwParent.Item("strArea") = row.Item("strArea")
                            drwParent.Item("ysnVisible") = row.Item("ysnVisible")
                            drwParent.Item("intSort") = row.Item("intSort")
                            drwParent.Item("intID") = intIDNew
                            If T = "Grid" Then
                                drwParent.Item("strType") = "Grid"
                            Else
                                drwParent.Item("strType") = "Pivot Grid"
                            End If
                            drwParent.Item("strUserName") = DashboardData._gstrUserName
                            dtblPanelColumn.Rows.Add(drwParent)
                            ' Only an added row marks the children dirty, because only added rows
                            ' need their database keys reloaded.
                            blnChildDirty = True
                        End If
                    Next row
                    'Format.
                    dtblPanelFormat = dsPanel.Tables("tblSMDashboardPanelFormat")
                    ' Format conditions also need a primary key on intID for the Find below.
                    dtblPanelFormat.PrimaryKey = New DataColumn() {dtblPanelFormat.Columns("intID")}
                    ' Format conditions are merged in the same way as columns. Because they share
                    ' intIDNew, their placeholder IDs never repeat those given to new column rows
                    ' in this save.
                    For Each row As Object In CType(Me.grdFormatCondition.DataSource, DataView).ToTable.Rows
                        If row("intID").ToString.Length > 0 Then
                            intID = row("intID")
                            drwParent = dtblPanelFormat.Rows.Find(intID)
                        Else
                            intIDNew = intIDNew + 1000000
                            drwParent = Nothing
                        End If
                        If Not drwParent Is Nothing Then
                            drwParent.Item("strPanelName") = Me.txtPanelName.EditValue
                            drwParent.Item("strColumn") = row("strColumn")
                            drwParent.Item("strCondition") = row("strCondition")
                            drwParent.Item("strValue1") = row("strValue1")
                            drwParent.Item("strValue2") = row("strValue2")
                            drwParent.Item("intBackColor") = row("intBackColor")
                            drwParent.Item("strFontStyle") = row("strFontStyle")
                            drwParent.Item("intFontColor") = row("intFontColor")
                            drwParent.Item("strApplyTo") = row("strApplyTo")
                            drwParent.Item("ysnVisible") = row("ysnVisible")
                            drwParent.Item("intSort") = row("intSort")
                            If T = "Grid" Then
                                drwParent.Item("strType") = "Grid"
                            Else
                                drwParent.Item("strType") = "Pivot Grid"
                            End If
                            drwParent.Item("strUserName") = DashboardData._gstrUserName
                        Else
                            drwParent = dtblPanelFormat.NewRow
                            drwParent.Item("strPanelName") = Me.txtPanelName.EditValue
                            drwParent.Item("strColumn") = row("strColumn")
                            drwParent.Item("strCondition") = row("strCondition")
                            drwParent.Item("strValue1") = row("strValue1")
                            drwParent.Item("strValue2") = row("strValue2")
                            drwParent.Item("intBackColor") = row("intBackColor")
                            drwParent.Item("strFontStyle") = row("strFontStyle")
                            drwParent.Item("intFontColor") = row("intFontColor")
                            drwParent.Item("strApplyTo") = row("strApplyTo")
                            drwParent.Item("ysnVisible") = row("ysnVisible")
                            drwParent.Item("intSort") = row("intSort")
                            drwParent.Item("intID") = intIDNew
                            If T = "Grid" Then
                                drwParent.Item("strType") = "Grid"
                            Else
                                drwParent.Item("strType") = "Pivot Grid"
                            End If
                            drwParent.Item("strUserName") = DashboardData._gstrUserName
                            dtblPanelFormat.Rows.Add(drwParent)
                            blnChildDirty = True
                        End If
                    Next row
                Catch ex As Exception
                    ' The error is only logged. The panel header and any rows merged before the
                    ' failure are still saved below.
                    Log.UpdateLog(ex.Message, "")
                End Try
            Else
                '**********************************************************************************
                'Child.
                '**********************************************************************************
                Try
                    strMessage = ""
                    blnFound = False
                    ' Each chart axis is stored as one row of the column table, marked by strType
                    ' 'Chart' and its strAxis. X axes get intSort 1 and Y axes get intSort 2.
                    dtblPanelColumn = dsPanel.Tables("tblSMDashboardPanelColumn")
                    dtblPanelColumn.PrimaryKey = New DataColumn() {dtblPanelColumn.Columns("intID")}
                    'Series1AxisX.
                    If Me.cboFieldNameSeries1AxisX.Text.Length > 0 Then
                        blnFound = False
                        ' Rows are looked up under the old name _pstrPanel and renamed to the new
                        ' one. Only the first match in intSort order is updated before Exit For.
                        For Each drw As DataRow In dtblPanelColumn.Select("strPanelName = '" + Replace(_pstrPanel, "'", "''") + "' AND strType = 'Chart' AND strAxis = 'Series1AxisX'", "intSort")
                            drwParent = drw
                            drwParent.Item("strPanelName") = strPanelNameNew
                            drwParent.Item("strColumn") = Me.cboFieldNameSeries1AxisX.Text
                            drwParent.Item("strCaption") = Me.txtCaptionSeries1AxisX.Text
                            drwParent.Item("strAlignment") = "Left"
                            drwParent.Item("strFormat") = Me.cboFormatSeries1AxisX.Text
                            drwParent.Item("ysnVisible") = Me.chkDisplayTitleSeries1AxisX.Checked
                            drwParent.Item("intSort") = 1
                            drwParent.Item("strType") = "Chart"
                            drwParent.Item("strAxis") = "Series1AxisX"
                            drwParent.Item("strUserName") = DashboardData._gstrUserName
                            blnFound = True
                            Exit For
                        Next
                        ' When no saved row exists for this axis, a new row is added with the next
                        ' placeholder ID, and the children are marked dirty.
                        If blnFound = False Then
                            intIDNew = intIDNew + 1000000
                            drwParent = dtblPanelColumn.NewRow
                            drwParent.Item("strPanelName") = strPanelNameNew
                            drwParent.Item("strColumn") = Me.cboFieldNameSeries1AxisX.Text
                            drwParent.Item("strCaption") = Me.txtCaptionSeries1AxisX.Text
                            drwParent.Item("strAlignment") = "Left"
                            drwParent.Item("strFormat") = Me.cboFormatSeries1AxisX.Text
                            drwParent.Item("ysnVisible") = Me.chkDisplayTitleSeries1AxisX.Checked
                            drwParent.Item("intSort") = 1
                            drwParent.Item("intID") = intIDNew
                            drwParent.Item("strType") = "Chart"
                            drwParent.Item("strAxis") = "Series1AxisX"
                            drwParent.Item("strUserName") = DashboardData._gstrUserName
                            dtblPanelColumn.Rows.Add(drwParent)
                            blnChildDirty = True
                        End If
                    End If
                    'Series1AxisY.
                    If Me.cboFieldNameSeries1AxisY.Text.Length > 0 Then
                        blnFound = False
                        ' Unlike the other three axes, the first match here is taken in
                        ' strAlignment order.
                        For Each drw As DataRow In dtblPanelColumn.Select("strPanelName = '" + Replace(_pstrPanel, "'", "''") + "' AND strType = 'Chart' AND strAxis = 'Series1AxisY'", "strAlignment")
                            drwParent = drw
                            drwParent.Item("strPanelName") = strPanelNameNew
                            drwParent.Item("strColumn") = Me.cboFieldNameSeries1AxisY.Text
                            drwParent.Item("strCaption") = Me.txtCaptionSeries1AxisY.Text
                            drwParent.Item("strAlignment") = "Left"
                            drwParent.Item("strFormat") = Me.cboFormatSeries1AxisY.Text
                            drwParent.Item("ysnVisible") = Me.chkDisplayTitleSeries1AxisY.Checked
                            drwParent.Item("intSort") = 2
                            drwParent.Item("strType") = "Chart"
                            drwParent.Item("strAxis") = "Series1AxisY"
                            drwParent.Item("strUserName") = DashboardData._gstrUserName
                            blnFound = True
                            Exit For
                        Next
                        If blnFound = False Then
                            intIDNew = intIDNew + 1000000
                            drwParent = dtblPanelColumn.NewRow
                            drwParent.Item("strPanelName") = strPanelNameNew
                            drwParent.Item("strColumn") = Me.cboFieldNameSeries1AxisY.Text
                            drwParent.Item("strCaption") = Me.txtCaptionSeries1AxisY.Text
                            drwParent.Item("strAlignment") = "Left"
                            drwParent.Item("strFormat") = Me.cboFormatSeries1AxisY.Text
                            drwParent.Item("ysnVisible") = Me.chkDisplayTitleSeries1AxisY.Checked
                            drwParent.Item("intSort") = 2
                            drwParent.Item("intID") = intIDNew
                            drwParent.Item("strType") = "Chart"
                            drwParent.Item("strAxis") = "Series1AxisY"
                            drwParent.Item("strUserName") = DashboardData._gstrUserName
                            dtblPanelColumn.Rows.Add(drwParent)
                            blnChildDirty = True
                        End If
                    End If
                    'Series2AxisX.
                    If Me.cboFieldNameSeries2AxisX.Text.Length > 0 Then
                        ' This follows the same pattern as Series1AxisX, with intSort 1 for this X
                        ' axis.
                        blnFound = False
                        For Each drw As DataRow In dtblPanelColumn.Select("strPanelName = '" + Replace(_pstrPanel, "'", "''") + "' AND strType = 'Chart' AND strAxis = 'Series2AxisX'", "intSort")
                            drwParent = drw
                            drwParent.Item("strPanelName") = strPanelNameNew
                            drwParent.Item("strColumn") = Me.cboFieldNameSeries2AxisX.Text
                            drwParent.Item("strCaption") = Me.txtCaptionSeries2AxisX.Text
                            drwParent.Item("strAlignment") = "Left"
                            drwParent.Item("strFormat") = Me.cboFormatSeries2AxisX.Text
                            drwParent.Item("ysnVisible") = Me.chkDisplayTitleSeries2AxisX.Checked
                            drwParent.Item("intSort") = 1
                            drwParent.Item("strType") = "Chart"
                            drwParent.Item("strAxis") = "Series2AxisX"
                            drwParent.Item("strUserName") = DashboardData._gstrUserName
                            blnFound = True
                            Exit For
                        Next
                        If blnFound = False Then
                            intIDNew = intIDNew + 1000000
                            drwParent = dtblPanelColumn.NewRow
                            drwParent.Item("strPanelName") = strPanelNameNew
                            drwParent.Item("strColumn") = Me.cboFieldNameSeries2AxisX.Text
                            drwParent.Item("strCaption") = Me.txtCaptionSeries2AxisX.Text
                            drwParent.Item("strAlignment") = "Left"
                            drwParent.Item("strFormat") = Me.cboFormatSeries2AxisX.Text
                            drwParent.Item("ysnVisible") = Me.chkDisplayTitleSeries2AxisX.Checked
                            drwParent.Item("intSort") = 1
                            drwParent.Item("intID") = intIDNew
                            drwParent.Item("strType") = "Chart"
                            drwParent.Item("strAxis") = "Series2AxisX"
                            drwParent.Item("strUserName") = DashboardData._gstrUserName
                            dtblPanelColumn.Rows.Add(drwParent)
                            blnChildDirty = True
                        End If
                    End If
                    'Series2AxisY.
                    If Me.cboFieldNameSeries2AxisY.Text.Length > 0 Then
                        ' This follows the same pattern, with intSort 2 for this Y axis.
                        blnFound = False
                        For Each drw As DataRow In dtblPanelColumn.Select("strPanelName = '" + Replace(_pstrPanel, "'", "''") + "' AND strType = 'Chart' AND strAxis = 'Series2AxisY'", "intSort")
                            drwParent = drw
                            drwParent.Item("strPanelName") = strPanelNameNew
                            drwParent.Item("strColumn") = Me.cboFieldNameSeries2AxisY.Text
                            drwParent.Item("strCaption") = Me.txtCaptionSeries2AxisY.Text
                            drwParent.Item("strAlignment") = "Left"
                            drwParent.Item("strFormat") = Me.cboFormatSeries2AxisY.Text
                            drwParent.Item("ysnVisible") = Me.chkDisplayTitleSeries2AxisY.Checked
                            drwParent.Item("intSort") = 2
                            drwParent.Item("strType") = "Chart"
                            drwParent.Item("strAxis") = "Series2AxisY"
                            drwParent.Item("strUserName") = DashboardData._gstrUserName
                            blnFound = True
                            Exit For
                        Next
                        If blnFound = False Then
                            intIDNew = intIDNew + 1000000
                            drwParent = dtblPanelColumn.NewRow
                            drwParent.Item("strPanelName") = strPanelNameNew
                            drwParent.Item("strColumn") = Me.cboFieldNameSeries2AxisY.Text
                            drwParent.Item("strCaption") = Me.txtCaptionSeries2AxisY.Text
                            drwParent.Item("strAlignment") = "Left"
                            drwParent.Item("strFormat") = Me.cboFormatSeries2AxisY.Text
                            drwParent.Item("ysnVisible") = Me.chkDisplayTitleSeries2AxisY.Checked
                            drwParent.Item("intSort") = 2
                            drwParent.Item("intID") = intIDNew
                            drwParent.Item("strType") = "Chart"
                            drwParent.Item("strAxis") = "Series2AxisY"
                            drwParent.Item("strUserName") = DashboardData._gstrUserName
                            dtblPanelColumn.Rows.Add(drwParent)
                            blnChildDirty = True
                        End If
                    End If
                Catch ex As Exception
                    ' As in the grid branch, the error is only logged and the save continues with
                    ' whatever axis rows were written.
                    Log.UpdateLog(ex.Message, "")
                End Try
            End If

            ' For a system panel, the current user's rows in tblSMDashboardPanelUser are found
            ' under the old name and given the new one, so they follow a rename.
            If DashboardData._gblnSystemPanel = True Then
                For Each drwPanelUser In dsPanel.Tables("tblSMDashboardPanelUser").Select("strPanelName = '" + Replace(_pstrPanel, "'", "''") + "' AND strUserName = '" + Replace(DashboardData._gstrUserName, "'", "''") + "'")
                    drwPanelUser.Item("strPanelName") = Me.txtPanelName.EditValue
                Next
            End If

            ' Every change above exists only in dsPanel until this call writes the dataset back.
            DashboardData.DashboardDatabaseSave(dsPanel, "ALL")
            ' The dirty state is cleared only after the save succeeds, so a failed save leaves the
            ' form marked as changed.
            Dirty.IsDirty = False
            Dirty.SetDataSaved(True)
            ' A refused save above keeps the new-panel flag, so the next Save still adds the panel.
            DashboardData._gblnNewPanel = False
            ' _pstrPanel now holds the saved name, so the next Save and the filters below find the
            ' renamed rows. The name box is disabled once the panel has been saved.
            _pstrPanel = CStr(Me.txtPanelName.EditValue)
            Me.txtPanelName.Enabled = False

            If blnChildDirty = True Then
                'Refresh child column and format grids so primary key key can be obtained for the new master rows.
                ds = DashboardData.DashboardDatabaseOpen("ALL", "")
                ' Both grids are rebound to this panel's current rows of type T, sorted by intSort
                ' in ascending order.
                Me.grdColumn.DataSource = New DataView(ds.Tables("tblSMDashboardPanelColumn"), "strPanelName = '" + Replace(_pstrPanel, "'", "''") + "' AND strType = '" + T + "'", "intSort Asc", DataViewRowState.CurrentRows)
                Me.grdFormatCondition.DataSource = New DataView(ds.Tables("tblSMDashboardPanelFormat"), "strPanelName = '" + Replace(_pstrPanel, "'", "''") + "' AND strType = '" + T + "'", "intSort Asc", DataViewRowState.CurrentRows)
            End If

            If DashboardData._gblnClearLayoutEdit = True Then
                ' The dashboard is refreshed under the saved name, and the clear-layout flag is
                ' reset so the next save keeps the layout.
                RefreshDashboard(_pstrPanel)
                _pstrPanel = CStr(Me.txtPanelName.EditValue)
                DashboardData._gblnClearLayoutEdit = False
            End If
        Catch ex As Exception
            ' A failure before the database save, such as a missing panel row or a failed write,
            ' leaves the dirty, new-panel and _pstrPanel state unchanged, so the user can retry.
            Log.UpdateLog(ex.Message, "")
            MsgBox("There was an error saving the Panel." & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.OkOnly, "Error Saving Panel")
        End Try

    End Sub

End Class
