' Exports or uploads the panel named in txtPanelName, and both handlers first run the save handler
' so the current settings are stored. Upload asks for confirmation, exports the panel, and sends
' the exported file's bytes to the web service's UploadPanel. It then calls UpdatePanel, but only
' if the upload reported no error. Each handler catches exceptions and passes them to UpdateLog.
Partial Public Class PanelSetting
    Inherits iGuide._base

    Private Sub btnExport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExport.ItemClick
        Try
            Call btnSave_ItemClick(Nothing, Nothing)
            Call ExportPanel(CStr(txtPanelName.EditValue), True)

        Catch ex As Exception
            Call UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub btnUpload_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnUpload.ItemClick
        Dim status() As String
        Try
            Beep()
            Dim result As DialogResult = MessageBox.Show("Do you want to upload the '" & txtPanelName.EditValue & "' panel to iGuide?", "Upload Panel", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If result = System.Windows.Forms.DialogResult.Yes Then

                'DO WORK
                Dim PanelName As String
                Dim FileLocation As String
                Dim PanelUpload As WebService.DashboardPanel

                Call btnSave_ItemClick(Nothing, Nothing)
                PanelName = CStr(txtPanelName.EditValue)
                ' ExportPanel's return value serves as the path that FileBuff reads into the
                ' upload payload.
                FileLocation = ExportPanel(PanelName, False)
                PanelUpload = New WebService.DashboardPanel()
                status = PanelUpload.UploadPanel(PanelName, FileBuff(FileLocation))
                ' A status of "Error" in element 0 carries its message in element 1 and stops the
                ' process before UpdatePanel runs.
                If status(0) = "Error" Then
                    MessageBox.Show(status(1), "Upload Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                'now update
                status = PanelUpload.UpdatePanel(PanelName.Substring(0, PanelName.Length - 4), PanelName)
                If status(0) = "Error" Then
                    MessageBox.Show(status(1), "Upload Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                MessageBox.Show("Panel successfully uploaded to iGuide ", "Successfully Uploaded Panel", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Catch ex As Exception
            Call UpdateLog(ex.Message, "")
        End Try
    End Sub
End Class
