''' <summary>
''' Computes the days left in a 30-day trial from a start date kept in the current user's registry;
''' the first call, or a missing value, stores today's date and reads it back. If the registry
''' cannot be read or written, the start is taken as 31 days ago (result -1). If the day count
''' fails, 30 days are counted as used (result 0).
''' </summary>
Module Demo

    Public Function TrialTimeOut() As Integer
        Dim DashboardLoadDate As Date
        Dim DaysLeft As Short
        Try
            Dim key As Microsoft.Win32.RegistryKey
            key = My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE\VB and VBA Program Settings\SDB Trial", True)
            If key Is Nothing Then
                My.Computer.Registry.CurrentUser.CreateSubKey("SOFTWARE\VB and VBA Program Settings\SDB Trial")
                key = My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE\VB and VBA Program Settings\SDB Trial", True)
                key.SetValue("DashboardLoad", Now.Date)
                DashboardLoadDate = CDate(key.GetValue("DashboardLoad"))
                key.Close()
            Else
                Dim date2 As String = key.GetValue("DashboardLoad")
                If (date2 = Nothing) Then
                    key.SetValue("DashboardLoad", Now.Date)
                    DashboardLoadDate = CDate(key.GetValue("DashboardLoad"))
                Else : DashboardLoadDate = CDate(date2)
                End If
                key.Close()
            End If
        Catch ex As Exception
            DashboardLoadDate = Now.AddDays(-31)
        End Try
        Try
            DaysLeft = DateDiff(DateInterval.Day, DashboardLoadDate, Now)
        Catch ex As Exception
            DaysLeft = 30
        End Try
        ' Worked example: a start date 12 days ago gives 30 - 12 = 18. A stored future date gives
        ' more than 30. A gap too large for the Short DaysLeft throws in the second Try, which
        ' makes the result 0.
        Return 30 - DaysLeft
    End Function

End Module
