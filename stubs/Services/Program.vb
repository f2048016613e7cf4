' Starts the stand-in for the maker's web services: iGuideServices.exe [port] [upload folder].
Module Program
    Sub Main(ByVal args As String())
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8731)
        Dim folder As String = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Uploads"))
        Dim service As New SoapService(port, folder)
        Console.WriteLine("iGuide services stand-in on http://127.0.0.1:" & port & "/, uploads in " & folder)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
