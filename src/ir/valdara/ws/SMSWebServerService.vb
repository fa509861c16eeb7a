Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ir.valdara.ws
    
    ''' <summary>
    ''' A SOAP client for one remote service. Each remote operation has a blocking function, two
    ''' Async overloads, a cached completion callback, a private completion handler and a public
    ''' event, and every call goes through the inherited Invoke or InvokeAsync with the operation
    ''' name and an argument array. The binding attribute supplies the binding name and XML
    ''' namespace used in the messages. Url and UseDefaultCredentials are shadowed so that moving
    ''' from a local address to a remote one can switch default credentials off.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SMS WebServer ServiceBinding", [Namespace]:="http://203.0.113.9/index.php/")>  _
    Public Class SMSWebServerService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One callback per operation. It is created on the first Async call and reused for later
        ''' ones.
        ''' </summary>
        Private COUNT_GETSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for COUNT_SENDSMSAsync. It stays Nothing until that method first
        ''' runs.
        ''' </summary>
        Private COUNT_SENDSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for CREDIT_LINESMSAsync, created on its first call.
        ''' </summary>
        Private CREDIT_LINESMSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for SendSMSAsync, created on its first call.
        ''' </summary>
        Private SendSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for StatusSMSAsync, created on its first call.
        ''' </summary>
        Private StatusSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for Send_GROUP_SMSAsync, created on its first call.
        ''' </summary>
        Private Send_GROUP_SMSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for Send_peertopeerAsync, created on its first call.
        ''' </summary>
        Private Send_peertopeerOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for SMS_GETAsync, created on its first call.
        ''' </summary>
        Private SMS_GETOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for SendSMS_byPORTAsync, created on its first call.
        ''' </summary>
        Private SendSMS_byPORTOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for MessageInfoAsync, created on its first call.
        ''' </summary>
        Private MessageInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has chosen UseDefaultCredentials, or when the first URL is not a
        ''' local one. While it is true, the Url setter leaves the credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Takes the endpoint from application settings and decides whether later address changes
        ''' may switch default credentials off.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs first, so the base Url is still Nothing when the setter on
            ' the next line reads it.
            MyBase.New
            ' This goes through the shadowed Url setter. The base URL is still Nothing at this
            ' point, so the setter never clears credentials on this first assignment.
            Me.Url = My.MySettings.Default.lorlavo_ir_valdara_ws_SMS_WebServer_Service
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This setter marks the choice as explicit, so the flag is reset on the next line.
                ' Swapping the two lines would stop a later move to a remote URL from turning
                ' default credentials off.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' With a remote starting address, the flag is true from here on. Nothing in this
                ' class sets it back to false, so the Url setter never changes credentials for
                ' this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides: code that holds this object as SoapHttpClientProtocol sets the
        ''' base URL directly and skips the credential handling below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Only reads the base value. Reading has no effect on credentials or on the flag.
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old address is local, no explicit choice was
                ' made, and the new address is remote. Example: moving from localhost:8080 to a
                ' remote host with the flag False switches credentials off, while moving to
                ' localhost:9090 keeps them. A new value that is not an absolute URI throws in the
                ' check, before the base Url is touched.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly, because going through
                    ' Me.UseDefaultCredentials would mark the choice explicit. Nothing here turns
                    ' credentials back on if the address later returns to localhost.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is assigned after the check, because the check must read the old
                ' address.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also Shadows, so only calls made through this type record the explicit choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reads the base value. The explicit flag changes only on assignment.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is set before the flag. Any assignment, even one that repeats the
                ' current value, counts as an explicit choice.
                MyBase.UseDefaultCredentials = value
                ' This disables the automatic switch in the Url setter for the rest of this
                ' object's life.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only from OnCOUNT_GETSMSOperationCompleted. The blocking COUNT_GETSMS never
        ''' raises it. Visual Basic backs the event with a hidden field named
        ''' COUNT_GETSMSCompletedEvent, and the handler tests that field.
        ''' </summary>
        Public Event COUNT_GETSMSCompleted As COUNT_GETSMSCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnCOUNT_SENDSMSOperationCompleted, after a COUNT_SENDSMSAsync call
        ''' finishes.
        ''' </summary>
        Public Event COUNT_SENDSMSCompleted As COUNT_SENDSMSCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnCREDIT_LINESMSOperationCompleted, after a CREDIT_LINESMSAsync call
        ''' finishes.
        ''' </summary>
        Public Event CREDIT_LINESMSCompleted As CREDIT_LINESMSCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnSendSMSOperationCompleted, after a SendSMSAsync call finishes.
        ''' </summary>
        Public Event SendSMSCompleted As SendSMSCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnStatusSMSOperationCompleted, after a StatusSMSAsync call finishes.
        ''' </summary>
        Public Event StatusSMSCompleted As StatusSMSCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnSend_GROUP_SMSOperationCompleted, after a Send_GROUP_SMSAsync call
        ''' finishes.
        ''' </summary>
        Public Event Send_GROUP_SMSCompleted As Send_GROUP_SMSCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnSend_peertopeerOperationCompleted, after a Send_peertopeerAsync call
        ''' finishes.
        ''' </summary>
        Public Event Send_peertopeerCompleted As Send_peertopeerCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnSMS_GETOperationCompleted, after an SMS_GETAsync call finishes.
        ''' </summary>
        Public Event SMS_GETCompleted As SMS_GETCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnSendSMS_byPORTOperationCompleted, after a SendSMS_byPORTAsync call
        ''' finishes.
        ''' </summary>
        Public Event SendSMS_byPORTCompleted As SendSMS_byPORTCompletedEventHandler
        
        ''' <summary>
        ''' Raised only by OnMessageInfoOperationCompleted, after a MessageInfoAsync call finishes.
        ''' </summary>
        Public Event MessageInfoCompleted As MessageInfoCompletedEventHandler
        
        ''' <summary>
        ''' The RPC attribute fixes the SOAP action and namespaces. Invoke finds this method by the
        ''' name passed as its first argument, so renaming the function without changing that string
        ''' breaks the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://203.0.113.9/index.php/", RequestNamespace:="http://203.0.113.9/index.php/", ResponseNamespace:="http://203.0.113.9/index.php/")>  _
        Public Function COUNT_GETSMS(ByVal username As String, ByVal password As String, ByVal method As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' The array must list the arguments in the same order as the parameters. The call
            ' blocks the calling thread until the reply arrives. A SOAP fault comes back as a
            ' SoapException, and a transport failure as a WebException.
            Dim results() As Object = Me.Invoke("COUNT_GETSMS", New Object() {username, password, method})
            ' This is the single "return" element of the response. CType leaves a Nothing result
            ' as Nothing rather than turning it into an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the completion event carries no caller state to tell
        ''' calls apart.
        ''' </summary>
        Public Overloads Sub COUNT_GETSMSAsync(ByVal username As String, ByVal password As String, ByVal method As String)
            Me.COUNT_GETSMSAsync(username, password, method, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once, and the result arrives through COUNT_GETSMSCompleted. The userState is
        ''' handed back in the event and is the key CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub COUNT_GETSMSAsync(ByVal username As String, ByVal password As String, ByVal method As String, ByVal userState As Object)
            ' Lazy creation keeps one delegate instance per operation across repeated calls.
            If (Me.COUNT_GETSMSOperationCompleted Is Nothing) Then
                ' Two threads may both see Nothing here and each assign a delegate. Either
                ' delegate targets the same handler on this instance, so the outcome is the same.
                Me.COUNT_GETSMSOperationCompleted = AddressOf Me.OnCOUNT_GETSMSOperationCompleted
            End If
            ' The name must match the blocking function's name and the array must follow its
            ' parameter order, because InvokeAsync uses that function's SOAP attributes to build
            ' the request.
            Me.InvokeAsync("COUNT_GETSMS", New Object() {username, password, method}, Me.COUNT_GETSMSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs through the synchronization context captured when the call started, so a call begun
        ''' on the UI thread completes on the UI thread.
        ''' </summary>
        Private Sub OnCOUNT_GETSMSOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the completion is dropped, including any error.
            If (Not (Me.COUNT_GETSMSCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync hands its callback an
                ' InvokeCompletedEventArgs. Its Results array is the response values, and element
                ' 0 becomes Result.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed on, so handlers must check them before reading
                ' the result.
                RaiseEvent COUNT_GETSMSCompleted(Me, New COUNT_GETSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern as COUNT_GETSMS, but it sends only username and password.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://203.0.113.9/index.php/", RequestNamespace:="http://203.0.113.9/index.php/", ResponseNamespace:="http://203.0.113.9/index.php/")>  _
        Public Function COUNT_SENDSMS(ByVal username As String, ByVal password As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Two values, matching the two parameters in order. The call blocks until the reply
            ' arrives and throws on a fault or a transport error.
            Dim results() As Object = Me.Invoke("COUNT_SENDSMS", New Object() {username, password})
            ' The single "return" element. A missing value comes back as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub COUNT_SENDSMSAsync(ByVal username As String, ByVal password As String)
            Me.COUNT_SENDSMSAsync(username, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once. The reply arrives through COUNT_SENDSMSCompleted along with userState.
        ''' </summary>
        Public Overloads Sub COUNT_SENDSMSAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            ' The delegate is built once and reused by later calls to this operation.
            If (Me.COUNT_SENDSMSOperationCompleted Is Nothing) Then
                Me.COUNT_SENDSMSOperationCompleted = AddressOf Me.OnCOUNT_SENDSMSOperationCompleted
            End If
            ' The operation name and argument order must match COUNT_SENDSMS.
            Me.InvokeAsync("COUNT_SENDSMS", New Object() {username, password}, Me.COUNT_SENDSMSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs through the synchronization context captured when the call started.
        ''' </summary>
        Private Sub OnCOUNT_SENDSMSOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the reply, or any error, is dropped without notice.
            If (Not (Me.COUNT_SENDSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are carried into the event args, whose Result rethrows them.
                RaiseEvent COUNT_SENDSMSCompleted(Me, New COUNT_SENDSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern as COUNT_GETSMS, with sender as the third argument instead of method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://203.0.113.9/index.php/", RequestNamespace:="http://203.0.113.9/index.php/", ResponseNamespace:="http://203.0.113.9/index.php/")>  _
        Public Function CREDIT_LINESMS(ByVal username As String, ByVal password As String, ByVal sender As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Three values in parameter order. sender goes where COUNT_GETSMS puts method.
            Dim results() As Object = Me.Invoke("CREDIT_LINESMS", New Object() {username, password, sender})
            ' Returns the "return" element as a string, or Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CREDIT_LINESMSAsync(ByVal username As String, ByVal password As String, ByVal sender As String)
            ' Passes Nothing as userState.
            Me.CREDIT_LINESMSAsync(username, password, sender, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking variant. The reply comes through CREDIT_LINESMSCompleted.
        ''' </summary>
        Public Overloads Sub CREDIT_LINESMSAsync(ByVal username As String, ByVal password As String, ByVal sender As String, ByVal userState As Object)
            If (Me.CREDIT_LINESMSOperationCompleted Is Nothing) Then
                Me.CREDIT_LINESMSOperationCompleted = AddressOf Me.OnCREDIT_LINESMSOperationCompleted
            End If
            ' The operation name must match CREDIT_LINESMS, and the array order must match its
            ' parameters.
            Me.InvokeAsync("CREDIT_LINESMS", New Object() {username, password, sender}, Me.CREDIT_LINESMSOperationCompleted, userState)
        End Sub
        
        Private Sub OnCREDIT_LINESMSOperationCompleted(ByVal arg As Object)
            ' Skips the work when nobody listens, so failures of unobserved calls are lost.
            If (Not (Me.CREDIT_LINESMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives this client as sender and the wrapped results as e.
                RaiseEvent CREDIT_LINESMSCompleted(Me, New CREDIT_LINESMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The arguments go in the order username, password, reciver, text, sender. Swapping
        ''' reciver and sender still compiles, because all five are strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://203.0.113.9/index.php/", RequestNamespace:="http://203.0.113.9/index.php/", ResponseNamespace:="http://203.0.113.9/index.php/")> _
        Public Function SendSMS(ByVal username As String, ByVal password As String, ByVal reciver As String, ByVal text As String, ByVal sender As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' text is sent exactly as given. No length check, splitting or encoding happens on
            ' this side.
            Dim results() As Object = Me.Invoke("SendSMS", New Object() {username, password, reciver, text, sender})
            ' The service's reply string is returned as is, so its format is for the caller to
            ' read.
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SendSMSAsync(ByVal username As String, ByVal password As String, ByVal reciver As String, ByVal text As String, ByVal sender As String)
            ' Passes Nothing as userState.
            Me.SendSMSAsync(username, password, reciver, text, sender, Nothing)
        End Sub

        Public Overloads Sub SendSMSAsync(ByVal username As String, ByVal password As String, ByVal reciver As String, ByVal text As String, ByVal sender As String, ByVal userState As Object)
            If (Me.SendSMSOperationCompleted Is Nothing) Then
                ' Built on the first SendSMSAsync call and kept for later ones.
                Me.SendSMSOperationCompleted = AddressOf Me.OnSendSMSOperationCompleted
            End If
            ' The array order here must match the blocking SendSMS call above.
            Me.InvokeAsync("SendSMS", New Object() {username, password, reciver, text, sender}, Me.SendSMSOperationCompleted, userState)
        End Sub

        Private Sub OnSendSMSOperationCompleted(ByVal arg As Object)
            ' The completion is dropped when SendSMSCompleted has no handler.
            If (Not (Me.SendSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must check e.Error and e.Cancelled before reading e.Result, or Result
                ' throws.
                RaiseEvent SendSMSCompleted(Me, New SendSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' follow is sent as the third argument, unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://203.0.113.9/index.php/", RequestNamespace:="http://203.0.113.9/index.php/", ResponseNamespace:="http://203.0.113.9/index.php/")> _
        Public Function StatusSMS(ByVal username As String, ByVal password As String, ByVal follow As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Three values. follow takes the third slot.
            Dim results() As Object = Me.Invoke("StatusSMS", New Object() {username, password, follow})
            Return CType(results(0), String)
        End Function

        Public Overloads Sub StatusSMSAsync(ByVal username As String, ByVal password As String, ByVal follow As String)
            ' Passes Nothing as userState.
            Me.StatusSMSAsync(username, password, follow, Nothing)
        End Sub

        Public Overloads Sub StatusSMSAsync(ByVal username As String, ByVal password As String, ByVal follow As String, ByVal userState As Object)
            If (Me.StatusSMSOperationCompleted Is Nothing) Then
                Me.StatusSMSOperationCompleted = AddressOf Me.OnStatusSMSOperationCompleted
            End If
            ' The operation name and array order must match StatusSMS.
            Me.InvokeAsync("StatusSMS", New Object() {username, password, follow}, Me.StatusSMSOperationCompleted, userState)
        End Sub

        Private Sub OnStatusSMSOperationCompleted(ByVal arg As Object)
            ' The hidden backing field is Nothing when no handler is attached.
            If (Not (Me.StatusSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event fires on the context captured when StatusSMSAsync was called.
                RaiseEvent StatusSMSCompleted(Me, New StatusSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' mes_msclass is sent as the sixth argument, after sender.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://203.0.113.9/index.php/", RequestNamespace:="http://203.0.113.9/index.php/", ResponseNamespace:="http://203.0.113.9/index.php/")> _
        Public Function Send_GROUP_SMS(ByVal username As String, ByVal password As String, ByVal reciver As String, ByVal text As String, ByVal sender As String, ByVal mes_msclass As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Six values, with mes_msclass last. Swapping any two of these strings still compiles.
            Dim results() As Object = Me.Invoke("Send_GROUP_SMS", New Object() {username, password, reciver, text, sender, mes_msclass})
            Return CType(results(0), String)
        End Function

        Public Overloads Sub Send_GROUP_SMSAsync(ByVal username As String, ByVal password As String, ByVal reciver As String, ByVal text As String, ByVal sender As String, ByVal mes_msclass As String)
            ' Passes Nothing as userState.
            Me.Send_GROUP_SMSAsync(username, password, reciver, text, sender, mes_msclass, Nothing)
        End Sub

        Public Overloads Sub Send_GROUP_SMSAsync(ByVal username As String, ByVal password As String, ByVal reciver As String, ByVal text As String, ByVal sender As String, ByVal mes_msclass As String, ByVal userState As Object)
            If (Me.Send_GROUP_SMSOperationCompleted Is Nothing) Then
                Me.Send_GROUP_SMSOperationCompleted = AddressOf Me.OnSend_GROUP_SMSOperationCompleted
            End If
            ' The array must list the same six values in the same order as Send_GROUP_SMS.
            Me.InvokeAsync("Send_GROUP_SMS", New Object() {username, password, reciver, text, sender, mes_msclass}, Me.Send_GROUP_SMSOperationCompleted, userState)
        End Sub

        Private Sub OnSend_GROUP_SMSOperationCompleted(ByVal arg As Object)
            ' With no handler, nothing is raised and any error goes unseen.
            If (Not (Me.Send_GROUP_SMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Carries the results, error, cancel state and userState into typed event args.
                RaiseEvent Send_GROUP_SMSCompleted(Me, New Send_GROUP_SMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' reciver_text is sent as one string, and no splitting happens on this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://203.0.113.9/index.php/", RequestNamespace:="http://203.0.113.9/index.php/", ResponseNamespace:="http://203.0.113.9/index.php/")> _
        Public Function Send_peertopeer(ByVal username As String, ByVal password As String, ByVal reciver_text As String, ByVal sender As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Four values: credentials, reciver_text, then sender.
            Dim results() As Object = Me.Invoke("Send_peertopeer", New Object() {username, password, reciver_text, sender})
            Return CType(results(0), String)
        End Function

        Public Overloads Sub Send_peertopeerAsync(ByVal username As String, ByVal password As String, ByVal reciver_text As String, ByVal sender As String)
            ' Passes Nothing as userState.
            Me.Send_peertopeerAsync(username, password, reciver_text, sender, Nothing)
        End Sub

        Public Overloads Sub Send_peertopeerAsync(ByVal username As String, ByVal password As String, ByVal reciver_text As String, ByVal sender As String, ByVal userState As Object)
            If (Me.Send_peertopeerOperationCompleted Is Nothing) Then
                Me.Send_peertopeerOperationCompleted = AddressOf Me.OnSend_peertopeerOperationCompleted
            End If
            ' The operation name and order must match Send_peertopeer.
            Me.InvokeAsync("Send_peertopeer", New Object() {username, password, reciver_text, sender}, Me.Send_peertopeerOperationCompleted, userState)
        End Sub

        Private Sub OnSend_peertopeerOperationCompleted(ByVal arg As Object)
            ' The completion is dropped when Send_peertopeerCompleted has no handler.
            If (Not (Me.Send_peertopeerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read Result only after checking Error and Cancelled.
                RaiseEvent Send_peertopeerCompleted(Me, New Send_peertopeerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same argument layout as COUNT_GETSMS, but a different operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://203.0.113.9/index.php/", RequestNamespace:="http://203.0.113.9/index.php/", ResponseNamespace:="http://203.0.113.9/index.php/")> _
        Public Function SMS_GET(ByVal username As String, ByVal password As String, ByVal method As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' The same three-argument shape as COUNT_GETSMS. Only the operation name sent differs.
            Dim results() As Object = Me.Invoke("SMS_GET", New Object() {username, password, method})
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SMS_GETAsync(ByVal username As String, ByVal password As String, ByVal method As String)
            ' Passes Nothing as userState.
            Me.SMS_GETAsync(username, password, method, Nothing)
        End Sub

        Public Overloads Sub SMS_GETAsync(ByVal username As String, ByVal password As String, ByVal method As String, ByVal userState As Object)
            If (Me.SMS_GETOperationCompleted Is Nothing) Then
                Me.SMS_GETOperationCompleted = AddressOf Me.OnSMS_GETOperationCompleted
            End If
            ' The operation name and array order must match SMS_GET.
            Me.InvokeAsync("SMS_GET", New Object() {username, password, method}, Me.SMS_GETOperationCompleted, userState)
        End Sub

        Private Sub OnSMS_GETOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when SMS_GETCompleted has no handler.
            If (Not (Me.SMS_GETCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises on the context captured when SMS_GETAsync was called.
                RaiseEvent SMS_GETCompleted(Me, New SMS_GETCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' udh goes last, after sender, and is passed through unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://203.0.113.9/index.php/", RequestNamespace:="http://203.0.113.9/index.php/", ResponseNamespace:="http://203.0.113.9/index.php/")> _
        Public Function SendSMS_byPORT(ByVal username As String, ByVal password As String, ByVal reciver As String, ByVal text As String, ByVal sender As String, ByVal udh As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Six values, with udh sixth.
            Dim results() As Object = Me.Invoke("SendSMS_byPORT", New Object() {username, password, reciver, text, sender, udh})
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SendSMS_byPORTAsync(ByVal username As String, ByVal password As String, ByVal reciver As String, ByVal text As String, ByVal sender As String, ByVal udh As String)
            ' Passes Nothing as userState.
            Me.SendSMS_byPORTAsync(username, password, reciver, text, sender, udh, Nothing)
        End Sub

        Public Overloads Sub SendSMS_byPORTAsync(ByVal username As String, ByVal password As String, ByVal reciver As String, ByVal text As String, ByVal sender As String, ByVal udh As String, ByVal userState As Object)
            If (Me.SendSMS_byPORTOperationCompleted Is Nothing) Then
                Me.SendSMS_byPORTOperationCompleted = AddressOf Me.OnSendSMS_byPORTOperationCompleted
            End If
            ' The same six values as SendSMS_byPORT, in the same order.
            Me.InvokeAsync("SendSMS_byPORT", New Object() {username, password, reciver, text, sender, udh}, Me.SendSMS_byPORTOperationCompleted, userState)
        End Sub

        Private Sub OnSendSMS_byPORTOperationCompleted(ByVal arg As Object)
            ' The completion is dropped when no handler is attached.
            If (Not (Me.SendSMS_byPORTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed args let handlers read a String Result without casting.
                RaiseEvent SendSMS_byPORTCompleted(Me, New SendSMS_byPORTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The only operation that is sent without username and password.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://203.0.113.9/index.php/", RequestNamespace:="http://203.0.113.9/index.php/", ResponseNamespace:="http://203.0.113.9/index.php/")> _
        Public Function MessageInfo(ByVal message As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' A one-element array. The message is the only value sent.
            Dim results() As Object = Me.Invoke("MessageInfo", New Object() {message})
            Return CType(results(0), String)
        End Function

        Public Overloads Sub MessageInfoAsync(ByVal message As String)
            ' Passes Nothing as userState.
            Me.MessageInfoAsync(message, Nothing)
        End Sub

        Public Overloads Sub MessageInfoAsync(ByVal message As String, ByVal userState As Object)
            If (Me.MessageInfoOperationCompleted Is Nothing) Then
                Me.MessageInfoOperationCompleted = AddressOf Me.OnMessageInfoOperationCompleted
            End If
            ' The operation name and the single argument must match MessageInfo.
            Me.InvokeAsync("MessageInfo", New Object() {message}, Me.MessageInfoOperationCompleted, userState)
        End Sub

        Private Sub OnMessageInfoOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when MessageInfoCompleted has no handler.
            If (Not (Me.MessageInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives this client as sender.
                RaiseEvent MessageInfoCompleted(Me, New MessageInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Forwards to the base. userState must be the same object that was given to the Async call
        ''' being cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Only forwards to the base. Code holding the object as the base type reaches the same
            ' method directly.
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' True only for a localhost address on port 1024 or above. Any other host, or a lower
        ''' port, counts as remote.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or an empty address returns False before parsing, so an unset URL counts as
            ' remote and does not throw here.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A string that System.Uri cannot parse as an absolute URI throws UriFormatException
            ' here, so both the constructor and the Url setter fail on it.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The host comparison ignores case, so "LOCALHOST" matches, but a numeric loopback
            ' address does not.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every other absolute URI lands here, including a localhost address below port 1024.
            Return false
        End Function
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub COUNT_GETSMSCompletedEventHandler(ByVal sender As Object, ByVal e As COUNT_GETSMSCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class COUNT_GETSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The Results array from InvokeCompletedEventArgs. Only element 0 is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so it can be created only inside this assembly, here by
        ''' OnCOUNT_GETSMSOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base stores the error, cancel flag and userState behind Error, Cancelled and
            ' UserState.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws InvalidOperationException if the call was cancelled, or
                ' TargetInvocationException wrapping Error if it failed, so results is never
                ' indexed in those cases.
                Me.RaiseExceptionIfNecessary
                ' The first response value as a string, or Nothing if the service sent none.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub COUNT_SENDSMSCompletedEventHandler(ByVal sender As Object, ByVal e As COUNT_SENDSMSCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class COUNT_SENDSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The response values of a COUNT_SENDSMS call, with element 0 as the result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Called only from OnCOUNT_SENDSMSOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows a stored error or a cancellation before the array is read.
                Me.RaiseExceptionIfNecessary
                ' Cast to String. Nothing passes through unchanged.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CREDIT_LINESMSCompletedEventHandler(ByVal sender As Object, ByVal e As CREDIT_LINESMSCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CREDIT_LINESMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The response values of a CREDIT_LINESMS call.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Error, Cancelled and UserState come from the base class.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result after a failure throws instead of returning a value.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SendSMSCompletedEventHandler(ByVal sender As Object, ByVal e As SendSMSCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The response values of a SendSMS call.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps a reference to the array from the completed call.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Cancelled calls and failed calls both throw here.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub StatusSMSCompletedEventHandler(ByVal sender As Object, ByVal e As StatusSMSCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class StatusSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The response values of a StatusSMS call.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Guards the read below against cancelled or failed calls.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Send_GROUP_SMSCompletedEventHandler(ByVal sender As Object, ByVal e As Send_GROUP_SMSCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Send_GROUP_SMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The response values of a Send_GROUP_SMS call.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Send_peertopeerCompletedEventHandler(ByVal sender As Object, ByVal e As Send_peertopeerCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Send_peertopeerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The response values of a Send_peertopeer call.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SMS_GETCompletedEventHandler(ByVal sender As Object, ByVal e As SMS_GETCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SMS_GETCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The response values of an SMS_GET call.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SendSMS_byPORTCompletedEventHandler(ByVal sender As Object, ByVal e As SendSMS_byPORTCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendSMS_byPORTCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The response values of a SendSMS_byPORT call.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub MessageInfoCompletedEventHandler(ByVal sender As Object, ByVal e As MessageInfoCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MessageInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The response values of a MessageInfo call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Called only from OnMessageInfoOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' The first response value, cast to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
