' Measures elapsed milliseconds between StartTimer and StopTimer and returns them as text;
' StartTimer must run first.
Imports System.Diagnostics
Class PanelTimer

    Private oWatch As Stopwatch

    Public Sub StartTimer()
        oWatch = New Stopwatch()
        oWatch.Start()
    End Sub

    Public Function StopTimer() As String
        oWatch.Stop()
        Return oWatch.ElapsedMilliseconds.ToString
    End Function

End Class
