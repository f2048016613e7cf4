' Dialog that imports a report file under a name, connection and group chosen by the user. On load
' it caches the report database in dsReport. The group dropdown is refilled from that cache,
' sorted by intSort, each time it takes focus. The connection dropdown is reloaded from the
' dashboard connection table each time it opens. OK checks the three inputs, calls
' Reports.ImportReport and acts on the result string it returns, refreshing ReportManager after a
' successful import.
Imports System.Data.SqlClient
Imports iGuide.DashboardData
Imports DevExpress.XtraGrid.Views.Grid
Public Class ReportImport
    ''' <summary>
    ''' Path of the file to import, set by the caller before OK is pressed; it is passed unchanged
    ''' to ImportReport.
    ''' </summary>
    Public strReportFile As String = ""
    Private dsReport As New DataSet
    Private Sub ReportImport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ' Loaded once here; cboGroup_Enter reads tblSMReportGroup from this cache, so if
            ' loading fails the group list cannot be filled and the errors are only logged.
            dsReport = ReportDatabaseOpen("ALL")

        Catch ex As Exception

            UpdateLog(ex.Message, "")

        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Try

            ' The checks run in order: name, then connection, then group; the first empty one
            ' stops the import and takes the focus.
            If txtReportName.Text.Length = 0 Then

                Beep()
                MsgBox("You must enter a Report Name first.", MsgBoxStyle.OkOnly, "Report Name Required")
                txtReportName.Focus()
                Exit Sub

            End If

            If cboConnectionName.Text.Length = 0 Then

                Beep()
                MsgBox("You must select a Connection first.", MsgBoxStyle.OkOnly, "Select Connection")
                cboConnectionName.Focus()
                Exit Sub

            End If

            If cboGroup.Text.Length = 0 Then

                Beep()
                MsgBox("You must select a Report Group first.", MsgBoxStyle.OkOnly, "Select Group")
                cboGroup.Focus()
                Exit Sub

            End If

            Try

                Dim strResult As String = ""

                ' Group and connection are passed as the EditValue of each combo, which is the
                ' selected item.
                strResult = Reports.ImportReport(txtReportName.Text, cboGroup.EditValue, cboConnectionName.EditValue, strReportFile)

                ' Only three result strings are handled; any other value falls through to Me.Close
                ' without a message.
                If strResult = "Imported" Then

                    Beep()
                    MsgBox("The Report was successfully imported.", MsgBoxStyle.OkOnly, "Report Import Successful")

                    ' Reloads the whole report database into ReportManager so that its list shows
                    ' the new report.
                    ReportManager.ds = ReportDatabaseOpen("ALL")
                    ReportManager.RefreshReports()

                ElseIf strResult = "Duplicate" Then

                    Beep()
                    MsgBox("A Report already exists with this name." & vbCrLf & vbCrLf & "Please enter a unique Report Name and try to save it again.", MsgBoxStyle.OkOnly, "Duplicate Report Name")
                    txtReportName.Focus()
                    ' Returns without closing, so the user can change the name and press OK again.
                    Exit Sub

                ElseIf strResult = "Error" Then

                    Beep()
                    MsgBox("There was an error importing the selected report.", MsgBoxStyle.OkOnly, "Report Import Error")
                    txtReportName.Focus()
                    Exit Sub

                End If

                Me.Close()

            Catch ex As Exception

                UpdateLog(ex.Message, "")
                MsgBox("There was an error importing the selected report." & vbCrLf & vbCrLf & ex.Message)

            End Try

        Catch ex As Exception

            UpdateLog(ex.Message, "")

        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()
    End Sub

    Private Sub cboConnectionName_QueryPopUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboConnectionName.QueryPopUp

        Try

            Dim dsConn As New DataSet
            Dim dr As Object

            ' The list is rebuilt on every popup, so connections added elsewhere appear without
            ' reopening the dialog.
            dsConn = DashboardDatabaseOpen("tblSMDashboardConnection", "")
            cboConnectionName.Properties.Items.Clear()

            For Each dr In dsConn.Tables("tblSMDashboardConnection").Rows

                cboConnectionName.Properties.Items.Add(dr("strConnectionName"))

            Next

        Catch ex As Exception

            UpdateLog(ex.Message, "")

        End Try

    End Sub

    Private Sub cboGroup_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGroup.Enter

        Try

            cboGroup.Properties.Items.Clear()
            ' This sorts the DefaultView, but the items come from Select ordered by intSort, which
            ' does not read that view.
            dsReport.Tables("tblSMReportGroup").DefaultView.Sort = "intSort"

            For Each dr As DataRow In dsReport.Tables("tblSMReportGroup").Select("", "intSort")

                cboGroup.Properties.Items.Add(dr("strGroup"))

            Next

        Catch ex As Exception

            UpdateLog(ex.Message, "")

        End Try

    End Sub

End Class
