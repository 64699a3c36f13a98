' Provides a SOAP client for a login web service with four authorization operations, each offered
' as a blocking call and as an event-based asynchronous call, along with the UserAuth record the
' service returns and a typed completion argument class per operation. A blocking call hands its
' parameters to the base Invoke, which sends a wrapped document/literal request and returns the
' deserialized response, whose first element is cast to UserAuth. An asynchronous call lazily
' caches one completion delegate per operation and passes it to InvokeAsync. That delegate wraps
' the outcome in typed event args and raises the matching Completed event. The shadowed Url and
' UseDefaultCredentials properties share a flag, so default credentials that were applied
' automatically for a localhost endpoint are withdrawn when the endpoint moves elsewhere, unless a
' caller set them deliberately.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ProphetLoginService
    
    ''' <summary>
    ''' Each instance holds one endpoint and its credential state. Handlers for a Completed event
    ''' only need to be attached before the response arrives, because the completion delegate checks
    ''' for subscribers at that moment rather than when the Async method is called.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ProphetLoginServiceSoap", [Namespace]:="http://www.login-service.example/saas/")>  _
    Public Class ProphetLoginService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Stays Nothing until the first AuthorizeAsync call, then is reused by every later call,
        ''' so one delegate instance serves all Authorize completions of this proxy.
        ''' </summary>
        Private AuthorizeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazy, reused completion delegate as the Authorize one, but for Authorize2Async.
        ''' </summary>
        Private Authorize2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazy completion delegate for Authorize3Async, created on first use.
        ''' </summary>
        Private Authorize3OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazy completion delegate for AuthorizeMobileAsync, created on first use.
        ''' </summary>
        Private AuthorizeMobileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has chosen the credential setting, or when the configured endpoint is
        ''' not local. While False, the Url setter may switch default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url setter. MyBase.Url is not a localhost address yet, so
            ' the setter only stores the value here.
            Me.Url = Global.ProphetLoginTest.My.MySettings.Default.TestPOD_Logon_ProphetLoginService_ProphetLoginService
            ' A localhost endpoint on a port of 1024 or above gets the current Windows credentials
            ' automatically.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must follow the line above, because the UseDefaultCredentials setter has just
                ' set the flag to True; resetting it marks the credentials as automatic rather
                ' than chosen.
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
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so the flag stays False and a later move
                    ' back to localhost does not re-enable the credentials.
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
                ' Any explicit assignment, even of the current value, stops the Url setter from
                ' changing credentials later.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event AuthorizeCompleted As AuthorizeCompletedEventHandler
        
        '''<remarks/>
        Public Event Authorize2Completed As Authorize2CompletedEventHandler
        
        '''<remarks/>
        Public Event Authorize3Completed As Authorize3CompletedEventHandler
        
        '''<remarks/>
        Public Event AuthorizeMobileCompleted As AuthorizeMobileCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.login-service.example/saas/Authorize", RequestNamespace:="http://www.login-service.example/saas/", ResponseNamespace:="http://www.login-service.example/saas/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Authorize(ByVal UserName As String, ByVal Password As String) As UserAuth
            ' The base class matches array entries to the request elements by position, so the
            ' order must follow this method's parameter list. A SOAP fault or transport error
            ' throws here instead of returning.
            Dim results() As Object = Me.Invoke("Authorize", New Object() {UserName, Password})
            ' Element 0 holds the operation's return value. It is Nothing if the response carries
            ' no result element.
            Return CType(results(0),UserAuth)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AuthorizeAsync(ByVal UserName As String, ByVal Password As String)
            ' Passes Nothing as the state, so handlers cannot tell overlapping Authorize calls
            ' apart, and there is no token to give CancelAsync.
            Me.AuthorizeAsync(UserName, Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AuthorizeAsync(ByVal UserName As String, ByVal Password As String, ByVal userState As Object)
            ' Creates the delegate only on the first call. Every later call reuses it.
            If (Me.AuthorizeOperationCompleted Is Nothing) Then
                Me.AuthorizeOperationCompleted = AddressOf Me.OnAuthorizeOperationCompleted
            End If
            ' Returns at once. The outcome arrives later through OnAuthorizeOperationCompleted.
            Me.InvokeAsync("Authorize", New Object() {UserName, Password}, Me.AuthorizeOperationCompleted, userState)
        End Sub
        
        Private Sub OnAuthorizeOperationCompleted(ByVal arg As Object)
            ' Reads the hidden backing field of the AuthorizeCompleted event. With no subscriber,
            ' the result, including any error, is silently dropped.
            If (Not (Me.AuthorizeCompletedEvent) Is Nothing) Then
                ' The base class always calls this delegate with InvokeCompletedEventArgs. Results
                ' may be empty or Nothing when Error or Cancelled is set.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw results array along without unpacking it, so a failed call only
                ' throws when a handler reads Result.
                RaiseEvent AuthorizeCompleted(Me, New AuthorizeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.login-service.example/saas/Authorize2", RequestNamespace:="http://www.login-service.example/saas/", ResponseNamespace:="http://www.login-service.example/saas/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Authorize2(ByVal UserName As String, ByVal Password As String, ByVal clientVersion As String) As UserAuth
            ' The same pattern as Authorize, with clientVersion sent as the third request element.
            Dim results() As Object = Me.Invoke("Authorize2", New Object() {UserName, Password, clientVersion})
            Return CType(results(0),UserAuth)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Authorize2Async(ByVal UserName As String, ByVal Password As String, ByVal clientVersion As String)
            ' As with the other short overloads, the null state leaves nothing to match in
            ' CancelAsync.
            Me.Authorize2Async(UserName, Password, clientVersion, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Authorize2Async(ByVal UserName As String, ByVal Password As String, ByVal clientVersion As String, ByVal userState As Object)
            If (Me.Authorize2OperationCompleted Is Nothing) Then
                Me.Authorize2OperationCompleted = AddressOf Me.OnAuthorize2OperationCompleted
            End If
            ' Shares the base class's pending-call bookkeeping with every other operation on this
            ' proxy instance.
            Me.InvokeAsync("Authorize2", New Object() {UserName, Password, clientVersion}, Me.Authorize2OperationCompleted, userState)
        End Sub
        
        Private Sub OnAuthorize2OperationCompleted(ByVal arg As Object)
            ' Drops the outcome when no Authorize2Completed handler is attached.
            If (Not (Me.Authorize2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Authorize2Completed(Me, New Authorize2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.login-service.example/saas/Authorize3", RequestNamespace:="http://www.login-service.example/saas/", ResponseNamespace:="http://www.login-service.example/saas/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Authorize3(ByVal UserName As String, ByVal Password As String, ByVal clientVersion As String, ByVal retryCount As Integer) As UserAuth
            ' retryCount travels as an integer element. Its position after clientVersion must
            ' match the method signature.
            Dim results() As Object = Me.Invoke("Authorize3", New Object() {UserName, Password, clientVersion, retryCount})
            Return CType(results(0),UserAuth)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Authorize3Async(ByVal UserName As String, ByVal Password As String, ByVal clientVersion As String, ByVal retryCount As Integer)
            ' Forwards to the full overload with a Nothing userState.
            Me.Authorize3Async(UserName, Password, clientVersion, retryCount, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Authorize3Async(ByVal UserName As String, ByVal Password As String, ByVal clientVersion As String, ByVal retryCount As Integer, ByVal userState As Object)
            If (Me.Authorize3OperationCompleted Is Nothing) Then
                Me.Authorize3OperationCompleted = AddressOf Me.OnAuthorize3OperationCompleted
            End If
            ' The argument array mirrors the synchronous Authorize3 call element for element.
            Me.InvokeAsync("Authorize3", New Object() {UserName, Password, clientVersion, retryCount}, Me.Authorize3OperationCompleted, userState)
        End Sub
        
        Private Sub OnAuthorize3OperationCompleted(ByVal arg As Object)
            ' Without subscribers, nothing reports the Authorize3 outcome.
            If (Not (Me.Authorize3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Authorize3Completed(Me, New Authorize3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.login-service.example/saas/AuthorizeMobile", RequestNamespace:="http://www.login-service.example/saas/", ResponseNamespace:="http://www.login-service.example/saas/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AuthorizeMobile(ByVal UserName As String, ByVal Password As String) As UserAuth
            ' Takes the same two parameters as Authorize but targets the separate AuthorizeMobile
            ' operation.
            Dim results() As Object = Me.Invoke("AuthorizeMobile", New Object() {UserName, Password})
            Return CType(results(0),UserAuth)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AuthorizeMobileAsync(ByVal UserName As String, ByVal Password As String)
            ' Uses a Nothing userState, as the other short overloads do.
            Me.AuthorizeMobileAsync(UserName, Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AuthorizeMobileAsync(ByVal UserName As String, ByVal Password As String, ByVal userState As Object)
            If (Me.AuthorizeMobileOperationCompleted Is Nothing) Then
                Me.AuthorizeMobileOperationCompleted = AddressOf Me.OnAuthorizeMobileOperationCompleted
            End If
            ' The completion delegate for this operation raises only AuthorizeMobileCompleted.
            Me.InvokeAsync("AuthorizeMobile", New Object() {UserName, Password}, Me.AuthorizeMobileOperationCompleted, userState)
        End Sub
        
        Private Sub OnAuthorizeMobileOperationCompleted(ByVal arg As Object)
            ' Drops the result when no handler is attached.
            If (Not (Me.AuthorizeMobileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AuthorizeMobileCompleted(Me, New AuthorizeMobileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Passes the token to the base class, which looks for the pending call registered with
            ' that same state object. Calls started through the short overloads used Nothing as
            ' their state.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether default credentials may be applied automatically. Nothing or an empty
        ''' string counts as not local.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Needs an absolute URI. Any other string makes the Uri constructor throw, which
            ' reaches the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1055.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.login-service.example/saas/")>  _
    Public Class UserAuth
        
        ''' <summary>
        ''' XmlSerializer fills these fields from the response elements through the public
        ''' properties below. An element missing from the response leaves its field at the default:
        ''' Nothing for strings, False for Booleans and 0 for Integers.
        ''' </summary>
        Private authKeyField As String
        
        Private databaseField As String
        
        Private serverField As String
        
        Private idField As String
        
        ''' <summary>
        ''' A missing element and an explicit false look the same, because the field defaults to
        ''' False.
        ''' </summary>
        Private isTempPasswordField As Boolean
        
        Private isActiveAccountField As Boolean
        
        Private acountStatusDescField As String
        
        ''' <summary>
        ''' A plain integer code from the service. This class does not define its values, and 0
        ''' means either that value or an absent element.
        ''' </summary>
        Private userStatusField As Integer
        
        Private prophetEditionField As Integer
        
        Private companyIDField As Integer
        
        '''<remarks/>
        Public Property AuthKey() As String
            Get
                ' These properties are plain pass-throughs with no validation, so callers see
                ' exactly what was deserialized.
                Return Me.authKeyField
            End Get
            Set
                Me.authKeyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Database() As String
            Get
                Return Me.databaseField
            End Get
            Set
                Me.databaseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Server() As String
            Get
                Return Me.serverField
            End Get
            Set
                Me.serverField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsTempPassword() As Boolean
            Get
                Return Me.isTempPasswordField
            End Get
            Set
                Me.isTempPasswordField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsActiveAccount() As Boolean
            Get
                Return Me.isActiveAccountField
            End Get
            Set
                Me.isActiveAccountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AcountStatusDesc() As String
            Get
                ' The property name must match the element name in the response for
                ' deserialization to fill it.
                Return Me.acountStatusDescField
            End Get
            Set
                Me.acountStatusDescField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UserStatus() As Integer
            Get
                ' No mapping to named states happens here. Callers interpret the number
                ' themselves.
                Return Me.userStatusField
            End Get
            Set
                Me.userStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ProphetEdition() As Integer
            Get
                Return Me.prophetEditionField
            End Get
            Set
                Me.prophetEditionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CompanyID() As Integer
            Get
                ' Holds 0 if the service omitted the element.
                Return Me.companyIDField
            End Get
            Set
                Me.companyIDField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AuthorizeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results array from the completed call. Element 0 is the UserAuth when the call
        ''' succeeded.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly, here the proxy's completion delegate, can build
        ''' these args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference as is. It is only unpacked when Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As UserAuth
            Get
                ' AsyncCompletedEventArgs throws here: a TargetInvocationException wrapping Error
                ' when the call failed, or an InvalidOperationException when it was cancelled.
                ' Handlers should check Error and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' Reached only after a successful call, so element 0 is the deserialized return
                ' value, which may still be Nothing.
                Return CType(Me.results(0),UserAuth)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Authorize2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Authorize2 completions use the same results layout as Authorize.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the reference for lazy unpacking in Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As UserAuth
            Get
                ' Rethrows the stored failure or cancellation before any cast is attempted.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),UserAuth)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Authorize3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results from an Authorize3 completion, with the UserAuth at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored unchanged until Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As UserAuth
            Get
                ' Throws on error or cancellation, exactly like the other completion args.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),UserAuth)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AuthorizeMobileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results from an AuthorizeMobile completion. It holds the same UserAuth type as the other
        ''' operations.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array may be Nothing after a failure. Result guards against that by throwing
            ' first.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As UserAuth
            Get
                ' Reading Result after a failed or cancelled call throws instead of returning
                ' Nothing.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to UserAuth, the one return type shared by all four operations.
                Return CType(Me.results(0),UserAuth)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub AuthorizeCompletedEventHandler(ByVal sender As Object, ByVal e As AuthorizeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub Authorize2CompletedEventHandler(ByVal sender As Object, ByVal e As Authorize2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub Authorize3CompletedEventHandler(ByVal sender As Object, ByVal e As Authorize3CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub AuthorizeMobileCompletedEventHandler(ByVal sender As Object, ByVal e As AuthorizeMobileCompletedEventArgs)
    
End Namespace
