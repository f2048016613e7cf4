' Calls a remote SOAP service with two operations that both send a user name and password and
' return a string array: UploadDBP also sends a byte array and a file name, and UpdatePanel also
' sends a panel name and a file name. Each operation has a blocking form that uses Invoke and an
' async form that uses InvokeAsync. In the async form, a lazily created callback turns the
' framework's completion arguments into a typed event-args object and raises UploadDBPCompleted or
' UpdatePanelCompleted. The endpoint is read from application settings when the object is built. A
' private flag, used together with the shadowed Url and UseDefaultCredentials properties, makes
' sure default credentials stay on only for a localhost endpoint unless the caller set them.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace BCDashboardPanel
    
    ''' <summary>
    ''' SoapHttpClientProtocol does the XML serialization and HTTP posting, and the binding
    ''' attribute supplies the binding name and namespace placed in the requests.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="DashboardUploadPanelSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class DashboardUploadPanel
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One delegate per operation, assigned on first use and shared by every later async call
        ''' of that operation.
        ''' </summary>
        Private UploadDBPOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdatePanelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were switched on automatically for a localhost
        ''' endpoint; any explicit assignment sets it to True.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url setter, so the credential check runs during
            ' construction too.
            Me.Url = My.MySettings.Default.iGuide_BCDashboardPanel_DashboardUploadPanel
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Resetting the flag after the property assignment is essential, because that
                ' setter marks the choice as explicit.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are cleared only when the endpoint moves from localhost with
                ' port 1024 or higher to somewhere else and the caller never set them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Uses MyBase so that this automatic change is not recorded as an explicit
                    ' choice.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment made through this class, True or False, blocks automatic changes
                ' from the Url setter from then on.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event UploadDBPCompleted As UploadDBPCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdatePanelCompleted As UpdatePanelCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadDBP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadDBP(ByVal UserName As String, ByVal Password As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal dbFile() As Byte, ByVal FileName As String) As String()
            ' The XmlElement attribute on dbFile makes the byte array travel as base64Binary text
            ' inside the SOAP body, so the request grows by about a third over the raw bytes.
            Dim results() As Object = Me.Invoke("UploadDBP", New Object() {UserName, Password, dbFile, FileName})
            ' The single return value is in element 0 of the response array and is cast to a
            ' string array.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub UploadDBPAsync(ByVal UserName As String, ByVal Password As String, ByVal dbFile() As Byte, ByVal FileName As String)
            Me.UploadDBPAsync(UserName, Password, dbFile, FileName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UploadDBPAsync(ByVal UserName As String, ByVal Password As String, ByVal dbFile() As Byte, ByVal FileName As String, ByVal userState As Object)
            ' Creates the callback only once, so each later UploadDBPAsync call reuses the same
            ' delegate.
            If (Me.UploadDBPOperationCompleted Is Nothing) Then
                Me.UploadDBPOperationCompleted = AddressOf Me.OnUploadDBPOperationCompleted
            End If
            ' Arguments go in the same order as in the blocking call; userState comes back in
            ' UploadDBPCompleted and lets CancelAsync target this request.
            Me.InvokeAsync("UploadDBP", New Object() {UserName, Password, dbFile, FileName}, Me.UploadDBPOperationCompleted, userState)
        End Sub
        
        Private Sub OnUploadDBPOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the hidden event field is Nothing and the completion is
            ' dropped.
            If (Not (Me.UploadDBPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UploadDBPCompleted(Me, New UploadDBPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdatePanel", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdatePanel(ByVal UserName As String, ByVal Password As String, ByVal PanelName As String, ByVal FileName As String) As String()
            ' Sends the four strings in parameter order and waits for the response on the calling
            ' thread.
            Dim results() As Object = Me.Invoke("UpdatePanel", New Object() {UserName, Password, PanelName, FileName})
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdatePanelAsync(ByVal UserName As String, ByVal Password As String, ByVal PanelName As String, ByVal FileName As String)
            ' Passes Nothing as userState, so calls started this way can't be told apart in the
            ' event or cancelled one by one.
            Me.UpdatePanelAsync(UserName, Password, PanelName, FileName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdatePanelAsync(ByVal UserName As String, ByVal Password As String, ByVal PanelName As String, ByVal FileName As String, ByVal userState As Object)
            If (Me.UpdatePanelOperationCompleted Is Nothing) Then
                Me.UpdatePanelOperationCompleted = AddressOf Me.OnUpdatePanelOperationCompleted
            End If
            ' Shares the lazily created UpdatePanel callback and passes userState through
            ' unchanged.
            Me.InvokeAsync("UpdatePanel", New Object() {UserName, Password, PanelName, FileName}, Me.UpdatePanelOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdatePanelOperationCompleted(ByVal arg As Object)
            ' Converts the framework's completion arguments into UpdatePanelCompletedEventArgs
            ' only when a handler is listening.
            If (Not (Me.UpdatePanelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdatePanelCompleted(Me, New UpdatePanelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base class, which cancels the pending call that was started with
            ' this userState.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns False for Nothing or the empty string; otherwise a URL counts as local only for
        ''' host localhost, compared without regard to case, on port 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Throws if the text is not an absolute URI, and that exception reaches callers of the
            ' constructor and the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' For example, localhost on port 5000 counts as local, while localhost on default port
            ' 443 does not.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UploadDBPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the raw results array alongside the error, cancellation and userState values that
        ''' the base class holds.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                ' Throws if the call ended in an error or was cancelled, which keeps handlers from
                ' reading a results array that isn't valid.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdatePanelCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                ' The same guard applies before element 0 is cast to a string array.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub UploadDBPCompletedEventHandler(ByVal sender As Object, ByVal e As UploadDBPCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub UpdatePanelCompletedEventHandler(ByVal sender As Object, ByVal e As UpdatePanelCompletedEventArgs)
End Namespace
