''' <summary>
''' Tells of a newer version (Login sets lblNewVersion) and shows the release notes Login collected,
''' as plain text; Yes and No close it with that DialogResult.
''' </summary>
Public Class VersionNew

    Private Sub VersionNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strNotes As String = DashboardData._gstPreviousRelease & DashboardData._gstrReleaseNotes
        strNotes = System.Text.RegularExpressions.Regex.Replace(strNotes, "<br\s*/?>", vbCrLf, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        strNotes = System.Text.RegularExpressions.Regex.Replace(strNotes, "<style.*?</style>|<[^>]*>", "", System.Text.RegularExpressions.RegexOptions.Singleline)
        txtReleaseNotes.Text = System.Net.WebUtility.HtmlDecode(strNotes)
    End Sub

End Class
