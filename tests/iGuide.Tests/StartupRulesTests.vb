Imports Microsoft.Win32

Public Class StartupRulesTests
    ''' <summary>
    ''' The key under HKEY_CURRENT_USER where TrialTimeOut keeps its stamped date.
    ''' </summary>
    Private Const TrialKey As String = "SOFTWARE\VB and VBA Program Settings\SDB Trial"

    <Fact>
    Public Sub TrialTimeOut_GivesThirtyOnFirstRunThenCountsDownFromTheStampedDate()
        ' The False argument makes the delete pass quietly when the key does not exist.
        Registry.CurrentUser.DeleteSubKeyTree(TrialKey, False)
        Assert.Equal(30, Demo.TrialTimeOut())
        Using key = Registry.CurrentUser.OpenSubKey(TrialKey, True)
            key.SetValue("DashboardLoad", Now.Date.AddDays(-12))
        End Using
        Assert.Equal(18, Demo.TrialTimeOut())
        Registry.CurrentUser.DeleteSubKeyTree(TrialKey, False)
    End Sub

    <Fact>
    Public Sub UpdateLog_WritesHeaderBareTextAndTimestampedLines()
        ' "New" writes the header line, "No Date" writes the text alone, and no mode prefixes a
        ' timestamp and a colon with two spaces.
        Dim strLog As String = Path.Combine(My.Application.Info.DirectoryPath, "iGuide.log")
        If File.Exists(strLog) Then File.Delete(strLog)
        Log.UpdateLog("", "New")
        Log.UpdateLog("plain text", "No Date")
        Log.UpdateLog("something happened")
        Dim lines As String() = File.ReadAllLines(strLog)
        Assert.StartsWith("########## iGuide Started - ", lines(0))
        Assert.Contains("plain text", lines)
        Assert.Matches("^.+:  something happened$", lines.Last())
        Assert.DoesNotContain(lines, Function(l) l.EndsWith(":  plain text"))
    End Sub
End Class
