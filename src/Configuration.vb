''' <summary>
''' What Login learns about the signed-in user: the credentials, the licence key and the fiscal
''' year start, plus the newest version the web service reports.
''' </summary>
Module Configuration
    Public User As String = ""
    Public Password As String = ""
    Public LicenseKey As String = ""
    Public FiscalYearMonth As Integer = 1
    Public FiscalYearDay As Integer = 1
    Public LatestAvailableVersion As Double = 0
    Public DashboardVersions As DataTable
End Module
