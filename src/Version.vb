''' <summary>
''' The program's version: the Backup folder's name, the window title and the stamp that
''' Update.UpdateDashboardDatabase writes after its last upgrade step.
''' </summary>
Module Version
    Public Function VersionNumber() As Double
        Return 3.17
    End Function
End Module
