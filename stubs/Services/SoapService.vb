' Stand-in for the maker's web services ValidateDashboard (validateDashboardLicense, ForgotPassword)
' and DashboardUploadPanel (UploadDBP, UpdatePanel): one SOAP 1.1 endpoint on 127.0.0.1 that answers
' every path. The licence service always refuses; uploaded panel files are really stored.
Imports System.Net
Imports System.Text
Imports System.Xml.Linq

Public Class SoapService
    Private Const Tempuri As String = "http://tempuri.org/"
    Private ReadOnly _Listener As New HttpListener
    Private ReadOnly _Folder As String

    ''' <summary>Starts listening on http://127.0.0.1:port/; uploads go into folder.</summary>
    Public Sub New(ByVal port As Integer, ByVal folder As String)
        _Folder = folder
        Directory.CreateDirectory(folder)
        _Listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        _Listener.Start()
        Dim worker As New Threading.Thread(AddressOf Listen) With {.IsBackground = True}
        worker.Start()
    End Sub

    Public Sub [Stop]()
        _Listener.Close()
    End Sub

    Private Sub Listen()
        Do While _Listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = _Listener.GetContext()
            Catch ex As Exception
                Exit Do
            End Try
            Dim status As Integer = 200
            Dim reply As String
            Try
                Dim request As XDocument = XDocument.Load(context.Request.InputStream)
                Dim call1 As XElement = request.Root.Elements().First(Function(e) e.Name.LocalName = "Body").Elements().First()
                reply = Answer(call1)
            Catch ex As Exception
                status = 500
                reply = "<soap:Fault><faultcode>soap:Server</faultcode><faultstring>" & System.Security.SecurityElement.Escape(ex.Message) & "</faultstring></soap:Fault>"
            End Try
            Dim bytes As Byte() = Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema""><soap:Body>" & reply & "</soap:Body></soap:Envelope>")
            context.Response.StatusCode = status
            context.Response.ContentType = "text/xml; charset=utf-8"
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        Loop
    End Sub

    Private Function Answer(ByVal call1 As XElement) As String
        Dim arg = Function(name As String) call1.Elements().Where(Function(e) e.Name.LocalName = name).Select(Function(e) e.Value).FirstOrDefault()
        Select Case call1.Name.LocalName
            Case "validateDashboardLicense"
                Dim ds As New DataSet("ServiceCallResult")
                Dim exceptions As DataTable = ds.Tables.Add("Exceptions")
                exceptions.Columns.Add("Message")
                exceptions.Rows.Add("The licence for user '" & arg("UserName") & "' could not be validated: this licence service refuses every request.")
                Return Result("validateDashboardLicense", DataSetXml(ds))
            Case "ForgotPassword"
                Return Result("ForgotPassword", Strings("There was an error: no password can be emailed for user '" & arg("UserName") & "' by this service."))
            Case "UploadDBP"
                Dim fileName As String = Path.GetFileName(arg("FileName"))
                If fileName = "" Then Return Result("UploadDBP", Strings("Error", "No file name was sent."))
                File.WriteAllBytes(Path.Combine(_Folder, fileName), Convert.FromBase64String(arg("dbFile")))
                Return Result("UploadDBP", Strings("Success"))
            Case "UpdatePanel"
                If File.Exists(Path.Combine(_Folder, Path.GetFileName(arg("FileName")))) Then
                    Return Result("UpdatePanel", Strings("Success", "Panel '" & arg("PanelName") & "' updated."))
                End If
                Return Result("UpdatePanel", Strings("Error", "No uploaded file '" & arg("FileName") & "'."))
        End Select
        Throw New InvalidOperationException("Unknown method " & call1.Name.LocalName)
    End Function

    Private Shared Function Result(ByVal method As String, ByVal content As String) As String
        Return "<" & method & "Response xmlns=""" & Tempuri & """><" & method & "Result>" & content & "</" & method & "Result></" & method & "Response>"
    End Function

    Private Shared Function Strings(ByVal ParamArray values As String()) As String
        Return String.Concat(values.Select(Function(v) "<string>" & System.Security.SecurityElement.Escape(v) & "</string>"))
    End Function

    Private Shared Function DataSetXml(ByVal ds As DataSet) As String
        Using schema As New StringWriter, diffgram As New StringWriter
            ds.WriteXmlSchema(schema)
            ds.WriteXml(diffgram, XmlWriteMode.DiffGram)
            ' Inside the response's tempuri.org default namespace the data elements need xmlns="".
            Dim holder As New XElement(XName.Get("holder", Tempuri), XDocument.Parse(schema.ToString()).Root, XDocument.Parse(diffgram.ToString()).Root)
            Dim text As String = holder.ToString(SaveOptions.DisableFormatting)
            Return text.Substring(text.IndexOf(">") + 1, text.LastIndexOf("<") - text.IndexOf(">") - 1)
        End Using
    End Function
End Class
