' A form that applies the dashboard's shared skin and XP-theme settings on load, and closes itself
' when its button is clicked.
Imports DevExpress.XtraBars

Public Class Progress


    Private Sub Progress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LookAndFeel.SkinName = DashboardLoad._gstrSkin
        Me.LookAndFeel.UseWindowsXPTheme = DashboardLoad._gblnXPTheme
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnButton.Click
        Me.Close()
    End Sub
End Class ' Progress
