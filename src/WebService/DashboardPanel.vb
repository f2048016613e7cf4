' Wraps the panel upload web service. The constructor points the proxy at the address in
' application settings, and each method sends the configured user and password with its call and
' returns the service's string array unchanged.
Option Explicit On

Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Imports System.Security.Cryptography


Namespace WebService
Friend Class DashboardPanel
    Private _WPnl As BCDashboardPanel.DashboardUploadPanel
    Sub New()
        _WPnl = New BCDashboardPanel.DashboardUploadPanel
        _WPnl.Url = My.MySettings.Default.iGuide_BCDashboardPanel_DashboardUploadPanel
    End Sub
    Public Function UploadPanel(ByVal FileName As String, ByVal Data As Byte()) As String()
        Dim _ErrorList() As String
        _ErrorList = _WPnl.UploadDBP(Configuration.User, Configuration.Password, Data, FileName)
        Return _ErrorList
    End Function

    Public Function UpdatePanel(ByVal PanelName As String, ByVal filename As String) As String()
        Dim _ErrorList() As String
        _ErrorList = _WPnl.UpdatePanel(Configuration.User, Configuration.Password, PanelName, filename)
        Return _ErrorList
    End Function

End Class
End Namespace
