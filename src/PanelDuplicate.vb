''' <summary>
''' Copies an existing dashboard panel under a new name for the current user. When OK is pressed, it
''' finds the open PanelSetting form and rejects the new name if any panel already has it, ignoring
''' case. It then builds a new panel row from that form's current field values. The column and
''' format-condition rows that belong to the source panel and the current user are read from a
''' second, unmodified load of the database, renamed, and given fresh intIDs from one shared
''' counter. Everything is written in one save call, and then the settings form is reopened on the
''' new panel.
''' </summary>
Public Class PanelDuplicate
    ''' <summary>
    ''' Closes the dialog without reading or saving anything.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim dsSave As New DataSet()
        Dim dsSource As New DataSet()
        Dim intRecordsAffected As Integer
        Dim dr As DataRow = Nothing
        Dim drNew As DataRow = Nothing
        Dim intNextID As Integer
        Dim Frm As Form
        Dim frmPanelSetting As PanelSetting
        Dim strPanelName As String
        Dim dtColumn As New DataTable
        Dim dtFormatCondition As New DataTable

        drNew = Nothing
        intRecordsAffected = 0
        intNextID = 0

        Try
            ' Only the first open form named PanelSetting is used; if none is open, clicking OK
            ' does nothing at all.
            For Each Frm In My.Application.OpenForms
                If Frm.Name = "PanelSetting" Then
                    Dim strPanelNameTemp As String
                    Dim drOld As DataRow

                    frmPanelSetting = Frm
                    _gblnNewPanel = True
                    strPanelName = txtNewPanelName.Text
                    ' dsSave collects all the new rows, and it is the only data set passed to the
                    ' save call.
                    dsSave = DashboardDatabaseOpen("ALL", "")
                    ' Source rows are read from this second copy, so rows added to dsSave
                    ' never show up in the selections below.
                    dsSource = DashboardDatabaseOpen("ALL", "")

                    ' The name check covers every panel row of every user and compares in lower
                    ' case, so "Sales" blocks "SALES". Exit Sub leaves before any row is added, so
                    ' nothing is saved.
                    For Each dr In dsSave.Tables("tblSMDashboardPanel").Rows
                        strPanelNameTemp = dr.Item("strPanelName")
                        If strPanelNameTemp.ToLower = strPanelName.ToLower Then
                            Beep()
                            MsgBox("A panel already exists with this name." & vbNewLine & vbNewLine & "Please enter a unique Panel Name and try to save it again.", vbOKOnly, "Duplicate Panel Name")
                            Exit Sub
                        End If
                    Next


                    ' The header fields come from the PanelSetting form's controls as they are
                    ' now, not from the stored source row, so unsaved edits in that form are
                    ' carried into the copy.
                    dr = dsSave.Tables("tblSMDashboardPanel").NewRow()
                    dr.Item("strPanelName") = strPanelName
                    dr.Item("strPanelNameDuplicate") = frmPanelSetting.txtPanelNameDuplicate.EditValue
                    dr.Item("strClass") = frmPanelSetting.cboClass.EditValue
                    dr.Item("strCaption") = frmPanelSetting.txtCaption.EditValue
                    dr.Item("strDatasource") = frmPanelSetting.cboDataSource.EditValue
                    dr.Item("strDateCondition") = frmPanelSetting.cboDateCondition.EditValue
                    dr.Item("strDateCondition2") = frmPanelSetting.cboDateCondition2.EditValue
                    dr.Item("strDateFieldName") = frmPanelSetting.cboDateFieldName.EditValue
                    dr.Item("strDateFieldName2") = frmPanelSetting.cboDateFieldName2.EditValue
                    dr.Item("strDateVariable") = frmPanelSetting.cboDateVariable.EditValue
                    dr.Item("strDateVariable2") = frmPanelSetting.cboDateVariable2.EditValue
                    dr.Item("strDatasource2") = frmPanelSetting.cboDataSource2.EditValue
                    dr.Item("strDescription") = frmPanelSetting.txtDescription.EditValue
                    dr.Item("strConnectionName") = frmPanelSetting.cboConnectionName.EditValue
                    dr.Item("strPanelType") = "User"
                    dr.Item("strStyle") = frmPanelSetting.cboStyle.EditValue
                    dr.Item("intRowsReturned") = frmPanelSetting.cboRowsReturned.EditValue
                    dr.Item("intRowsVisible") = frmPanelSetting.cboRowsVisible.EditValue
                    dr.Item("strChart") = frmPanelSetting.cboChart.EditValue
                    dr.Item("strChartPosition") = frmPanelSetting.cboChartPosition.EditValue
                    dr.Item("strChartColor") = frmPanelSetting.cboChartColor.EditValue
                    dr.Item("intChartZoom") = frmPanelSetting.cboChartZoom.EditValue
                    dr.Item("intChartHeight") = frmPanelSetting.cboChartHeight.EditValue
                    ' Convert.ToByte stores the check box state as 1 when checked and 0 when not.
                    dr.Item("ysnChartLegend") = Convert.ToByte(frmPanelSetting.chkChartLegend.Checked)
                    dr.Item("strDrillDownPanel") = frmPanelSetting.cboDrillDownPanel.EditValue
                    dr.Item("strUserName") = _gstrUserName

                    ' The flag was set to True a few lines above, so the new panel row is added
                    ' here.
                    If _gblnNewPanel Then dsSave.Tables("tblSMDashboardPanel").Rows.Add(dr)

                    ' Commits any cell still being edited in the settings form's two grids. The
                    ' detail rows copied below are read from dsSource, not from these grids.
                    frmPanelSetting.gvwFormatCondition.PostEditor()
                    frmPanelSetting.gvwColumn.PostEditor()

                    Try
                        dtColumn = dsSave.Tables("tblSMDashboardPanelColumn")

                        With dtColumn
                            ' Keying the table on intID makes Rows.Add throw on a repeated ID, and
                            ' the Catch below turns that into a failed duplicate.
                            .PrimaryKey = New DataColumn() {dtColumn.Columns("intID")}
                        End With

                        ' Example: if the highest column intID is 3000000 and the highest format
                        ' intID is 5000000, the counter starts at 5000000. Two copied columns then
                        ' get 6000000 and 7000000, and the first copied format gets 8000000.
                        intNextID = Math.Max(MaxID(dtColumn), MaxID(dsSave.Tables("tblSMDashboardPanelFormat")))
                        ' The filter doubles single quotes, so a name such as Bob's Panel matches
                        ' as a literal. Only the current user's rows are copied, and an empty
                        ' result simply copies no columns.
                        For Each drOld In dsSource.Tables("tblSMDashboardPanelColumn").Select("strPanelName = '" & Replace(CStr(frmPanelSetting.txtPanelName.EditValue), "'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                            ' One counter supplies intID for both tables, in steps of 1,000,000.
                            ' It counts on from the highest intID already in either table, columns
                            ' first and then formats. Passing Integer.MaxValue would throw.
                            intNextID = intNextID + 1000000
                            drNew = dtColumn.NewRow
                            drNew.Item("strPanelName") = strPanelName
                            drNew.Item("strColumn") = drOld.Item("strColumn")
                            drNew.Item("strCaption") = drOld.Item("strCaption")
                            drNew.Item("intWidth") = drOld.Item("intWidth")
                            drNew.Item("strAlignment") = drOld.Item("strAlignment")
                            drNew.Item("strFormat") = drOld.Item("strFormat")
                            drNew.Item("strFormatTrue") = drOld.Item("strFormatTrue")
                            drNew.Item("strFormatFalse") = drOld.Item("strFormatFalse")
                            drNew.Item("strFooter") = drOld.Item("strFooter")
                            drNew.Item("strDrillDownColumn") = drOld.Item("strDrillDownColumn")
                            drNew.Item("ysnVisible") = drOld.Item("ysnVisible")
                            drNew.Item("intSort") = drOld.Item("intSort")
                            drNew.Item("strType") = drOld.Item("strType")
                            drNew.Item("strArea") = drOld.Item("strArea")
                            drNew.Item("strAxis") = drOld.Item("strAxis")
                            drNew.Item("intID") = intNextID
                            drNew.Item("strUserName") = _gstrUserName


                            dtColumn.Rows.Add(drNew)
                        Next

                        ' The format table is keyed on intID the same way, and its IDs continue
                        ' from wherever the column loop left the counter.
                        dtFormatCondition = dsSave.Tables("tblSMDashboardPanelFormat")

                        With dtFormatCondition
                            .PrimaryKey = New DataColumn() {dtFormatCondition.Columns("intID")}
                        End With

                        ' Uses the same panel-name and user filter as the column copy, again read
                        ' from the untouched dsSource.
                        For Each drOld In dsSource.Tables("tblSMDashboardPanelFormat").Select("strPanelName = '" & Replace(CStr(frmPanelSetting.txtPanelName.EditValue), "'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                            intNextID = intNextID + 1000000
                            drNew = dtFormatCondition.NewRow
                            drNew.Item("strPanelName") = strPanelName
                            drNew.Item("strColumn") = drOld.Item("strColumn")
                            drNew.Item("strCondition") = drOld.Item("strCondition")
                            drNew.Item("strValue1") = drOld.Item("strValue1")
                            drNew.Item("strValue2") = drOld.Item("strValue2")
                            drNew.Item("intBackColor") = drOld.Item("intBackColor")
                            drNew.Item("strFontStyle") = drOld.Item("strFontStyle")
                            drNew.Item("intFontColor") = drOld.Item("intFontColor")
                            drNew.Item("strApplyTo") = drOld.Item("strApplyTo")
                            drNew.Item("ysnVisible") = drOld.Item("ysnVisible")
                            drNew.Item("intSort") = drOld.Item("intSort")
                            drNew.Item("strType") = drOld.Item("strType")
                            drNew.Item("intID") = intNextID
                            drNew.Item("strUserName") = _gstrUserName

                            dtFormatCondition.Rows.Add(drNew)
                        Next
                    Catch ex As Exception
                        ' Failures while copying columns or formats are logged and passed on, so
                        ' nothing is saved and the error is shown.
                        Call UpdateLog(ex.Message, "")
                        Throw
                    End Try

                    ' One call writes the new panel, column and format rows together. It is
                    ' reached only if both copy loops finished without an error.
                    DashboardDatabaseSave(dsSave, "ALL")
                    Frm.Close()

                    ' These globals are set before the new PanelSetting form is created and shown.
                    _gstrPanel = strPanelName
                    _gblnSystemPanel = True
                    Dim pnl As New PanelSetting
                    pnl.Show()
                    pnl.TopMost = True
                    Me.Close()
                    Beep()
                    ' The confirmation appears only after this dialog has already been closed and
                    ' the new settings form opened.
                    MessageBox.Show("The '" & txtOriginalPanelName.Text & "' panel has been successfully duplicated as '" & txtNewPanelName.Text & "'.", "Duplicate Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    ' Frm.Close and the new form both change OpenForms, so the loop stops here
                    ' instead of enumerating that collection further.
                    Exit For
                End If
            Next

        Catch ex As Exception
            ' Every error ends up here, including one rethrown from the copy loops or raised by
            ' the save. It is logged and reported, and an error before the save completes leaves
            ' this dialog open for another try.
            Call UpdateLog(ex.Message, "")
            Beep()
            MessageBox.Show("There was an error duplicating the panel name '" & txtOriginalPanelName.Text & "'. " & ex.Message & vbNewLine & vbNewLine & "Please correct this error and try again.", "Duplicate Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Returns the highest intID in the table, or 0 when the table is empty or every intID is null,
    ''' because MAX then yields DBNull.
    ''' </summary>
    Private Function MaxID(ByVal dt As DataTable) As Integer
        Dim objMax As Object = dt.Compute("MAX(intID)", "")
        If objMax Is Nothing OrElse objMax Is DBNull.Value Then Return 0
        Return CInt(objMax)
    End Function

End Class
