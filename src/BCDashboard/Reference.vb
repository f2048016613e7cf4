' Calls a remote SOAP service over HTTP with two operations: validateDashboardLicense sends a user
' name, password, MAC address, a Boolean and a version string and gets back a DataSet, and
' ForgotPassword sends a user name and gets back a string array. Each operation can be called in a
' blocking way through Invoke, or without blocking through InvokeAsync, whose completion callback
' wraps the framework's InvokeCompletedEventArgs in a typed event-args class and raises the
' matching Completed event. The constructor takes the endpoint from application settings. A
' private flag records whether the caller chose UseDefaultCredentials, so that moving Url away
' from a localhost endpoint can turn default credentials back off.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace BCDashboard
    
    ''' <summary>
    ''' The binding attribute names the SOAP binding and XML namespace that the service expects, and
    ''' SoapHttpClientProtocol does the serialization and HTTP transport for every call below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ValidateDashboardSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class ValidateDashboard
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first async call and then reused, so repeated calls share one delegate
        ''' instance.
        ''' </summary>
        Private validateDashboardLicenseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ForgotPasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller assigns UseDefaultCredentials through this class, or when the
        ''' starting endpoint is not a localhost service; while it is False, the Url setter may
        ''' reset default credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below rather than the base
            ' property, so the localhost check there already applies.
            Me.Url = My.MySettings.Default.Dashboard_BCDashboard_ValidateDashboard
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This line must come after the assignment above, because the shadowed
                ' UseDefaultCredentials setter always sets the flag to True; reversing the order
                ' would leave it True and stop Url changes from resetting credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property only when the object is reached through a
        ''' ValidateDashboard reference; code that goes through a SoapHttpClientProtocol reference
        ''' sets the base Url directly and skips this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old URL is a localhost service, the caller
                ' never chose credentials, and the new URL is not localhost; for example, going
                ' from port 8080 on localhost to a remote host clears default credentials.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so that the explicit-choice flag stays
                    ' False.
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
                ' After this runs, Url changes never alter default credentials again.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event validateDashboardLicenseCompleted As validateDashboardLicenseCompletedEventHandler
        
        '''<remarks/>
        Public Event ForgotPasswordCompleted As ForgotPasswordCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/validateDashboardLicense", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function validateDashboardLicense(ByVal UserName As String, ByVal Password As String, ByVal MacAddress As String, ByVal GetPanels As Boolean, ByVal Version As String) As System.Data.DataSet
            ' Invoke serializes the arguments in this order to match the operation's parameters
            ' and returns the response values as an object array.
            Dim results() As Object = Me.Invoke("validateDashboardLicense", New Object() {UserName, Password, MacAddress, GetPanels, Version})
            ' Element 0 holds the operation's single return value, cast to DataSet; with Option
            ' Strict Off, a wrong type fails only at run time here.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub validateDashboardLicenseAsync(ByVal UserName As String, ByVal Password As String, ByVal MacAddress As String, ByVal GetPanels As Boolean, ByVal Version As String)
            Me.validateDashboardLicenseAsync(UserName, Password, MacAddress, GetPanels, Version, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub validateDashboardLicenseAsync(ByVal UserName As String, ByVal Password As String, ByVal MacAddress As String, ByVal GetPanels As Boolean, ByVal Version As String, ByVal userState As Object)
            ' Lazy creation means the callback exists only when an async call is actually made.
            If (Me.validateDashboardLicenseOperationCompleted Is Nothing) Then
                Me.validateDashboardLicenseOperationCompleted = AddressOf Me.OnvalidateDashboardLicenseOperationCompleted
            End If
            ' userState is handed back in the completion event and is also the key that
            ' CancelAsync uses to cancel this call.
            Me.InvokeAsync("validateDashboardLicense", New Object() {UserName, Password, MacAddress, GetPanels, Version}, Me.validateDashboardLicenseOperationCompleted, userState)
        End Sub
        
        Private Sub OnvalidateDashboardLicenseOperationCompleted(ByVal arg As Object)
            ' VB's hidden backing field for the event is Nothing when no handler is attached, and
            ' in that case the completion is dropped without building any event args.
            If (Not (Me.validateDashboardLicenseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged; handlers should
                ' read Result only after checking Error and Cancelled.
                RaiseEvent validateDashboardLicenseCompleted(Me, New validateDashboardLicenseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ForgotPassword", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ForgotPassword(ByVal UserName As String) As String()
            Dim results() As Object = Me.Invoke("ForgotPassword", New Object() {UserName})
            ' The response comes back as a string array; the shown code gives no meaning to its
            ' individual entries.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub ForgotPasswordAsync(ByVal UserName As String)
            Me.ForgotPasswordAsync(UserName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ForgotPasswordAsync(ByVal UserName As String, ByVal userState As Object)
            If (Me.ForgotPasswordOperationCompleted Is Nothing) Then
                Me.ForgotPasswordOperationCompleted = AddressOf Me.OnForgotPasswordOperationCompleted
            End If
            ' Uses the same pattern as the license call: one reused callback, with userState
            ' carried through to ForgotPasswordCompleted.
            Me.InvokeAsync("ForgotPassword", New Object() {UserName}, Me.ForgotPasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnForgotPasswordOperationCompleted(ByVal arg As Object)
            ' Without subscribers the result is discarded, so attach the handler before calling
            ' ForgotPasswordAsync.
            If (Not (Me.ForgotPasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ForgotPasswordCompleted(Me, New ForgotPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels only the pending call that was started with this same userState object.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' A URL counts as local only when its host is localhost, compared without regard to case,
        ''' and its port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A string that is not an absolute URI makes the Uri constructor throw, so this
            ' method, the constructor and the Url setter all raise that exception.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' For example, port 8080 on localhost gives True, but localhost with no port gives
            ' port 80 for http, so it is False.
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
    Public Class validateDashboardLicenseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only the client's completion callback creates these objects.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws when the call failed or was cancelled, so element 0 is read only after a
                ' successful call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ForgotPasswordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub validateDashboardLicenseCompletedEventHandler(ByVal sender As Object, ByVal e As validateDashboardLicenseCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub ForgotPasswordCompletedEventHandler(ByVal sender As Object, ByVal e As ForgotPasswordCompletedEventArgs)
End Namespace
