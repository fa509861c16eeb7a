' This is a SOAP client for a web service with two operations: getUserInfo, which returns a
' melmeza record, and ChengPass, which returns a string. Each operation can be called in two ways.
' The blocking call goes through Invoke and casts the first result. The Async call goes through
' InvokeAsync and later raises a typed Completed event from a cached callback. The endpoint comes
' from application settings. Whether default credentials are used depends on two things: whether
' the URL is localhost on a port of 1024 or above, and whether the caller has set
' UseDefaultCredentials. melmeza is the plain string record that the serializer fills from
' getUserInfo's return element.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lorlavo
    
    <System.Web.Services.WebServiceBindingAttribute(Name:="LorlavoWebserverServiceBinding", [Namespace]:="urn:LorlavoWebserverService"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LorlavoWebserverService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the callback for asynchronous getUserInfo calls. It is created on the first Async
        ''' call and reused for later calls, so every completion goes to the same handler.
        ''' </summary>
        Private getUserInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ChengPassOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This flag is False only while default credentials were switched on automatically by the
        ''' constructor for a local URL. The Url setter reads it to decide whether it may switch
        ''' them off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The endpoint is assigned through the shadowed Url setter below, so the setter's
            ' credential check also runs for this first assignment.
            Me.Url = Global.lorlavo.My.MySettings.Default.lorlavo_lorlavo_LorlavoWebserverService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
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
                    ' Writes the base property directly. Going through Me.UseDefaultCredentials
                    ' would set the explicit flag to True, and after that the Url setter would
                    ' never adjust credentials again.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment marks the choice as explicit, even one that repeats the current value,
        ''' and from then on Url changes leave the credentials alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event getUserInfoCompleted As getUserInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event ChengPassCompleted As ChengPassCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:productlist#getProd", RequestNamespace:="urn:productlist", ResponseNamespace:="urn:productlist")>  _
        Public Function getUserInfo(ByVal username As String, ByVal password As String, ByVal cpuid As String) As <System.Xml.Serialization.SoapElementAttribute("return")> melmeza
            ' Sends the three arguments as SOAP RPC parameters in this order. The return value
            ' arrives at index 0 of the results array. Faults and transport errors are raised as
            ' exceptions from Invoke instead of producing a result.
            Dim results() As Object = Me.Invoke("getUserInfo", New Object() {username, password, cpuid})
            Return CType(results(0),melmeza)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getUserInfoAsync(ByVal username As String, ByVal password As String, ByVal cpuid As String)
            ' Passes Nothing as the user state, so the caller has no token of its own for this
            ' call when handling the completion event or calling CancelAsync.
            Me.getUserInfoAsync(username, password, cpuid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getUserInfoAsync(ByVal username As String, ByVal password As String, ByVal cpuid As String, ByVal userState As Object)
            ' The callback is bound on first use only; later calls reuse the same delegate
            ' instance.
            If (Me.getUserInfoOperationCompleted Is Nothing) Then
                Me.getUserInfoOperationCompleted = AddressOf Me.OngetUserInfoOperationCompleted
            End If
            ' Returns without waiting for the reply. The base class calls the callback when the
            ' request finishes, carrying userState along so the caller can match the event to this
            ' call.
            Me.InvokeAsync("getUserInfo", New Object() {username, password, cpuid}, Me.getUserInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OngetUserInfoOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the completion is dropped, including any error or
            ' cancellation.
            If (Not (Me.getUserInfoCompletedEvent) Is Nothing) Then
                ' The base class always passes InvokeCompletedEventArgs here, which carries the
                ' raw results together with the error and cancellation state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors are not thrown here. They travel inside the event arguments and surface
                ' only when the handler reads Result.
                RaiseEvent getUserInfoCompleted(Me, New getUserInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:productlist#getProd", RequestNamespace:="urn:productlist", ResponseNamespace:="urn:productlist")>  _
        Public Function ChengPass(ByVal username As String, ByVal password As String, ByVal newpassword As String, ByVal firstname As String, ByVal lastname As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Sends the five arguments in this exact order. The order must match the service's
            ' parameter list because the call is RPC-style and positional. The reply at index 0 is
            ' cast to String.
            Dim results() As Object = Me.Invoke("ChengPass", New Object() {username, password, newpassword, firstname, lastname})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ChengPassAsync(ByVal username As String, ByVal password As String, ByVal newpassword As String, ByVal firstname As String, ByVal lastname As String)
            ' Passes Nothing as the user state, so this call cannot be told apart from other
            ' ChengPass calls by its state.
            Me.ChengPassAsync(username, password, newpassword, firstname, lastname, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ChengPassAsync(ByVal username As String, ByVal password As String, ByVal newpassword As String, ByVal firstname As String, ByVal lastname As String, ByVal userState As Object)
            ' Binds the completion callback once and reuses it for every asynchronous ChengPass
            ' call.
            If (Me.ChengPassOperationCompleted Is Nothing) Then
                Me.ChengPassOperationCompleted = AddressOf Me.OnChengPassOperationCompleted
            End If
            ' Returns immediately; OnChengPassOperationCompleted runs when the base class finishes
            ' the request.
            Me.InvokeAsync("ChengPass", New Object() {username, password, newpassword, firstname, lastname}, Me.ChengPassOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class's completion data into ChengPassCompletedEventArgs, but only
        ''' when at least one handler is attached.
        ''' </summary>
        Private Sub OnChengPassOperationCompleted(ByVal arg As Object)
            If (Not (Me.ChengPassCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through unchanged, so the handler must check them
                ' before reading Result.
                RaiseEvent ChengPassCompleted(Me, New ChengPassCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base class, which cancels the pending call registered under this
            ' userState. That call's completion event then reports Cancelled as True.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed address,
            ' so a bad URL fails in the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:LorlavoWebserverService")>  _
    Partial Public Class melmeza
        
        ''' <summary>
        ''' Each private field backs the public property whose name drops the Field suffix. The XML
        ''' serializer fills this record through those properties when it reads getUserInfo's return
        ''' element.
        ''' </summary>
        Private useridField As String
        
        Private userfirstnameField As String
        
        Private userlastnameField As String
        
        Private etcodeField As String
        
        Private etnameField As String
        
        Private etsarbargField As String
        
        Private etaddressField As String
        
        Private etraisField As String
        
        Private ettelField As String
        
        Private etfaxField As String
        
        Private ethesabField As String
        
        Private insField As String
        
        Private findField As String
        
        Private baseField As String
        
        Private chpassField As String
        
        Private importField As String
        
        Private smsField As String
        
        Private usersField As String
        
        Private myversionField As String
        
        Private cpuidField As String
        
        Private expdateField As String
        
        Private msgurlField As String
        
        Private webTimeField As String
        
        Private loginField As String
        
        '''<remarks/>
        Public Property userid() As String
            Get
                ' Every property on this record is a plain pass-through with no checks. Any value,
                ' including Nothing, is stored and returned exactly as the serializer or caller
                ' supplied it.
                Return Me.useridField
            End Get
            Set
                Me.useridField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userfirstname() As String
            Get
                Return Me.userfirstnameField
            End Get
            Set
                Me.userfirstnameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userlastname() As String
            Get
                Return Me.userlastnameField
            End Get
            Set
                Me.userlastnameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property etcode() As String
            Get
                Return Me.etcodeField
            End Get
            Set
                Me.etcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property etname() As String
            Get
                Return Me.etnameField
            End Get
            Set
                Me.etnameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property etsarbarg() As String
            Get
                Return Me.etsarbargField
            End Get
            Set
                Me.etsarbargField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property etaddress() As String
            Get
                Return Me.etaddressField
            End Get
            Set
                Me.etaddressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property etrais() As String
            Get
                Return Me.etraisField
            End Get
            Set
                Me.etraisField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ettel() As String
            Get
                Return Me.ettelField
            End Get
            Set
                Me.ettelField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property etfax() As String
            Get
                Return Me.etfaxField
            End Get
            Set
                Me.etfaxField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ethesab() As String
            Get
                Return Me.ethesabField
            End Get
            Set
                Me.ethesabField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ins() As String
            Get
                Return Me.insField
            End Get
            Set
                Me.insField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property find() As String
            Get
                Return Me.findField
            End Get
            Set
                Me.findField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property base() As String
            Get
                Return Me.baseField
            End Get
            Set
                Me.baseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property chpass() As String
            Get
                Return Me.chpassField
            End Get
            Set
                Me.chpassField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property import() As String
            Get
                Return Me.importField
            End Get
            Set
                Me.importField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sms() As String
            Get
                Return Me.smsField
            End Get
            Set
                Me.smsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property users() As String
            Get
                Return Me.usersField
            End Get
            Set
                Me.usersField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property myversion() As String
            Get
                Return Me.myversionField
            End Get
            Set
                Me.myversionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property cpuid() As String
            Get
                Return Me.cpuidField
            End Get
            Set
                Me.cpuidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property expdate() As String
            Get
                Return Me.expdateField
            End Get
            Set
                Me.expdateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property msgurl() As String
            Get
                Return Me.msgurlField
            End Get
            Set
                Me.msgurlField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property webTime() As String
            Get
                Return Me.webTimeField
            End Get
            Set
                Me.webTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property login() As String
            Get
                Return Me.loginField
            End Get
            Set
                Me.loginField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getUserInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw results array from the completed call, left untyped until Result casts its
        ''' first element.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in this assembly creates it, such as
        ''' OngetUserInfoOperationCompleted above.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As melmeza
            Get
                ' Throws before any result is read. If the call failed, it throws
                ' TargetInvocationException wrapping Error; if the call was cancelled, it throws
                ' InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' Index 0 holds the operation's single return value, the same slot the blocking
                ' getUserInfo reads.
                Return CType(Me.results(0),melmeza)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ChengPassCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw results array from the completed ChengPass call, which Result reads later.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array as given; the cast to String happens only when Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Read Error and Cancelled first in a handler, because this line throws for failed
                ' or cancelled calls.
                Me.RaiseExceptionIfNecessary
                ' Returns the service's string reply from index 0, matching what the blocking
                ' ChengPass returns.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub getUserInfoCompletedEventHandler(ByVal sender As Object, ByVal e As getUserInfoCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub ChengPassCompletedEventHandler(ByVal sender As Object, ByVal e As ChengPassCompletedEventArgs)
End Namespace
