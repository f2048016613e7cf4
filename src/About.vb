' Applies the dashboard's shared skin and Windows XP theme settings to the About form when it
' loads.
Imports DevExpress.XtraPivotGrid
Imports DevExpress.LookAndFeel
Imports DevExpress.Data
Public Class About

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LookAndFeel.SkinName = DashboardLoad._gstrSkin
        LookAndFeel.UseWindowsXPTheme = DashboardLoad._gblnXPTheme
    End Sub

End Class
