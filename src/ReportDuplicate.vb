' Duplicates a report under a new name from a small dialog that works alongside an open
' ReportSetting form. On OK it reads that form's current field values and rejects the name if any
' stored report already uses it. It then copies the original report's stored layout bytes into a
' new tblSMReport row and copies the filter grid rows into tblSMReportFilter under the new name.
' After one save of the whole data set it closes the settings form, opens a new one and closes
' itself; errors are logged and shown in a single message.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors

Public Class ReportDuplicate
    Inherits _base

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim ds As New DataSet
        Dim dtFilter As New DataTable
        Dim dtFilter2 As New DataTable
        Dim drFilter As DataRow
        Dim drReport As DataRow = Nothing
        Dim dr As DataRow = Nothing
        Dim item As Integer
        Dim seq As Integer
        Dim intFilterID As Integer = 0
        Dim bytReport() As Byte = Nothing
        Dim strNewReportName As String
        Dim strReportName As String
        Dim fc As Form
        Dim frmReportSetting, frmReportSetting2 As ReportSetting

        Try

            ' Only the first open form named ReportSetting is used; with none open, OK does
            ' nothing and shows no message.
            For Each fc In My.Application.OpenForms

                If fc.Name = "ReportSetting" Then

                    ' Report Setting
                    frmReportSetting = CType(fc, ReportSetting)

                    strNewReportName = Me.txtNewReportName.Text

                    ds = DashboardData.ReportDatabaseOpen("ALL")
                    Try

                        For Each drReport In ds.Tables("tblSMReport").Rows
                            strReportName = drReport("strReportName")
                            ' Names are compared in lower case against every row of tblSMReport in
                            ' the loaded set, so Sales and SALES clash; a clash leaves before
                            ' anything is changed or saved.
                            If strReportName.ToLower = strNewReportName.ToLower Then
                                Beep()

                                MsgBox("A Report already exists with this name." & vbNewLine & vbNewLine & _
                                                    "Please enter a unique Report Name and try to save it again.", , "Duplicate Report Name")
                                Exit Sub
                            End If
                        Next

                    Finally

                    End Try
                    DashboardData._gblnNewReport = True
                    ' Apostrophes are doubled so names containing them still form a valid Select
                    ' filter; the original is looked up by both name and current user.
                    Dim drReport2() As DataRow = ds.Tables("tblSMReport").Select("strReportName = '" & Replace(Me.txtOriginalReportName.Text, "'", "''") & "' AND strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'")
                    ' Only the first matching row's layout bytes are taken; with no match,
                    ' bytReport stays Nothing.
                    For xx As Integer = 0 To drReport2.Length - 1
                        drReport = drReport2(xx)
                        bytReport = TryCast(drReport("oleReport"), Byte())
                        Exit For
                    Next

                    drReport = ds.Tables("tblSMReport").NewRow
                    drReport("strReportName") = strNewReportName
                    drReport("strDescription") = frmReportSetting.txtDescription.EditValue
                    drReport("strReportType") = "User"
                    drReport("strGroup") = frmReportSetting.cboGroup.EditValue

                    drReport("strConnectionName") = frmReportSetting.cboConnectionName.EditValue
                    drReport("strDatasource") = frmReportSetting.cboDataSource.EditValue

                    drReport("oleReport") = bytReport
                    drReport("dtmDateModified") = frmReportSetting.txtDateModified.EditValue
                    drReport("strSize") = frmReportSetting.txtSize.EditValue

                    ' The copy goes to the end of its group: double quotes in the group name are
                    ' doubled inside the quoted literal, and if the highest intSort there is 4,
                    ' the copy gets 5.
                    seq = AccessData.GetDefaultValue("SELECT Max(intSort) AS intMax FROM tblSMReport WHERE strGroup = " & Chr(34) & Replace(frmReportSetting.cboGroup.EditValue & "", Chr(34), Chr(34) & Chr(34)) & Chr(34))
                    drReport("intSort") = seq + 1
                    drReport("strUserName") = DashboardData._gstrUserName

                    ' The flag set above decides whether the new row is appended to tblSMReport.
                    If DashboardData._gblnNewReport = True Then
                        ds.Tables("tblSMReport").Rows.Add(drReport)
                    End If
                    ' Posting commits a value still being edited in the filter grid, so the rows
                    ' copied below include it.
                    frmReportSetting.gvwFilter.PostEditor()
                    frmReportSetting.gvwFilter.PostEditor()

                    Try
                        dtFilter = ds.Tables("tblSMReportFilter")
                        dtFilter.PrimaryKey = New DataColumn() {dtFilter.Columns("intID")}

                        ' ToTable copies the rows as the grid's view presents them. Each copy takes
                        ' the next intID after the highest one held.
                        For Each drFilter In CType(frmReportSetting.grdFilter.DataSource, DataView).ToTable().Rows
                            ' Max is recomputed after each Add, so with a highest intID of 7, two
                            ' copied filters get 8 and 9.
                            item = Val(dtFilter.Compute("Max(intID)", "").ToString) + 1

                            dr = dtFilter.NewRow()
                            dr("strReportName") = strNewReportName
                            dr("strColumn") = drFilter("strColumn")
                            dr("strDataType") = drFilter("strDataType")
                            dr("strCondition") = drFilter("strCondition")
                            dr("strCriteria") = drFilter("strCriteria")
                            dr("strCriteria2") = drFilter("strCriteria2")
                            dr("strJoin") = drFilter("strJoin")
                            dr("intSort") = drFilter("intSort")
                            dr("intID") = item
                            dr("strUserName") = DashboardData._gstrUserName
                            dtFilter.Rows.Add(dr)


                        Next
                    Catch ex As Exception

                        Log.UpdateLog(ex.Message, "")
                        ' Passed on, so nothing is saved and the error is shown below.
                        Throw
                    Finally

                    End Try
                    ' Report and filter rows are saved together in one call, and only after all
                    ' filters were copied without error.
                    DashboardData.ReportDatabaseSave(ds, "ALL")


                    ' Exit For below ends the loop straight after this, since forms are now being
                    ' closed and opened while OpenForms is being enumerated.
                    fc.Close()
                    ' The global report name is set to the copy before the new settings form is
                    ' created, and that form's name box is disabled.
                    Reports._gstrReport = strNewReportName
                    DashboardData._gblnSystemReport = True
                    frmReportSetting2 = New ReportSetting
                    frmReportSetting2.Show()
                    frmReportSetting2.TopMost = True
                    frmReportSetting2.txtReportName.Enabled = False

                    Me.Close()
                    Beep()
                    System.Windows.Forms.MessageBox.Show("The '" & txtOriginalReportName.Text & "' Report has been successfully duplicated as '" & _
                                                                            txtNewReportName.Text & "'.", "Duplicate Complete", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                    Exit For

                End If

            Next

        Catch ex As Exception

            ' Any failure lands here, including one passed on from the filter copy; a failure
            ' before the save call leaves the stored data unchanged and the settings form open.
            Log.UpdateLog(ex.Message, "")
            Beep()
            System.Windows.Forms.MessageBox.Show("There was an error duplicating the Report name '" & txtOriginalReportName.Text & "'. " & _
                                                                        ex.Message & vbNewLine & vbNewLine & _
                                                                      "Please correct this error and try again.", "Duplicate Error", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)

        End Try

    End Sub

End Class
