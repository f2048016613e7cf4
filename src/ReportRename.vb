' Renames a saved report from a small dialog. On OK, it looks for the open ReportSetting form and
' rejects the new name if any report already has it. Otherwise it changes the name on the current
' user's report row and on all of that report's filter rows, then saves the data set. Finally it
' reloads the settings form and closes itself. The globals _gblnNewReport, _gstrReport and
' _gblnSystemReport are set around the save and the reload.
Imports System

Public Class ReportRename

    ''' <summary>
    ''' Closes without changing any data.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim dsReport As New DataSet
        Dim dtReports As New DataTable
        Dim dtFilters As New DataTable
        Dim drReport As DataRow = Nothing
        Dim drFilters As DataRow
        Dim intReportFilterCount, intFilterCount, intCount As Integer
        Dim blnDuplicate As Boolean

        drFilters = Nothing
        intFilterCount = 0
        intCount = 0
        blnDuplicate = False

        'Get Report Names
        Dim strNewReportName, strReportNameDatabase As String

        Try

            ' Everything happens inside this loop, so if no ReportSetting form is open, OK does
            ' nothing and shows no message.
            For Each frmMain As Form In My.Application.OpenForms

                If frmMain.Name = "ReportSetting" Then
                    Dim frm As ReportSetting
                    frm = frmMain
                    strNewReportName = txtNewReportName.Text

                    'Check to see if Report Name has Already exist
                    dsReport = ReportDatabaseOpen("ALL")

                    For Each drReport In dsReport.Tables("tblSMReport").Rows
                        strReportNameDatabase = drReport("strReportName")
                        ' Names are compared ignoring case and across every user's reports, so
                        ' "Sales" and "SALES" clash; leaving the name unchanged also counts as a
                        ' duplicate.
                        If strReportNameDatabase.ToLower = strNewReportName.ToLower Then
                            Beep()
                            MsgBox("A Report already exists with this name." & vbCrLf & vbCrLf & _
                                   "Please enter a unique Report Name and try to save it again.", _
                                   vbOKOnly, "Duplicate Report Name")
                            Exit Sub
                        End If
                    Next
                    _gblnNewReport = True

                    ' Single quotes are doubled so names containing apostrophes stay valid in the
                    ' Select filter; only the first matching row is renamed.
                    For Each drReport In dsReport.Tables("tblSMReport").Select("strReportName = '" & Replace(txtOriginalReportName.Text, "'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                        drReport("strReportName") = strNewReportName
                        Exit For
                    Next

                    ' Every filter row of the report is renamed so it still matches its report by
                    ' name.
                    For Each drReport In dsReport.Tables("tblSMReportFilter").Select("strReportName = '" & Replace(txtOriginalReportName.Text, "'", "''") & "' AND strUserName = '" & Replace(_gstrUserName, "'", "''") & "'")
                        drReport("strReportName") = strNewReportName
                    Next

                    ReportDatabaseSave(dsReport, "ALL")
                    _gblnNewReport = False
                    ' Records the new name as the current report before the settings form is
                    ' reloaded.
                    _gstrReport = strNewReportName

                    'Reload filters
                    _gblnSystemReport = True
                    ' The load handler is called directly, with no sender or event arguments.
                    frm.ReportSetting_Load(Nothing, Nothing)

                    'Close form
                    Me.Close()

                    'Show Completion Message
                    Beep()
                    ' The text boxes can still be read after Close, so the message uses both
                    ' names.
                    MessageBox.Show("The '" & txtOriginalReportName.Text & "' Report has been successfully renamed to '" & txtNewReportName.Text & "'.", "Rename Report Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit For

                End If

            Next

        Catch ex As Exception
            UpdateLog(ex.Message, "")
            Beep()
            MessageBox.Show("There was an error renaming the Report name '" & txtOriginalReportName.Text & "'. " & ex.Message & vbCrLf & vbCrLf & _
                            "Please correct this error and try again.", "Rename Report Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
End Class
