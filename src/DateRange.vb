' Applies a start and end date to one dashboard panel or drill-down grid, then reloads that
' control and records the choice. OK finds the panel's query text and replaces its date
' placeholder with a date filter. The filter is formatted for the panel's connection type, and the
' same range is written into the panel's combo box. Cancel copies txtOriginalDateCondition back
' into that combo box. Every control is found by names read from this form's text boxes, together
' with the shared Dashboard, _frm, _gstrTabPage and _gstrScrollable, so those text boxes must hold
' valid names before either button is pressed.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid
Imports System.Data
Imports System
Imports iGuide.DashboardData
Imports DevExpress.XtraPivotGrid

Public Class DateRange
    ''' <summary>
    ''' Cancel reloads nothing and saves nothing; it only puts the combo box text back.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' txtFormName tells the Dashboard tab path from the drill-down form's, as in btnOk.
            Dim frmName As String = txtFormName.Text
            Dim pnlName As String = txtPanel.Text
            Dim cboName As String = txtComboBox.Text
            Dim Combobox As ComboBoxEdit
            If frmName = "Dashboard" Then
                ' If any name in either chain is missing, the result is Nothing and the assignment
                ' below throws. The handler logs it and skips Close, so the dialog stays open.
                Combobox = Dashboard.Controls("tabDashboard").Controls(_gstrTabPage).Controls(_gstrScrollable).Controls(pnlName).Controls(cboName)
            Else
                Combobox = _frm.Controls("scrDrillDownScrollable").Controls(pnlName).Controls(cboName)
            End If
            ' Close runs only after the restore succeeds, so a failed lookup leaves the dialog
            ' open.
            Combobox.Text = txtOriginalDateCondition.Text
            Me.Close()
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

    ''' <summary>
    ''' Any exception outside the per-row Try skips both the save and Close, so no change is stored
    ''' and the dialog stays open.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            Dim dst As New DataSet
            Dim dt As New DataTable
            Dim oData As Object = Nothing
            Dim strConnection As String
            Dim strConnectionType As String = ""
            Dim strDateCondition As String = "None"
            Dim strDateVariable As String = ""
            Dim strDateFieldName As String = ""
            Dim intRowsReturned As Integer = 0
            Dim strPanelName As String = txtPanelName.Text
            Dim strControl As String = txtControlName.Text
            Dim strPanel As String = txtPanel.Text
            Dim strDate As String = txtComboBox.Text
            Dim strPanelType As String = txtPanelType.Text

            ' The whole data set is loaded so that it can be passed to GetDashboardData and saved
            ' back as one unit at the end.
            dst = DashboardDatabaseOpen("ALL", "")
            dt = dst.Tables("tblSMDashboardPanel")

            'Lookup and define the objects from all dashboard panels
            If txtFormName.Text = "Dashboard" Then
                ' In the Dashboard branch the combo box sits inside the panel container, while the
                ' data control is a direct child of the scrollable.
                Dim Combobox As ComboBoxEdit = Dashboard.Controls("tabDashboard").Controls(_gstrTabPage).Controls(_gstrScrollable).Controls(strPanel).Controls(strDate)
                ' If txtPanelType matches none of these three types, oData stays Nothing and each
                ' row's load below fails inside the inner Try.
                If strPanelType = "Grid" Then
                    oData = CType(Dashboard.Controls("tabDashboard").Controls(_gstrTabPage).Controls(_gstrScrollable).Controls(strControl), GridControl)
                ElseIf strPanelType = "Pivot Grid" Then
                    oData = CType(Dashboard.Controls("tabDashboard").Controls(_gstrTabPage).Controls(_gstrScrollable).Controls(strControl), PivotGridControl)
                ElseIf strPanelType = "Chart" Then
                    oData = CType(Dashboard.Controls("tabDashboard").Controls(_gstrTabPage).Controls(_gstrScrollable).Controls(strControl), ChartControl)
                End If

                ' Single quotes are doubled so that panel or user names containing an apostrophe
                ' still match in the DataTable filter. Each matching row reloads the same control,
                ' so the last row's data is what stays shown.
                For Each ROW As DataRow In dt.Select("strPanelName = '" & Replace(strPanelName, "'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                    Dim strDataSource As String = ROW.Item("strDataSource").ToString
                    strDateCondition = Combobox.Text
                    strDateFieldName = ROW.Item("strDateFieldName").ToString
                    strDateVariable = ROW.Item("strDateVariable").ToString
                    strConnectionType = GetConnectionDataType(ROW.Item("strConnectionName").ToString)
                    ' This inner Try lets a failed query be logged while the loop goes on and the
                    ' row's strDateCondition is still updated.
                    Try
                        If strDateVariable.Length > 0 And strDataSource.Contains(strDateVariable) Then
                            Dim strDateWhere As String = ""
                            ' Server databases get quoted literals. SQL Server uses
                            ' month-day-year, MySQL and DB2 use year-month-day, and Oracle uses
                            ' day, abbreviated month name, year.
                            If strConnectionType = "SQL Server" Or strConnectionType = "SQL Server 6.5" Or _
                                strConnectionType = "MySQL" Or strConnectionType = "DB2" Or strConnectionType = "Oracle" Then
                                Dim strFormat As String = "MM-dd-yyyy"
                                If strConnectionType = "SQL Server" Or strConnectionType = "SQL Server 6.5" Then
                                    strFormat = "MM-dd-yyyy"
                                ElseIf strConnectionType = "MySQL" Or strConnectionType = "DB2" Then
                                    strFormat = "yyyy-MM-dd"
                                ElseIf strConnectionType = "Oracle" Then
                                    strFormat = "dd-MMM-yyyy"
                                Else
                                    strFormat = "MM-dd-yyyy"
                                End If
                                ' The combo box shows the range in the same format used in the
                                ' filter, as "start to end".
                                Combobox.Text = Format(dtmStartDate.DateTime, strFormat) + " to " + Format(dtmEndDate.DateTime, strFormat)
                                ' For a field D on MySQL this gives D>='yyyy-MM-dd' AND
                                ' D<='yyyy-MM-dd', with both ends included.
                                strDateWhere = strDateFieldName + ">='" + Format(Me.dtmStartDate.DateTime, strFormat) + "' AND " + strDateFieldName + "<='" + Format(Me.dtmEndDate.DateTime, strFormat) + "'"
                            ElseIf strConnectionType = "MS Access" Or strConnectionType = "Sample" Then
                                Combobox.Text = Format(dtmStartDate.DateTime, "MM-dd-yyyy") + " to " + Format(dtmEndDate.DateTime, "MM-dd-yyyy")
                                ' Access and the sample source get unquoted comparisons built from
                                ' the #MM-dd-yyyy# pattern.
                                strDateWhere = strDateFieldName + ">=" + Format(Me.dtmStartDate.DateTime, "#MM-dd-yyyy#") + " AND " + strDateFieldName + "<=" + Format(Me.dtmEndDate.DateTime, "#MM-dd-yyyy#") + ""
                            ElseIf strConnectionType = "XDBC" Or strConnectionType = "Acu4GL SQL" Then
                                ' XDBC and Acu4GL SQL compare the field against unquoted
                                ' eight-digit yyyyMMdd values.
                                Combobox.Text = Format(dtmStartDate.DateTime, "yyyyMMdd") + " to " + Format(dtmEndDate.DateTime, "yyyyMMdd")
                                strDateWhere = strDateFieldName + ">=" + Format(Me.dtmStartDate.DateTime, "yyyyMMdd") + " AND " + strDateFieldName + "<=" + Format(Me.dtmEndDate.DateTime, "yyyyMMdd") + ""
                            End If
                            ' Every occurrence of the placeholder is replaced. For a connection
                            ' type not listed above, strDateWhere stays empty, so the placeholder
                            ' is just removed and the combo text is left as it was.
                            strDataSource = strDataSource.Replace(strDateVariable, strDateWhere)
                        End If

                        'Call the GetDashboardData function to load the control
                        Cursor.Current = Cursors.WaitCursor
                        ' oData is typed Object, so DataSource is set through late binding on
                        ' whichever control type was found.
                        oData.DataSource = GetDashboardData(dst, strDataSource, ROW.Item("strConnectionName").ToString, ROW.Item("intRowsReturned").ToString, strPanelName, True)
                        Cursor.Current = Cursors.Default
                    Catch ex As Exception
                        UpdateLog(ex.Message, "")
                    End Try
                    ' The row keeps the combo text even when the load failed;
                    ' DashboardDatabaseSave writes it out below.
                    ROW.Item("strDateCondition") = Combobox.Text
                Next
            Else
                ' A drill-down form holds only a grid. Its query, connection and date settings are
                ' read from text boxes on that form instead of from tblSMDashboardPanel.
                Dim Combobox As ComboBoxEdit = _frm.Controls("scrDrillDownScrollable").Controls(strPanel).Controls(strDate)
                oData = CType(_frm.Controls("scrDrillDownScrollable").Controls(strControl), GridControl)
                Dim strText As String = _frm.Controls("scrDrillDownScrollable").Controls("txtDataSource").Text
                Dim strWhere As String = _frm.Controls("scrDrillDownScrollable").Controls("txtWhereClause").Text
                strConnection = _frm.Controls("scrDrillDownScrollable").Controls("txtConnectionName").Text
                ' The text is converted to Integer; a non-numeric value throws to the outer Catch
                ' and nothing is saved.
                intRowsReturned = _frm.Controls("scrDrillDownScrollable").Controls("txtRowsReturned").Text
                strDateVariable = _frm.Controls("scrDrillDownScrollable").Controls("txtDateVariable").Text
                strConnectionType = _frm.Controls("scrDrillDownScrollable").Controls("txtConnectionType").Text
                strDateFieldName = _frm.Controls("scrDrillDownScrollable").Controls("txtDateFieldName").Text
                strDateCondition = Combobox.Text
                ' The choice "None" leaves the query unfiltered and the combo box unchanged.
                If strDateCondition <> "None" And strDateVariable.Length > 0 And strText.Contains(strDateVariable) Then
                    Dim strDateWhere As String = ""
                    If strConnectionType = "SQL Server" Or strConnectionType = "SQL Server 6.5" Or _
                        strConnectionType = "MySQL" Or strConnectionType = "DB2" Or strConnectionType = "Oracle" Then
                        Dim strFormat As String = "MM-dd-yyyy"
                        If strConnectionType = "SQL Server" Or strConnectionType = "SQL Server 6.5" Then
                            strFormat = "MM-dd-yyyy"
                        ElseIf strConnectionType = "MySQL" Or strConnectionType = "DB2" Then
                            strFormat = "yyyy-MM-dd"
                        ElseIf strConnectionType = "Oracle" Then
                            strFormat = "dd-MMM-yyyy"
                        Else
                            strFormat = "MM-dd-yyyy"
                        End If
                        Combobox.Text = Format(dtmStartDate.DateTime, strFormat) + " to " + Format(dtmEndDate.DateTime, strFormat)
                        strDateWhere = strDateFieldName + ">='" + Format(Me.dtmStartDate.DateTime, strFormat) + "' AND " + strDateFieldName + "<='" + Format(Me.dtmEndDate.DateTime, strFormat) + "'"
                    ElseIf strConnectionType = "MS Access" Or strConnectionType = "Sample" Then
                        Combobox.Text = Format(dtmStartDate.DateTime, "MM-dd-yyyy") + " to " + Format(dtmEndDate.DateTime, "MM-dd-yyyy")
                        strDateWhere = strDateFieldName + ">=" + Format(Me.dtmStartDate.DateTime, "#MM-dd-yyyy#") + " AND " + strDateFieldName + "<=" + Format(Me.dtmEndDate.DateTime, "#MM-dd-yyyy#") + ""
                    ElseIf strConnectionType = "XDBC" Or strConnectionType = "Acu4GL SQL" Then
                        Combobox.Text = Format(dtmStartDate.DateTime, "yyyyMMdd") + " to " + Format(dtmEndDate.DateTime, "yyyyMMdd")
                        strDateWhere = strDateFieldName + ">=" + Format(Me.dtmStartDate.DateTime, "yyyyMMdd") + " AND " + strDateFieldName + "<=" + Format(Me.dtmEndDate.DateTime, "yyyyMMdd") + ""
                    End If
                    ' As in the Dashboard branch, an unlisted connection type removes the
                    ' placeholder without adding a filter.
                    strText = strText.Replace(strDateVariable, strDateWhere)
                End If
                'Call the GetDashboardData function to load the control
                Cursor.Current = Cursors.WaitCursor
                ' The drill-down branch changes no rows in dst, but the data set is still saved
                ' below.
                oData.DataSource = GetDashboardData(dst, strText, strConnection, intRowsReturned, strPanelName, True)
                Cursor.Current = Cursors.Default

            End If
            ' Close runs only after the save succeeds; on failure the error is logged and the
            ' dialog stays open.
            DashboardDatabaseSave(dst, "ALL")
            Me.Close()
        Catch ex As Exception
            UpdateLog(ex.Message, "")
        End Try
    End Sub

End Class
