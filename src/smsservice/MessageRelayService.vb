Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace smsservice
    
    ''' <summary>
    ''' This is the SOAP client for the relay service. Each operation has a blocking method, two
    ''' Async overloads, a private completion handler and a public Completed event. The operation
    ''' name string passed to Invoke and InvokeAsync must equal the name of the blocking method,
    ''' because the base class looks up the operation's SOAP settings by that name. Renaming one
    ''' without the other breaks the call at run time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="MessageRelayServiceSoapBinding", [Namespace]:="http://webservice.smsrelay.armaghan.net/")>  _
    Public Class MessageRelayService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation keeps one completion delegate. It is created on the first Async call and
        ''' reused for every later call of that operation.
        ''' </summary>
        Private getUserInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for sendMessageOneToMany. Its eight-argument Async overload sets it
        ''' once to OnsendMessageOneToManyOperationCompleted and then hands it to InvokeAsync on
        ''' that call and on every later one.
        ''' </summary>
        Private sendMessageOneToManyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Stays Nothing until pullReceivedMessagesAsync with a userState runs for the first time.
        ''' The two-argument overload forwards to that one, so a first call through either overload
        ''' creates it.
        ''' </summary>
        Private pullReceivedMessagesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Belongs to getReceivedMessageCount alone. Each operation has its own field and its own
        ''' handler, so a finished count request can raise only getReceivedMessageCountCompleted.
        ''' </summary>
        Private getReceivedMessageCountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Read and written only by the ten-argument sendMessageBinaryUDHOneToManyAsync. The
        ''' delegate is bound to this instance, so completions are reported on the same client
        ''' object that started the call.
        ''' </summary>
        Private sendMessageBinaryUDHOneToManyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves sendMessageBinaryUDHManyToMany, whose Async overload takes the parallel arrays
        ''' plus userState. Nothing in the class ever sets the field back to Nothing, so one
        ''' delegate lasts for the life of the client.
        ''' </summary>
        Private sendMessageBinaryUDHManyToManyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Kept separate from the binary UDH one-to-many field even though both operations take the
        ''' same arguments. That separation is what lets each operation raise its own Completed
        ''' event.
        ''' </summary>
        Private sendMessageUDHOneToManyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback slot for sendMessageBinaryPortManyToMany. It is written once and then read on
        ''' each call of the operation's ten-argument Async overload.
        ''' </summary>
        Private sendMessageBinaryPortManyToManyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback slot for sendMessageManyToMany, the many-to-many send that has no UDH or port
        ''' arrays.
        ''' </summary>
        Private sendMessageManyToManyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the handler for sendMessagePortManyToMany. It is a different field from the binary
        ''' port many-to-many one, so completions of the two operations never reach each other's
        ''' events.
        ''' </summary>
        Private sendMessagePortManyToManyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Handler slot for sendMessagePortOneToMany. Its eleven-argument Async overload fills it
        ''' on first use.
        ''' </summary>
        Private sendMessagePortOneToManyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Handler slot for sendMessageUDHManyToMany. Like the other fields here it is private, so
        ''' only the matching Async overload can set it.
        ''' </summary>
        Private sendMessageUDHManyToManyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for getMessageState, whose only array argument is the list of ids to
        ''' look up.
        ''' </summary>
        Private getMessageStateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for sendMessageBinaryPortOneToMany. It is filled on the first call
        ''' of that operation's Async overload and reused on later calls, as with the other
        ''' operations.
        ''' </summary>
        Private sendMessageBinaryPortOneToManyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is True once a caller has set UseDefaultCredentials through this type, or when the
        ''' endpoint at construction was not local. While it is False, moving Url from a local
        ''' address to a non-local one switches default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base protocol constructor runs first. The SoapVersion, Url and credential values
            ' assigned below therefore replace whatever defaults it set up.
            MyBase.New
            ' Every call from this instance goes out as a SOAP 1.2 envelope unless SoapVersion is
            ' changed after construction.
            Me.SoapVersion = System.Web.Services.Protocols.SoapProtocolVersion.Soap12
            ' The endpoint comes from application settings. It is assigned through the shadowed
            ' Url property, so the local-address rule below applies to the configured value.
            Me.Url = My.MySettings.Default.lorlavo_smsservice_MessageRelayService
            ' Only a localhost address on a port of 1024 or above turns default credentials on by
            ' itself. Any other starting address leaves them at the base default and marks the
            ' choice as fixed, so later Url changes never touch credentials.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, not MyBase, so it turns default
                ' credentials on and also marks the choice as explicit for a moment. Example: a
                ' configured endpoint on localhost port 8080 passes the test above and lands here.
                ' One on localhost port 80, or on any other host, takes the Else branch instead.
                Me.UseDefaultCredentials = true
                ' This must stay after the assignment above. The shadowed UseDefaultCredentials
                ' setter marks the choice as explicit, and this line clears that mark. Without it,
                ' a later move of Url from the local address to a remote one would leave default
                ' credentials switched on.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' With a non-local starting address, later Url changes never switch credentials,
                ' even if Url is moved to localhost.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' This is Shadows, not Overrides. Code that holds this object through a variable typed as
        ''' SoapHttpClientProtocol or another base type sets the base Url directly and skips the
        ''' credential adjustment below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads straight from the base. A value written through a base-typed reference is
                ' seen here too, even though that write skipped the credential check in the setter
                ' below.
                Return MyBase.Url
            End Get
            Set
                ' MyBase.Url is read before the assignment below because it still holds the old
                ' address. Credentials are switched off only when all three hold: the old address
                ' was local, the choice was automatic, and the new address is not local. Example:
                ' going from localhost on port 8080 to any other host turns default credentials
                ' off. Going from localhost:8080 to localhost:9090 leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly rather than the shadowed one, so
                    ' useDefaultCredentialsSetExplicitly stays False and later Url changes are
                    ' still handled automatically.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The If above uses AndAlso, so the new value is parsed by
                ' IsLocalFileSystemWebService only when the old address was local and the choice
                ' was still automatic. In every other case a value reaches the base here without
                ' this type ever parsing it. Every set that gets past the If ends here, whether or
                ' not credentials were changed.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is also Shadows, so only sets made through this type count. Any set, True or False,
        ''' marks the choice as explicit. After that, Url changes never alter UseDefaultCredentials
        ''' again.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Returns the base value. The Url setter can turn that value off without going
                ' through this property's setter, so a caller may read False here without ever
                ' having set it.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Setting the current value again still counts as a choice. Writing True when it
                ' is already True makes all later Url changes leave credentials alone.
                MyBase.UseDefaultCredentials = value
                ' The flag is set after the base value so that it records that a caller chose the
                ' credentials. The constructor relies on clearing it again for the automatic case.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event getUserInfoCompleted As getUserInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event sendMessageOneToManyCompleted As sendMessageOneToManyCompletedEventHandler
        
        '''<remarks/>
        Public Event pullReceivedMessagesCompleted As pullReceivedMessagesCompletedEventHandler
        
        '''<remarks/>
        Public Event getReceivedMessageCountCompleted As getReceivedMessageCountCompletedEventHandler
        
        '''<remarks/>
        Public Event sendMessageBinaryUDHOneToManyCompleted As sendMessageBinaryUDHOneToManyCompletedEventHandler
        
        '''<remarks/>
        Public Event sendMessageBinaryUDHManyToManyCompleted As sendMessageBinaryUDHManyToManyCompletedEventHandler
        
        '''<remarks/>
        Public Event sendMessageUDHOneToManyCompleted As sendMessageUDHOneToManyCompletedEventHandler
        
        '''<remarks/>
        Public Event sendMessageBinaryPortManyToManyCompleted As sendMessageBinaryPortManyToManyCompletedEventHandler
        
        '''<remarks/>
        Public Event sendMessageManyToManyCompleted As sendMessageManyToManyCompletedEventHandler
        
        '''<remarks/>
        Public Event sendMessagePortManyToManyCompleted As sendMessagePortManyToManyCompletedEventHandler
        
        '''<remarks/>
        Public Event sendMessagePortOneToManyCompleted As sendMessagePortOneToManyCompletedEventHandler
        
        '''<remarks/>
        Public Event sendMessageUDHManyToManyCompleted As sendMessageUDHManyToManyCompletedEventHandler
        
        '''<remarks/>
        Public Event getMessageStateCompleted As getMessageStateCompletedEventHandler
        
        '''<remarks/>
        Public Event sendMessageBinaryPortOneToManyCompleted As sendMessageBinaryPortOneToManyCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.smsrelay.armaghan.net/MessageRelay/getUserInfoRequest", RequestNamespace:="http://webservice.smsrelay.armaghan.net/", ResponseNamespace:="http://webservice.smsrelay.armaghan.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getUserInfo(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> userResult
            ' Invoke blocks until the reply arrives. A SOAP fault from the server is thrown as
            ' SoapException, and transport failures surface as exceptions from the underlying web
            ' request. results(0) holds the "return" element unwrapped from the response.
            Dim results() As Object = Me.Invoke("getUserInfo", New Object() {username, password})
            ' CType here is a cast, not a conversion. A reply object of another type throws
            ' InvalidCastException. A reply with no return element leaves Nothing in the slot, and
            ' the function returns Nothing.
            Return CType(results(0),userResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getUserInfoAsync(ByVal username As String, ByVal password As String)
            ' The short overload passes Nothing as userState, so a call started this way has no
            ' state of its own to hand to CancelAsync.
            Me.getUserInfoAsync(username, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getUserInfoAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            ' Assignment happens only when the field is empty, so repeated calls do not create a
            ' new delegate each time.
            If (Me.getUserInfoOperationCompleted Is Nothing) Then
                ' AddressOf binds the delegate to this instance, so the stored delegate always
                ' calls this object's handler. The same delegate serves every later
                ' getUserInfoAsync call, and those calls can only be told apart by their
                ' userState.
                Me.getUserInfoOperationCompleted = AddressOf Me.OngetUserInfoOperationCompleted
            End If
            ' This returns at once. The array order must match the declared parameter order,
            ' because the values are bound to parameters by position, not by name. Completion is
            ' posted through the synchronization context captured when this call starts, so a call
            ' made on a Windows Forms UI thread has its event raised on that thread.
            Me.InvokeAsync("getUserInfo", New Object() {username, password}, Me.getUserInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The signature matches SendOrPostCallback, which passes a single Object. The base class
        ''' puts an InvokeCompletedEventArgs into that parameter when a getUserInfo call ends.
        ''' </summary>
        Private Sub OngetUserInfoOperationCompleted(ByVal arg As Object)
            ' This tests the hidden backing field of the event. With no handler attached, the
            ' outcome of the call is dropped, including any error and any cancellation.
            If (Not (Me.getUserInfoCompletedEvent) Is Nothing) Then
                ' The cast throws InvalidCastException if arg is anything other than
                ' InvokeCompletedEventArgs. It is reached only when at least one handler is
                ' attached.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on as received from the base
                ' class. A handler should check Error and Cancelled before using the reply.
                RaiseEvent getUserInfoCompleted(Me, New getUserInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.smsrelay.armaghan.net/MessageRelay/sendMessageOneToManyRequest", RequestNamespace:="http://webservice.smsrelay.armaghan.net/", ResponseNamespace:="http://webservice.smsrelay.armaghan.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sendMessageOneToMany(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal originator As String, <System.Xml.Serialization.XmlElementAttribute("destination", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal destination() As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal content As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal userSuppliedId As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal userSuppliedIdSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> referenceResult
            ' userSuppliedIdSpecified is marked XmlIgnore, so it is never sent itself. It decides
            ' whether the userSuppliedId element is written. Example: (42, False) sends no id
            ' element, and (42, True) sends 42. Each entry of destination() becomes its own
            ' destination element with no wrapper, and the single content goes to all of them. A
            ' Nothing array writes no destination elements.
            Dim results() As Object = Me.Invoke("sendMessageOneToMany", New Object() {username, password, originator, destination, content, userSuppliedId, userSuppliedIdSpecified})
            ' referenceResult is the reply type of every send operation in this class. The caller
            ' gets the same result type back whichever of the ten send variants was used.
            Return CType(results(0),referenceResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub sendMessageOneToManyAsync(ByVal username As String, ByVal password As String, ByVal originator As String, ByVal destination() As String, ByVal content As String, ByVal userSuppliedId As Long, ByVal userSuppliedIdSpecified As Boolean)
            ' Forwarding Nothing means the Completed event for this call reports UserState as
            ' Nothing. Handlers therefore cannot tell two sends started this way apart by their
            ' state.
            Me.sendMessageOneToManyAsync(username, password, originator, destination, content, userSuppliedId, userSuppliedIdSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sendMessageOneToManyAsync(ByVal username As String, ByVal password As String, ByVal originator As String, ByVal destination() As String, ByVal content As String, ByVal userSuppliedId As Long, ByVal userSuppliedIdSpecified As Boolean, ByVal userState As Object)
            ' The check keeps one delegate per instance for this operation. Without it, each call
            ' would build a fresh delegate, although every one of them would point at the same
            ' handler.
            If (Me.sendMessageOneToManyOperationCompleted Is Nothing) Then
                ' The stored delegate is what InvokeAsync calls back through when the request
                ' ends. It targets this instance's OnsendMessageOneToManyOperationCompleted.
                Me.sendMessageOneToManyOperationCompleted = AddressOf Me.OnsendMessageOneToManyOperationCompleted
            End If
            ' The argument order here must stay the same as in the blocking call above, including
            ' userSuppliedIdSpecified in the last place.
            Me.InvokeAsync("sendMessageOneToMany", New Object() {username, password, originator, destination, content, userSuppliedId, userSuppliedIdSpecified}, Me.sendMessageOneToManyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once for each sendMessageOneToManyAsync call that finishes, fails or is
        ''' cancelled. arg carries the results array, any error, the cancelled flag and the caller's
        ''' state.
        ''' </summary>
        Private Sub OnsendMessageOneToManyOperationCompleted(ByVal arg As Object)
            ' sendMessageOneToManyCompletedEvent is the field that VB creates behind the event.
            ' Testing it first avoids the cast and the event-args allocation when nobody is
            ' listening.
            If (Not (Me.sendMessageOneToManyCompletedEvent) Is Nothing) Then
                ' The cast is safe only because the base class is the sole caller of this handler
                ' through the stored delegate. Any other argument type would throw here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Result property of the new event args is typed referenceResult and re-throws
                ' Error when read. A handler that ignores Error therefore still cannot read a
                ' reply from a failed call.
                RaiseEvent sendMessageOneToManyCompleted(Me, New sendMessageOneToManyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.smsrelay.armaghan.net/MessageRelay/pullReceivedMessagesRequest", RequestNamespace:="http://webservice.smsrelay.armaghan.net/", ResponseNamespace:="http://webservice.smsrelay.armaghan.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function pullReceivedMessages(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> messageResult
            ' This fetches the received messages for the account in one reply. The base class does
            ' not page or retry.
            Dim results() As Object = Me.Invoke("pullReceivedMessages", New Object() {username, password})
            ' messageResult is returned by this operation alone. The cast follows the same rules
            ' as in the other blocking calls, so a missing return element yields Nothing.
            Return CType(results(0),messageResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub pullReceivedMessagesAsync(ByVal username As String, ByVal password As String)
            ' VB picks this overload by argument count. Two arguments land here and forward with
            ' Nothing, so the reply's UserState is Nothing.
            Me.pullReceivedMessagesAsync(username, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub pullReceivedMessagesAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            ' The delegate is created only on the first asynchronous pull. Any later call, with or
            ' without state, reuses it.
            If (Me.pullReceivedMessagesOperationCompleted Is Nothing) Then
                ' Points at OnpullReceivedMessagesOperationCompleted on this instance. A second
                ' client instance keeps its own delegate and raises its own events.
                Me.pullReceivedMessagesOperationCompleted = AddressOf Me.OnpullReceivedMessagesOperationCompleted
            End If
            ' The call returns at once. Any error from the pull, SOAP fault or transport failure
            ' alike, arrives later in the Error property of the event args instead of being thrown
            ' here.
            Me.InvokeAsync("pullReceivedMessages", New Object() {username, password}, Me.pullReceivedMessagesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an asynchronous pull ends. The received messages, if any, are inside
        ''' invokeArgs.Results at index 0.
        ''' </summary>
        Private Sub OnpullReceivedMessagesOperationCompleted(ByVal arg As Object)
            ' With no handler attached to pullReceivedMessagesCompleted, the finished pull is
            ' dropped here. A reply that was fetched is then never seen by the caller.
            If (Not (Me.pullReceivedMessagesCompletedEvent) Is Nothing) Then
                ' Narrows the plain Object handed in by the callback to the completion data type
                ' the base class supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds pullReceivedMessagesCompletedEventArgs from the four values unchanged.
                ' Its Result property returns the messageResult only when Error is unset and
                ' Cancelled is False.
                RaiseEvent pullReceivedMessagesCompleted(Me, New pullReceivedMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.smsrelay.armaghan.net/MessageRelay/getReceivedMessageCountRequest", RequestNamespace:="http://webservice.smsrelay.armaghan.net/", ResponseNamespace:="http://webservice.smsrelay.armaghan.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getReceivedMessageCount(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> countResult
            ' This returns only a count wrapped in countResult. No messages are fetched by this
            ' call.
            Dim results() As Object = Me.Invoke("getReceivedMessageCount", New Object() {username, password})
            ' countResult is unique to this operation. The cast fails with InvalidCastException if
            ' the reply holds any other type.
            Return CType(results(0),countResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getReceivedMessageCountAsync(ByVal username As String, ByVal password As String)
            ' Passes Nothing as state, so this count request cannot be singled out later by a
            ' state object.
            Me.getReceivedMessageCountAsync(username, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getReceivedMessageCountAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            ' Lazy creation, as with each operation. The field stays Nothing on a client that only
            ' ever makes blocking count calls.
            If (Me.getReceivedMessageCountOperationCompleted Is Nothing) Then
                ' Binds the count operation's completion to this object's
                ' OngetReceivedMessageCountOperationCompleted.
                Me.getReceivedMessageCountOperationCompleted = AddressOf Me.OngetReceivedMessageCountOperationCompleted
            End If
            ' The username and password are the only arguments, in that order, matching the
            ' blocking getReceivedMessageCount.
            Me.InvokeAsync("getReceivedMessageCount", New Object() {username, password}, Me.getReceivedMessageCountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion of one count request. It does not run for the blocking
        ''' getReceivedMessageCount, which returns its result directly.
        ''' </summary>
        Private Sub OngetReceivedMessageCountOperationCompleted(ByVal arg As Object)
            ' Skips all work when no getReceivedMessageCountCompleted handler is attached.
            If (Not (Me.getReceivedMessageCountCompletedEvent) Is Nothing) Then
                ' Unwraps the base class's completion data so its four parts can be copied into
                ' the typed event args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args expose Result as countResult. Reading it after a failed or
                ' cancelled call throws instead of returning a value.
                RaiseEvent getReceivedMessageCountCompleted(Me, New getReceivedMessageCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.smsrelay.armaghan.net/MessageRelay/sendMessageBinaryUDHOneToManyRequest", RequestNamespace:="http://webservice.smsrelay.armaghan.net/", ResponseNamespace:="http://webservice.smsrelay.armaghan.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sendMessageBinaryUDHOneToMany(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal originator As String, <System.Xml.Serialization.XmlElementAttribute("destination", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal destination() As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal content As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal udh As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal mClass As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal userSuppliedId As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal userSuppliedIdSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> referenceResult
            ' udh and mClass are sent as the strings given, with no conversion or checking here,
            ' in the same single-originator, many-destination form as sendMessageOneToMany. The
            ' userSuppliedIdSpecified rule is the same: False leaves the id out.
            Dim results() As Object = Me.Invoke("sendMessageBinaryUDHOneToMany", New Object() {username, password, originator, destination, content, udh, mClass, userSuppliedId, userSuppliedIdSpecified})
            ' Returns the referenceResult from index 0 of the reply array. A missing return
            ' element gives Nothing rather than an exception.
            Return CType(results(0),referenceResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub sendMessageBinaryUDHOneToManyAsync(ByVal username As String, ByVal password As String, ByVal originator As String, ByVal destination() As String, ByVal content As String, ByVal udh As String, ByVal mClass As String, ByVal userSuppliedId As Long, ByVal userSuppliedIdSpecified As Boolean)
            ' Ten arguments end here. Nothing is appended as the state before forwarding to the
            ' eleven-parameter form.
            Me.sendMessageBinaryUDHOneToManyAsync(username, password, originator, destination, content, udh, mClass, userSuppliedId, userSuppliedIdSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sendMessageBinaryUDHOneToManyAsync(ByVal username As String, ByVal password As String, ByVal originator As String, ByVal destination() As String, ByVal content As String, ByVal udh As String, ByVal mClass As String, ByVal userSuppliedId As Long, ByVal userSuppliedIdSpecified As Boolean, ByVal userState As Object)
            ' The first asynchronous binary UDH one-to-many send creates the delegate. Every later
            ' one reuses it.
            If (Me.sendMessageBinaryUDHOneToManyOperationCompleted Is Nothing) Then
                ' Links the stored callback to this instance's
                ' OnsendMessageBinaryUDHOneToManyOperationCompleted.
                Me.sendMessageBinaryUDHOneToManyOperationCompleted = AddressOf Me.OnsendMessageBinaryUDHOneToManyOperationCompleted
            End If
            ' The argument array repeats the blocking call's order exactly, ending with
            ' userSuppliedIdSpecified. A reorder would bind values to the wrong elements without
            ' any compile error, since several arguments are strings.
            Me.InvokeAsync("sendMessageBinaryUDHOneToMany", New Object() {username, password, originator, destination, content, udh, mClass, userSuppliedId, userSuppliedIdSpecified}, Me.sendMessageBinaryUDHOneToManyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked once per finished sendMessageBinaryUDHOneToManyAsync call, through the delegate
        ''' stored above.
        ''' </summary>
        Private Sub OnsendMessageBinaryUDHOneToManyOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing field. With no subscriber, the result and any error are
            ' discarded.
            If (Not (Me.sendMessageBinaryUDHOneToManyCompletedEvent) Is Nothing) Then
                ' Turns the Object argument into the completion data supplied by the base class.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies results, error, cancelled flag and state into the typed args. Result
                ' there is a referenceResult guarded by the usual error and cancel checks.
                RaiseEvent sendMessageBinaryUDHOneToManyCompleted(Me, New sendMessageBinaryUDHOneToManyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.smsrelay.armaghan.net/MessageRelay/sendMessageBinaryUDHManyToManyRequest", RequestNamespace:="http://webservice.smsrelay.armaghan.net/", ResponseNamespace:="http://webservice.smsrelay.armaghan.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sendMessageBinaryUDHManyToMany(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String, <System.Xml.Serialization.XmlElementAttribute("originator", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal originator() As String, <System.Xml.Serialization.XmlElementAttribute("destination", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal destination() As String, <System.Xml.Serialization.XmlElementAttribute("content", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal content() As String, <System.Xml.Serialization.XmlElementAttribute("udh", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal udh() As String, <System.Xml.Serialization.XmlElementAttribute("mClass", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal mClass() As String, <System.Xml.Serialization.XmlElementAttribute("userSuppliedId", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal userSuppliedId() As Long) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> referenceResult
            ' Many-to-many takes parallel arrays, each sent as a run of repeated elements in the
            ' order given. The lengths are not compared with one another here. There is no
            ' Specified flag, so every entry of userSuppliedId() is sent. A Nothing array writes
            ' none of its elements.
            Dim results() As Object = Me.Invoke("sendMessageBinaryUDHManyToMany", New Object() {username, password, originator, destination, content, udh, mClass, userSuppliedId})
            ' Casts the reply's first element to referenceResult. A reply of another type throws
            ' InvalidCastException here.
            Return CType(results(0),referenceResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub sendMessageBinaryUDHManyToManyAsync(ByVal username As String, ByVal password As String, ByVal originator() As String, ByVal destination() As String, ByVal content() As String, ByVal udh() As String, ByVal mClass() As String, ByVal userSuppliedId() As Long)
            ' Forwards the eight arguments with Nothing as userState.
            Me.sendMessageBinaryUDHManyToManyAsync(username, password, originator, destination, content, udh, mClass, userSuppliedId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sendMessageBinaryUDHManyToManyAsync(ByVal username As String, ByVal password As String, ByVal originator() As String, ByVal destination() As String, ByVal content() As String, ByVal udh() As String, ByVal mClass() As String, ByVal userSuppliedId() As Long, ByVal userState As Object)
            ' The delegate is made once, on the first asynchronous binary UDH many-to-many send.
            If (Me.sendMessageBinaryUDHManyToManyOperationCompleted Is Nothing) Then
                ' Binds to OnsendMessageBinaryUDHManyToManyOperationCompleted on this instance.
                Me.sendMessageBinaryUDHManyToManyOperationCompleted = AddressOf Me.OnsendMessageBinaryUDHManyToManyOperationCompleted
            End If
            ' The nine-argument order here must match the blocking call above. Swapping udh and
            ' mClass, for example, would send each value under the other element name.
            Me.InvokeAsync("sendMessageBinaryUDHManyToMany", New Object() {username, password, originator, destination, content, udh, mClass, userSuppliedId}, Me.sendMessageBinaryUDHManyToManyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each asynchronous binary UDH many-to-many send that ends, including
        ''' cancelled ones.
        ''' </summary>
        Private Sub OnsendMessageBinaryUDHManyToManyOperationCompleted(ByVal arg As Object)
            ' Nothing is raised unless a handler is attached to
            ' sendMessageBinaryUDHManyToManyCompleted.
            If (Not (Me.sendMessageBinaryUDHManyToManyCompletedEvent) Is Nothing) Then
                ' Casts the callback argument to the base class's completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the four values in the typed args. A handler should test Error and
                ' Cancelled before reading Result.
                RaiseEvent sendMessageBinaryUDHManyToManyCompleted(Me, New sendMessageBinaryUDHManyToManyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.smsrelay.armaghan.net/MessageRelay/sendMessageUDHOneToManyRequest", RequestNamespace:="http://webservice.smsrelay.armaghan.net/", ResponseNamespace:="http://webservice.smsrelay.armaghan.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sendMessageUDHOneToMany(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal originator As String, <System.Xml.Serialization.XmlElementAttribute("destination", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal destination() As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal content As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal udh As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal mClass As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal userSuppliedId As Long, <System.Xml.Serialization.XmlIgnoreAttribute(), System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal userSuppliedIdSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> referenceResult
            ' This is the same as sendMessageBinaryUDHOneToMany except for the operation name.
            ' udh, mClass and the optional id are sent as given.
            Dim results() As Object = Me.Invoke("sendMessageUDHOneToMany", New Object() {username, password, originator, destination, content, udh, mClass, userSuppliedId, userSuppliedIdSpecified})
            ' Same cast rule as the other sends: the first element of the reply must be a
            ' referenceResult or Nothing.
            Return CType(results(0),referenceResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub sendMessageUDHOneToManyAsync(ByVal username As String, ByVal password As String, ByVal originator As String, ByVal destination() As String, ByVal content As String, ByVal udh As String, ByVal mClass As String, ByVal userSuppliedId As Long, ByVal userSuppliedIdSpecified As Boolean)
            ' Appends Nothing as state and forwards all nine send arguments in order.
            Me.sendMessageUDHOneToManyAsync(username, password, originator, destination, content, udh, mClass, userSuppliedId, userSuppliedIdSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sendMessageUDHOneToManyAsync(ByVal username As String, ByVal password As String, ByVal originator As String, ByVal destination() As String, ByVal content As String, ByVal udh As String, ByVal mClass As String, ByVal userSuppliedId As Long, ByVal userSuppliedIdSpecified As Boolean, ByVal userState As Object)
            ' Created on first use and then kept. The field is private, so only this overload sets
            ' it.
            If (Me.sendMessageUDHOneToManyOperationCompleted Is Nothing) Then
                ' Points at this instance's OnsendMessageUDHOneToManyOperationCompleted.
                Me.sendMessageUDHOneToManyOperationCompleted = AddressOf Me.OnsendMessageUDHOneToManyOperationCompleted
            End If
            ' udh and mClass sit sixth and seventh here as in the blocking call. Both are strings,
            ' so a swap in this list would not be caught by the compiler.
            Me.InvokeAsync("sendMessageUDHOneToMany", New Object() {username, password, originator, destination, content, udh, mClass, userSuppliedId, userSuppliedIdSpecified}, Me.sendMessageUDHOneToManyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles the end of one asynchronous UDH one-to-many send.
        ''' </summary>
        Private Sub OnsendMessageUDHOneToManyOperationCompleted(ByVal arg As Object)
            ' An unhandled completion is dropped. Check that a handler is attached before starting
            ' the call if the reference is needed.
            If (Not (Me.sendMessageUDHOneToManyCompletedEvent) Is Nothing) Then
                ' The cast succeeds because the base class supplies InvokeCompletedEventArgs to
                ' every completion delegate it calls.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Result on the typed args is a referenceResult. It throws on error or
                ' cancellation instead of returning.
                RaiseEvent sendMessageUDHOneToManyCompleted(Me, New sendMessageUDHOneToManyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.smsrelay.armaghan.net/MessageRelay/sendMessageBinaryPortManyToManyRequest", RequestNamespace:="http://webservice.smsrelay.armaghan.net/", ResponseNamespace:="http://webservice.smsrelay.armaghan.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sendMessageBinaryPortManyToMany(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String, <System.Xml.Serialization.XmlElementAttribute("originator", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal originator() As String, <System.Xml.Serialization.XmlElementAttribute("destination", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal destination() As String, <System.Xml.Serialization.XmlElementAttribute("content", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal content() As String, <System.Xml.Serialization.XmlElementAttribute("destinationPort", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal destinationPort() As String, <System.Xml.Serialization.XmlElementAttribute("sourcePort", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal sourcePort() As String, <System.Xml.Serialization.XmlElementAttribute("mClass", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal mClass() As String, <System.Xml.Serialization.XmlElementAttribute("userSuppliedId", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal userSuppliedId() As Long) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> referenceResult
            ' Ports travel as strings in their own parallel arrays, destinationPort before
            ' sourcePort. Nothing here converts them to numbers or checks their range.
            Dim results() As Object = Me.Invoke("sendMessageBinaryPortManyToMany", New Object() {username, password, originator, destination, content, destinationPort, sourcePort, mClass, userSuppliedId})
            ' referenceResult is pulled from index 0 as in every send. The other elements of the
            ' reply array are not read.
            Return CType(results(0),referenceResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub sendMessageBinaryPortManyToManyAsync(ByVal username As String, ByVal password As String, ByVal originator() As String, ByVal destination() As String, ByVal content() As String, ByVal destinationPort() As String, ByVal sourcePort() As String, ByVal mClass() As String, ByVal userSuppliedId() As Long)
            ' Nine arguments are forwarded with Nothing added as the tenth, the state.
            Me.sendMessageBinaryPortManyToManyAsync(username, password, originator, destination, content, destinationPort, sourcePort, mClass, userSuppliedId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sendMessageBinaryPortManyToManyAsync(ByVal username As String, ByVal password As String, ByVal originator() As String, ByVal destination() As String, ByVal content() As String, ByVal destinationPort() As String, ByVal sourcePort() As String, ByVal mClass() As String, ByVal userSuppliedId() As Long, ByVal userState As Object)
            ' One delegate is stored for this operation per client instance.
            If (Me.sendMessageBinaryPortManyToManyOperationCompleted Is Nothing) Then
                ' Completion for this operation always goes to
                ' OnsendMessageBinaryPortManyToManyOperationCompleted on the same instance.
                Me.sendMessageBinaryPortManyToManyOperationCompleted = AddressOf Me.OnsendMessageBinaryPortManyToManyOperationCompleted
            End If
            ' The argument order must match the blocking call above. destinationPort and
            ' sourcePort are both string arrays, so swapping them would not cause a compile error.
            Me.InvokeAsync("sendMessageBinaryPortManyToMany", New Object() {username, password, originator, destination, content, destinationPort, sourcePort, mClass, userSuppliedId}, Me.sendMessageBinaryPortManyToManyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once per completed asynchronous binary port many-to-many send.
        ''' </summary>
        Private Sub OnsendMessageBinaryPortManyToManyOperationCompleted(ByVal arg As Object)
            ' The event field is Nothing until something subscribes. Until then, completions stop
            ' here.
            If (Not (Me.sendMessageBinaryPortManyToManyCompletedEvent) Is Nothing) Then
                ' Unpacks the completion data handed over as a plain Object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the reply, error, cancel flag and state on as received. Result then
                ' yields referenceResult only for a successful call.
                RaiseEvent sendMessageBinaryPortManyToManyCompleted(Me, New sendMessageBinaryPortManyToManyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.smsrelay.armaghan.net/MessageRelay/sendMessageManyToManyRequest", RequestNamespace:="http://webservice.smsrelay.armaghan.net/", ResponseNamespace:="http://webservice.smsrelay.armaghan.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sendMessageManyToMany(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String, <System.Xml.Serialization.XmlElementAttribute("originator", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal originator() As String, <System.Xml.Serialization.XmlElementAttribute("destination", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal destination() As String, <System.Xml.Serialization.XmlElementAttribute("content", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal content() As String, <System.Xml.Serialization.XmlElementAttribute("userSuppliedId", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal userSuppliedId() As Long) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> referenceResult
            ' This is the plainest many-to-many form: one originator, destination, content and id
            ' per message, taken from the same index of each array.
            Dim results() As Object = Me.Invoke("sendMessageManyToMany", New Object() {username, password, originator, destination, content, userSuppliedId})
            ' Returns the single referenceResult for the whole batch of messages, not one result
            ' per array entry.
            Return CType(results(0),referenceResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub sendMessageManyToManyAsync(ByVal username As String, ByVal password As String, ByVal originator() As String, ByVal destination() As String, ByVal content() As String, ByVal userSuppliedId() As Long)
            ' Six send arguments are forwarded with Nothing as the state.
            Me.sendMessageManyToManyAsync(username, password, originator, destination, content, userSuppliedId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sendMessageManyToManyAsync(ByVal username As String, ByVal password As String, ByVal originator() As String, ByVal destination() As String, ByVal content() As String, ByVal userSuppliedId() As Long, ByVal userState As Object)
            ' The delegate is created lazily, exactly as for the other operations.
            If (Me.sendMessageManyToManyOperationCompleted Is Nothing) Then
                ' Bound to OnsendMessageManyToManyOperationCompleted on this instance.
                Me.sendMessageManyToManyOperationCompleted = AddressOf Me.OnsendMessageManyToManyOperationCompleted
            End If
            ' The four per-message arrays keep the order originator, destination, content,
            ' userSuppliedId. Two of them are string arrays, so the compiler cannot catch an
            ' originator and destination swap.
            Me.InvokeAsync("sendMessageManyToMany", New Object() {username, password, originator, destination, content, userSuppliedId}, Me.sendMessageManyToManyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an asynchronous plain many-to-many send ends, whatever the outcome.
        ''' </summary>
        Private Sub OnsendMessageManyToManyOperationCompleted(ByVal arg As Object)
            ' The finished send is only reported if sendMessageManyToManyCompleted has a handler.
            If (Not (Me.sendMessageManyToManyCompletedEvent) Is Nothing) Then
                ' Narrows the callback argument to the base completion data type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry one referenceResult for the batch, behind the same error
                ' and cancel guard.
                RaiseEvent sendMessageManyToManyCompleted(Me, New sendMessageManyToManyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.smsrelay.armaghan.net/MessageRelay/sendMessagePortManyToManyRequest", RequestNamespace:="http://webservice.smsrelay.armaghan.net/", ResponseNamespace:="http://webservice.smsrelay.armaghan.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sendMessagePortManyToMany(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String, <System.Xml.Serialization.XmlElementAttribute("originator", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal originator() As String, <System.Xml.Serialization.XmlElementAttribute("destination", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal destination() As String, <System.Xml.Serialization.XmlElementAttribute("content", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal content() As String, <System.Xml.Serialization.XmlElementAttribute("destinationPort", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal destinationPort() As String, <System.Xml.Serialization.XmlElementAttribute("sourcePort", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal sourcePort() As String, <System.Xml.Serialization.XmlElementAttribute("mClass", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal mClass() As String, <System.Xml.Serialization.XmlElementAttribute("userSuppliedId", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal userSuppliedId() As Long) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> referenceResult
            ' The layout is the same as sendMessageBinaryPortManyToMany under another operation
            ' name. Port values are passed as strings without checks.
            Dim results() As Object = Me.Invoke("sendMessagePortManyToMany", New Object() {username, password, originator, destination, content, destinationPort, sourcePort, mClass, userSuppliedId})
            ' A referenceResult cast, with the same outcomes as in the other sends for a wrong
            ' type or a missing element.
            Return CType(results(0),referenceResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub sendMessagePortManyToManyAsync(ByVal username As String, ByVal password As String, ByVal originator() As String, ByVal destination() As String, ByVal content() As String, ByVal destinationPort() As String, ByVal sourcePort() As String, ByVal mClass() As String, ByVal userSuppliedId() As Long)
            ' Forwards the nine arguments and Nothing as state.
            Me.sendMessagePortManyToManyAsync(username, password, originator, destination, content, destinationPort, sourcePort, mClass, userSuppliedId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sendMessagePortManyToManyAsync(ByVal username As String, ByVal password As String, ByVal originator() As String, ByVal destination() As String, ByVal content() As String, ByVal destinationPort() As String, ByVal sourcePort() As String, ByVal mClass() As String, ByVal userSuppliedId() As Long, ByVal userState As Object)
            ' Only the first asynchronous call of this operation creates the delegate.
            If (Me.sendMessagePortManyToManyOperationCompleted Is Nothing) Then
                ' Points at this instance's OnsendMessagePortManyToManyOperationCompleted.
                Me.sendMessagePortManyToManyOperationCompleted = AddressOf Me.OnsendMessagePortManyToManyOperationCompleted
            End If
            ' Argument order follows the blocking sendMessagePortManyToMany. destinationPort comes
            ' before sourcePort.
            Me.InvokeAsync("sendMessagePortManyToMany", New Object() {username, password, originator, destination, content, destinationPort, sourcePort, mClass, userSuppliedId}, Me.sendMessagePortManyToManyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives each completed asynchronous port many-to-many send.
        ''' </summary>
        Private Sub OnsendMessagePortManyToManyOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event args are built and the outcome is lost.
            If (Not (Me.sendMessagePortManyToManyCompletedEvent) Is Nothing) Then
                ' The Object parameter is cast to the completion data the base class supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Result on these args throws if the send failed or was cancelled. Otherwise it
                ' returns the referenceResult.
                RaiseEvent sendMessagePortManyToManyCompleted(Me, New sendMessagePortManyToManyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.smsrelay.armaghan.net/MessageRelay/sendMessagePortOneToManyRequest", RequestNamespace:="http://webservice.smsrelay.armaghan.net/", ResponseNamespace:="http://webservice.smsrelay.armaghan.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sendMessagePortOneToMany(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal originator As String, <System.Xml.Serialization.XmlElementAttribute("destination", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal destination() As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal content As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal destinationPort As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal sourcePort As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal mClass As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal userSuppliedId As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal userSuppliedIdSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> referenceResult
            ' One content goes to every destination with a single destinationPort and sourcePort
            ' pair. userSuppliedIdSpecified False leaves the id out of the request.
            Dim results() As Object = Me.Invoke("sendMessagePortOneToMany", New Object() {username, password, originator, destination, content, destinationPort, sourcePort, mClass, userSuppliedId, userSuppliedIdSpecified})
            ' Reads the referenceResult from the first element of the reply, as every send in this
            ' class does.
            Return CType(results(0),referenceResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub sendMessagePortOneToManyAsync(ByVal username As String, ByVal password As String, ByVal originator As String, ByVal destination() As String, ByVal content As String, ByVal destinationPort As String, ByVal sourcePort As String, ByVal mClass As String, ByVal userSuppliedId As Long, ByVal userSuppliedIdSpecified As Boolean)
            ' Forwards ten arguments with Nothing appended as userState.
            Me.sendMessagePortOneToManyAsync(username, password, originator, destination, content, destinationPort, sourcePort, mClass, userSuppliedId, userSuppliedIdSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sendMessagePortOneToManyAsync(ByVal username As String, ByVal password As String, ByVal originator As String, ByVal destination() As String, ByVal content As String, ByVal destinationPort As String, ByVal sourcePort As String, ByVal mClass As String, ByVal userSuppliedId As Long, ByVal userSuppliedIdSpecified As Boolean, ByVal userState As Object)
            ' Set once per client and reused by every later asynchronous port one-to-many send.
            If (Me.sendMessagePortOneToManyOperationCompleted Is Nothing) Then
                ' Binds the stored callback to OnsendMessagePortOneToManyOperationCompleted.
                Me.sendMessagePortOneToManyOperationCompleted = AddressOf Me.OnsendMessagePortOneToManyOperationCompleted
            End If
            ' destinationPort and sourcePort are both plain strings, so the compiler cannot catch
            ' a swap in this argument list.
            Me.InvokeAsync("sendMessagePortOneToMany", New Object() {username, password, originator, destination, content, destinationPort, sourcePort, mClass, userSuppliedId, userSuppliedIdSpecified}, Me.sendMessagePortOneToManyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once for each finished sendMessagePortOneToManyAsync call.
        ''' </summary>
        Private Sub OnsendMessagePortOneToManyOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing field and does nothing when it is empty.
            If (Not (Me.sendMessagePortOneToManyCompletedEvent) Is Nothing) Then
                ' Unwraps the completion data passed in as Object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args copy the four values unchanged. Result is a referenceResult
                ' guarded by the error and cancel checks.
                RaiseEvent sendMessagePortOneToManyCompleted(Me, New sendMessagePortOneToManyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.smsrelay.armaghan.net/MessageRelay/sendMessageUDHManyToManyRequest", RequestNamespace:="http://webservice.smsrelay.armaghan.net/", ResponseNamespace:="http://webservice.smsrelay.armaghan.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sendMessageUDHManyToMany(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String, <System.Xml.Serialization.XmlElementAttribute("originator", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal originator() As String, <System.Xml.Serialization.XmlElementAttribute("destination", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal destination() As String, <System.Xml.Serialization.XmlElementAttribute("content", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal content() As String, <System.Xml.Serialization.XmlElementAttribute("udh", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal udh() As String, <System.Xml.Serialization.XmlElementAttribute("mClass", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal mClass() As String, <System.Xml.Serialization.XmlElementAttribute("userSuppliedId", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal userSuppliedId() As Long) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> referenceResult
            ' The layout is the same as sendMessageBinaryUDHManyToMany, under a separate operation
            ' name.
            Dim results() As Object = Me.Invoke("sendMessageUDHManyToMany", New Object() {username, password, originator, destination, content, udh, mClass, userSuppliedId})
            ' Returns index 0 of the reply as a referenceResult.
            Return CType(results(0),referenceResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub sendMessageUDHManyToManyAsync(ByVal username As String, ByVal password As String, ByVal originator() As String, ByVal destination() As String, ByVal content() As String, ByVal udh() As String, ByVal mClass() As String, ByVal userSuppliedId() As Long)
            ' Appends Nothing as state to the eight send arguments.
            Me.sendMessageUDHManyToManyAsync(username, password, originator, destination, content, udh, mClass, userSuppliedId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sendMessageUDHManyToManyAsync(ByVal username As String, ByVal password As String, ByVal originator() As String, ByVal destination() As String, ByVal content() As String, ByVal udh() As String, ByVal mClass() As String, ByVal userSuppliedId() As Long, ByVal userState As Object)
            ' The delegate for this operation is created on the first asynchronous call only.
            If (Me.sendMessageUDHManyToManyOperationCompleted Is Nothing) Then
                ' Bound to this instance's OnsendMessageUDHManyToManyOperationCompleted.
                Me.sendMessageUDHManyToManyOperationCompleted = AddressOf Me.OnsendMessageUDHManyToManyOperationCompleted
            End If
            ' The array order must match sendMessageUDHManyToMany: originator, destination,
            ' content, udh, mClass and userSuppliedId after the two credentials.
            Me.InvokeAsync("sendMessageUDHManyToMany", New Object() {username, password, originator, destination, content, udh, mClass, userSuppliedId}, Me.sendMessageUDHManyToManyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an asynchronous UDH many-to-many send ends.
        ''' </summary>
        Private Sub OnsendMessageUDHManyToManyOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, nothing is raised and the result is discarded.
            If (Not (Me.sendMessageUDHManyToManyCompletedEvent) Is Nothing) Then
                ' Casts the callback's Object argument to the base class's completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Result on the typed args returns the referenceResult only for a call with no
                ' error and no cancellation.
                RaiseEvent sendMessageUDHManyToManyCompleted(Me, New sendMessageUDHManyToManyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.smsrelay.armaghan.net/MessageRelay/getMessageStateRequest", RequestNamespace:="http://webservice.smsrelay.armaghan.net/", ResponseNamespace:="http://webservice.smsrelay.armaghan.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMessageState(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String, <System.Xml.Serialization.XmlElementAttribute("id", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal id() As Long) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> messageStateResult
            ' One request looks up the states of several messages. Each id is written as its own
            ' id element. An empty or Nothing array sends no ids.
            Dim results() As Object = Me.Invoke("getMessageState", New Object() {username, password, id})
            ' messageStateResult is returned only by this operation. One result covers all the ids
            ' that were sent.
            Return CType(results(0),messageStateResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getMessageStateAsync(ByVal username As String, ByVal password As String, ByVal id() As Long)
            ' Forwards the id array unchanged and adds Nothing as state.
            Me.getMessageStateAsync(username, password, id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getMessageStateAsync(ByVal username As String, ByVal password As String, ByVal id() As Long, ByVal userState As Object)
            ' Lazy one-time creation of the getMessageState completion delegate.
            If (Me.getMessageStateOperationCompleted Is Nothing) Then
                ' Points at OngetMessageStateOperationCompleted on this instance.
                Me.getMessageStateOperationCompleted = AddressOf Me.OngetMessageStateOperationCompleted
            End If
            ' The id array is passed by reference inside the argument array. Changing its entries
            ' before the request is written could change what is sent.
            Me.InvokeAsync("getMessageState", New Object() {username, password, id}, Me.getMessageStateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles the end of each asynchronous state lookup.
        ''' </summary>
        Private Sub OngetMessageStateOperationCompleted(ByVal arg As Object)
            ' The lookup result is dropped when getMessageStateCompleted has no handler.
            If (Not (Me.getMessageStateCompletedEvent) Is Nothing) Then
                ' The cast relies on the base class always passing InvokeCompletedEventArgs here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args expose the messageStateResult through Result, which throws if the
                ' lookup failed or was cancelled.
                RaiseEvent getMessageStateCompleted(Me, New getMessageStateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://webservice.smsrelay.armaghan.net/MessageRelay/sendMessageBinaryPortOneToManyRequest", RequestNamespace:="http://webservice.smsrelay.armaghan.net/", ResponseNamespace:="http://webservice.smsrelay.armaghan.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sendMessageBinaryPortOneToMany(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal originator As String, <System.Xml.Serialization.XmlElementAttribute("destination", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal destination() As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal content As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal destinationPort As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal sourcePort As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal mClass As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal userSuppliedId As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal userSuppliedIdSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> referenceResult
            ' The layout is the same as sendMessagePortOneToMany, including the optional id, under
            ' a separate operation name.
            Dim results() As Object = Me.Invoke("sendMessageBinaryPortOneToMany", New Object() {username, password, originator, destination, content, destinationPort, sourcePort, mClass, userSuppliedId, userSuppliedIdSpecified})
            ' Casts index 0 of the reply to referenceResult. A missing return element yields
            ' Nothing.
            Return CType(results(0),referenceResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub sendMessageBinaryPortOneToManyAsync(ByVal username As String, ByVal password As String, ByVal originator As String, ByVal destination() As String, ByVal content As String, ByVal destinationPort As String, ByVal sourcePort As String, ByVal mClass As String, ByVal userSuppliedId As Long, ByVal userSuppliedIdSpecified As Boolean)
            ' Forwards the ten arguments with Nothing added as the state.
            Me.sendMessageBinaryPortOneToManyAsync(username, password, originator, destination, content, destinationPort, sourcePort, mClass, userSuppliedId, userSuppliedIdSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sendMessageBinaryPortOneToManyAsync(ByVal username As String, ByVal password As String, ByVal originator As String, ByVal destination() As String, ByVal content As String, ByVal destinationPort As String, ByVal sourcePort As String, ByVal mClass As String, ByVal userSuppliedId As Long, ByVal userSuppliedIdSpecified As Boolean, ByVal userState As Object)
            ' Created only once per client, on the first asynchronous binary port one-to-many
            ' send.
            If (Me.sendMessageBinaryPortOneToManyOperationCompleted Is Nothing) Then
                ' Binds to this instance's OnsendMessageBinaryPortOneToManyOperationCompleted.
                Me.sendMessageBinaryPortOneToManyOperationCompleted = AddressOf Me.OnsendMessageBinaryPortOneToManyOperationCompleted
            End If
            ' The order, including destinationPort before sourcePort and the id flag last, must
            ' match the blocking sendMessageBinaryPortOneToMany.
            Me.InvokeAsync("sendMessageBinaryPortOneToMany", New Object() {username, password, originator, destination, content, destinationPort, sourcePort, mClass, userSuppliedId, userSuppliedIdSpecified}, Me.sendMessageBinaryPortOneToManyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives every completed asynchronous binary port one-to-many send.
        ''' </summary>
        Private Sub OnsendMessageBinaryPortOneToManyOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the completion is ignored here.
            If (Not (Me.sendMessageBinaryPortOneToManyCompletedEvent) Is Nothing) Then
                ' Narrows the callback's Object argument to the base completion data.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed args. A handler reads Result for the referenceResult after
                ' checking Error and Cancelled.
                RaiseEvent sendMessageBinaryPortOneToManyCompleted(Me, New sendMessageBinaryPortOneToManyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' The base CancelAsync is protected. This public pass-through lets callers cancel a
            ' pending call by the userState they gave its Async overload. Cancelling a call that
            ' has already finished raises no second event.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' This decides whether the endpoint counts as a local service that gets default
        ''' credentials automatically. Nothing and an empty string return False without being
        ''' parsed.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing is tested first. OrElse stops there, so the second comparison never runs
            ' when url is Nothing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' In the constructor, False sends control to the Else branch. In the Url setter,
                ' an unset old address means the credential switch is never considered.
                Return false
            End If
            ' A non-empty string that is not an absolute URI makes the Uri constructor throw
            ' UriFormatException. Nothing here catches it, so it surfaces from the constructor or
            ' from the Url setter, and in the setter it happens before MyBase.Url changes.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' True only when both tests pass. The constructor then turns default credentials
                ' on, and the Url setter may later turn them off.
                Return true
            End If
            ' Any other host, or a port below 1024, counts as not local.
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub getUserInfoCompletedEventHandler(ByVal sender As Object, ByVal e As getUserInfoCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getUserInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the same results array the base class produced, by reference. Only index 0 is ever
        ''' read, by Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build these args.
        ''' OngetUserInfoOperationCompleted does so when a call ends.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' AsyncCompletedEventArgs stores the error, the cancelled flag and the caller's state,
            ' and exposes them as Error, Cancelled and UserState.
            MyBase.New(exception, cancelled, userState)
            ' The array is kept as given. Nothing reads it until Result is called, after the error
            ' and cancel checks.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As userResult
            Get
                ' When Error is set, this throws a TargetInvocationException wrapping it.
                ' Otherwise, when Cancelled is True, it throws InvalidOperationException. A failed
                ' or cancelled call therefore never reaches the index below.
                Me.RaiseExceptionIfNecessary
                ' Reached only for a successful call. Each read repeats the checks and the cast,
                ' since nothing is cached.
                Return CType(Me.results(0),userResult)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub sendMessageOneToManyCompletedEventHandler(ByVal sender As Object, ByVal e As sendMessageOneToManyCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class sendMessageOneToManyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw reply array for one sendMessageOneToMany call. Index 0 holds the
        ''' referenceResult.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only by OnsendMessageOneToManyOperationCompleted in this assembly.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Hands the error, cancel flag and state to the base event args.
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference without reading it, so a call that failed does no harm at
            ' this point.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As referenceResult
            Get
                ' Throws the wrapped Error first, or InvalidOperationException if the call was
                ' cancelled, before any indexing.
                Me.RaiseExceptionIfNecessary
                ' Casts index 0 to referenceResult. Nothing comes back if the reply carried no
                ' return element.
                Return CType(Me.results(0),referenceResult)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub pullReceivedMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As pullReceivedMessagesCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class pullReceivedMessagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Keeps the reply array of one pull. The received messages are inside the messageResult at
        ''' index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only the pull completion handler in this assembly creates these args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, cancellation and state values.
            MyBase.New(exception, cancelled, userState)
            ' Keeps the results reference for later use by Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As messageResult
            Get
                ' Guards the read so that a failed or cancelled pull throws instead of returning
                ' stale or missing data.
                Me.RaiseExceptionIfNecessary
                ' Returns the messageResult from the first slot of the reply array.
                Return CType(Me.results(0),messageResult)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub getReceivedMessageCountCompletedEventHandler(ByVal sender As Object, ByVal e As getReceivedMessageCountCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getReceivedMessageCountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array for one count request. Its first element is the countResult.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor called from the count completion handler.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passes exception, cancelled and userState to AsyncCompletedEventArgs.
            MyBase.New(exception, cancelled, userState)
            ' Stores the array unchanged.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As countResult
            Get
                ' Throws for an errored or cancelled request before touching the array.
                Me.RaiseExceptionIfNecessary
                ' Casts the first element to countResult.
                Return CType(Me.results(0),countResult)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub sendMessageBinaryUDHOneToManyCompletedEventHandler(ByVal sender As Object, ByVal e As sendMessageBinaryUDHOneToManyCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class sendMessageBinaryUDHOneToManyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply of one binary UDH one-to-many send.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Created by OnsendMessageBinaryUDHOneToManyOperationCompleted only.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Error, Cancelled and UserState are kept by the base class.
            MyBase.New(exception, cancelled, userState)
            ' The array is not inspected until Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As referenceResult
            Get
                ' The error check comes first, then the cancel check, so the cast below runs only
                ' after success.
                Me.RaiseExceptionIfNecessary
                ' Returns the referenceResult stored at index 0.
                Return CType(Me.results(0),referenceResult)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub sendMessageBinaryUDHManyToManyCompletedEventHandler(ByVal sender As Object, ByVal e As sendMessageBinaryUDHManyToManyCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class sendMessageBinaryUDHManyToManyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array of one binary UDH many-to-many send. It holds a single referenceResult for
        ''' the whole batch.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only the matching completion handler constructs these args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class records error, cancel flag and state.
            MyBase.New(exception, cancelled, userState)
            ' Keeps a reference to the array as received.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As referenceResult
            Get
                ' A failed or cancelled send throws here, so Result never returns a value for it.
                Me.RaiseExceptionIfNecessary
                ' Casts index 0 to referenceResult.
                Return CType(Me.results(0),referenceResult)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub sendMessageUDHOneToManyCompletedEventHandler(ByVal sender As Object, ByVal e As sendMessageUDHOneToManyCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class sendMessageUDHOneToManyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array of one UDH one-to-many send.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor used by OnsendMessageUDHOneToManyOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Base args keep the outcome fields.
            MyBase.New(exception, cancelled, userState)
            ' Stores the array for the Result getter.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As referenceResult
            Get
                ' Throws for error or cancellation before the array is read.
                Me.RaiseExceptionIfNecessary
                ' Returns the first element as referenceResult.
                Return CType(Me.results(0),referenceResult)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub sendMessageBinaryPortManyToManyCompletedEventHandler(ByVal sender As Object, ByVal e As sendMessageBinaryPortManyToManyCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class sendMessageBinaryPortManyToManyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array of one binary port many-to-many send.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only by the binary port many-to-many completion handler.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Outcome values go to AsyncCompletedEventArgs.
            MyBase.New(exception, cancelled, userState)
            ' Kept as received.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As referenceResult
            Get
                ' Guarding happens on every read of Result, not once at construction.
                Me.RaiseExceptionIfNecessary
                ' Casts index 0 to referenceResult.
                Return CType(Me.results(0),referenceResult)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub sendMessageManyToManyCompletedEventHandler(ByVal sender As Object, ByVal e As sendMessageManyToManyCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class sendMessageManyToManyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array of one plain many-to-many send.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Constructed in OnsendMessageManyToManyOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Base args store error, cancel flag and state.
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array for Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As referenceResult
            Get
                ' Error or cancellation makes this throw before the cast.
                Me.RaiseExceptionIfNecessary
                ' Returns the batch's referenceResult.
                Return CType(Me.results(0),referenceResult)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub sendMessagePortManyToManyCompletedEventHandler(ByVal sender As Object, ByVal e As sendMessagePortManyToManyCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class sendMessagePortManyToManyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array of one port many-to-many send.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only the matching completion handler builds these args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Outcome fields go to the base class.
            MyBase.New(exception, cancelled, userState)
            ' Array stored by reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As referenceResult
            Get
                ' Throws instead of returning when the send failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Casts the first element to referenceResult.
                Return CType(Me.results(0),referenceResult)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub sendMessagePortOneToManyCompletedEventHandler(ByVal sender As Object, ByVal e As sendMessagePortOneToManyCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class sendMessagePortOneToManyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array of one port one-to-many send.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor called from OnsendMessagePortOneToManyOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps exception, cancelled and userState.
            MyBase.New(exception, cancelled, userState)
            ' Stores the array unread.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As referenceResult
            Get
                ' The error check runs before the cancel check, and both run before the cast.
                Me.RaiseExceptionIfNecessary
                ' Returns index 0 as referenceResult.
                Return CType(Me.results(0),referenceResult)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub sendMessageUDHManyToManyCompletedEventHandler(ByVal sender As Object, ByVal e As sendMessageUDHManyToManyCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class sendMessageUDHManyToManyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array of one UDH many-to-many send.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Created only by the UDH many-to-many completion handler.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passes the outcome values to the base args.
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As referenceResult
            Get
                ' Throws for a failed or cancelled send before reading the array.
                Me.RaiseExceptionIfNecessary
                ' Casts the first element to referenceResult.
                Return CType(Me.results(0),referenceResult)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub getMessageStateCompletedEventHandler(ByVal sender As Object, ByVal e As getMessageStateCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getMessageStateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array of one state lookup. Index 0 holds the messageStateResult for all requested
        ''' ids.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built by OngetMessageStateOperationCompleted only.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Error, cancel flag and state go to the base class.
            MyBase.New(exception, cancelled, userState)
            ' Stores the array for Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As messageStateResult
            Get
                ' A failed or cancelled lookup throws here, not at the cast.
                Me.RaiseExceptionIfNecessary
                ' Returns the messageStateResult from the first slot.
                Return CType(Me.results(0),messageStateResult)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub sendMessageBinaryPortOneToManyCompletedEventHandler(ByVal sender As Object, ByVal e As sendMessageBinaryPortOneToManyCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class sendMessageBinaryPortOneToManyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array of one binary port one-to-many send.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor used by the last completion handler in the client.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base args keep the error, cancelled flag and state.
            MyBase.New(exception, cancelled, userState)
            ' The array is kept without being read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As referenceResult
            Get
                ' Throws the wrapped error, or InvalidOperationException on cancellation, before
                ' the cast.
                Me.RaiseExceptionIfNecessary
                ' Returns index 0 as referenceResult. The result is Nothing if the reply had no
                ' return element.
                Return CType(Me.results(0),referenceResult)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservice.smsrelay.armaghan.net/")>  _
    Partial Public Class userResult
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservice.smsrelay.armaghan.net/")>  _
    Partial Public Class referenceResult
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservice.smsrelay.armaghan.net/")>  _
    Partial Public Class messageResult
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservice.smsrelay.armaghan.net/")>  _
    Partial Public Class countResult
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://webservice.smsrelay.armaghan.net/")>  _
    Partial Public Class messageStateResult
    End Class
End Namespace
