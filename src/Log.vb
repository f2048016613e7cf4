' Appends messages to a log file in the application folder, creating the folder if it is missing,
' and echoes each message with a timestamp to the console. The type argument picks the layout. New
' writes a system-information banner, set apart from earlier content by blank lines when the file
' is not empty, and No Date writes the text bare. Text starting with ten # characters gets two
' blank lines before it, and anything else gets the current time as a prefix. SystemInfo builds
' the banner.
Imports System
Imports System.IO

Module Log
    Public Sub UpdateLog(ByVal strMessageToLog As String, Optional ByVal strType As String = "")
        Dim strPath As String
        strPath = My.Application.Info.DirectoryPath & "\iGuide.log"
        If Directory.Exists(My.Application.Info.DirectoryPath) Then
            Console.WriteLine("Folder already exists.")
        Else
            Directory.CreateDirectory(My.Application.Info.DirectoryPath)
        End If
        ' AppendText creates the file when needed, and the Using block closes it even when a write
        ' fails.
        Using w As StreamWriter = File.AppendText(strPath)
            Try
                If strType = "New" Then
                    'Write a blank line and then 
                    If w.BaseStream.Length = 0 Then
                        strMessageToLog = SystemInfo() & strMessageToLog
                    Else
                        strMessageToLog = vbCrLf & vbCrLf & vbCrLf & vbCrLf & SystemInfo() & strMessageToLog
                    End If
                    w.WriteLine(strMessageToLog)
                ElseIf strType = "No Date" Then
                    w.WriteLine(strMessageToLog)
                ElseIf Left(strMessageToLog, 10) = "##########" Then
                    w.WriteLine()
                    w.WriteLine()
                    w.WriteLine(strMessageToLog)

                Else
                    w.WriteLine(System.DateTime.Now.ToString & ":  " & strMessageToLog)
                End If
                ' The console copy always carries a timestamp, even for New and No Date messages,
                ' and for New it includes the whole banner.
                Console.WriteLine(System.DateTime.Now.ToString & ":  " & strMessageToLog)
                ' The clauses below rethrow memory, mutex and thread-start exceptions and swallow
                ' every other write failure. Creating the folder and opening the file sit outside
                ' the Try, so their failures reach the caller.
                w.Flush()


            Catch ex As System.InsufficientMemoryException
                Throw ex
            Catch ex As System.Threading.AbandonedMutexException
                Throw ex
            Catch ex As System.Threading.ThreadStartException
                Throw ex
            Catch ex As System.IO.IOException

            Catch ex As System.IO.InvalidDataException

            Catch ex As System.IO.IsolatedStorage.IsolatedStorageException

            Catch ex As Exception

            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Memory figures are bytes divided by 1024 twice, so 8589934592 bytes shows as 8,192 MB. Any
    ''' failure while reading these values replaces the whole banner with a fixed error text. The
    ''' function has no declared type, so it returns Object.
    ''' </summary>
    Private Function SystemInfo()
        Dim strMessageToLog As String = vbCrLf

        Dim strTime As String = System.DateTime.Now.ToString
        Try
            strMessageToLog = "########## iGuide Started - " & strTime & " ############################################################################################" & vbCrLf & vbCrLf
            strMessageToLog += "Windows User      : " & System.Environment.UserName & vbCrLf

            strMessageToLog += "Machine Name      : " & System.Environment.MachineName & " (Domain: " & System.Windows.Forms.SystemInformation.UserDomainName & ")" & vbCrLf
            strMessageToLog += "Operating System  : " & My.Computer.Info.OSFullName & " (" & My.Computer.Info.OSVersion & ")" & vbCrLf
            strMessageToLog += "Total Memory      : " & CDbl(My.Computer.Info.TotalPhysicalMemory / 1024 / 1024).ToString("#,##0") & " MB RAM (" & CDbl(My.Computer.Info.AvailablePhysicalMemory / 1024 / 1024).ToString("#,##0") & " MB Available)" & vbCrLf
            strMessageToLog += "Total Resolution  : " & My.Computer.Screen.Bounds.Width & " x " & My.Computer.Screen.Bounds.Height & " pixels (" & My.Computer.Screen.WorkingArea.Width & " x " & My.Computer.Screen.WorkingArea.Height & " working pixels)" & vbCrLf
            strMessageToLog += "Terminal Server   : " & System.Windows.Forms.SystemInformation.TerminalServerSession & vbCrLf & vbCrLf
            'Write a blank line and then 
            strMessageToLog += strTime & ":  iGuide Started"
            Return strMessageToLog
        Catch ex As Exception
            Return "Error while reading system information"
        End Try
    End Function
End Module
