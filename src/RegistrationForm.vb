' Shows and updates the license key kept in the dashboard settings table. On load it reads the
' key, asks Registration.CheckLicenseKeyDays for the remaining trial days, and fills the text box
' and label. OK writes the edited key into the current user's settings rows and saves the table
' before closing.
#Region "Imports Clause"
Imports System.Windows.Forms
Imports System.Drawing
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
#End Region

Public Class RegistrationForm
    Private Sub RegistrationForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim dsDB As New DataSet
        Dim dtSM As DataTable
        Dim intDaysLeft As Integer = 0
        Dim strLicenseKey As String = ""

        Try
            dsDB = DashboardData.DashboardDatabaseOpen("tblSMDashboardSetting", "")
            dtSM = dsDB.Tables("tblSMDashboardSetting")

            ' Only the first row is read. With no rows, the key stays empty and is still passed to
            ' the day check.
            For Each drSM In dtSM.Rows
                strLicenseKey = drSM("strLicenseKey").ToString()
                Exit For
            Next
            intDaysLeft = Registration.CheckLicenseKeyDays(strLicenseKey, True)

            txtLicenseKey.Text = strLicenseKey

            lblDaysLeft.Text = "You have " & intDaysLeft & " days left in your trial."
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim dsDB As New DataSet

        dsDB = DashboardData.DashboardDatabaseOpen("tblSMDashboardSetting", "")

        Try
            ' Single quotes in the user name are doubled so the filter expression stays valid. A
            ' key of ten characters or fewer leaves the row unchanged, but the table is still
            ' saved.
            For Each drSM In dsDB.Tables("tblSMDashboardSetting").Select("strUserName = '" & Replace(DashboardData._gstrUserName, "'", "''") & "'")
                If txtLicenseKey.Text.Length > 10 Then
                    drSM("strLicenseKey") = txtLicenseKey.Text
                End If
            Next
            DashboardData.DashboardDatabaseSave(dsDB, "tblSMDashboardSetting")
            Me.Close()
        Catch ex As Exception
            Log.UpdateLog(ex.Message, "")
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
