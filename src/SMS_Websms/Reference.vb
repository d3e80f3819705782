' Wraps a SOAP RPC web service for sending and querying SMS messages in the client class samWSDL,
' which inherits SoapHttpClientProtocol. Each remote operation has a blocking method that passes
' its inputs to Invoke as a positional object array and unpacks the returned array: index 0 is the
' declared return element, and the output parameters follow in order. Each operation also has an
' async pair that calls InvokeAsync with a lazily created callback, which wraps the outcome in a
' per-operation completion class and raises the matching event. gMessageArray and stringArraySharj
' are the serializable data carriers. The shadowed Url and UseDefaultCredentials properties share
' a flag that decides whether leaving a localhost endpoint switches default credentials off.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SMS_Websms
    
    ''' <summary>
    ''' The binding name and namespace tie these methods to one WSDL binding. SoapInclude registers
    ''' gMessageArray with the encoded-SOAP serializer so that getMessages can return an array of
    ''' that type.
    ''' </summary>
    <System.Web.Services.WebServiceBindingAttribute(Name:="samWSDLBinding", [Namespace]:="http://smssender.ir/webservice/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Xml.Serialization.SoapIncludeAttribute(GetType(gMessageArray)),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class samWSDL
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has one callback field like this one. It stays Nothing until the first
        ''' async call of that operation creates it, and every later async call of the same
        ''' operation reuses it.
        ''' </summary>
        Private sendOperationCompleted As System.Threading.SendOrPostCallback
        
        Private reserveAddOperationCompleted As System.Threading.SendOrPostCallback
        
        Private reserveDelOperationCompleted As System.Threading.SendOrPostCallback
        
        Private multiSendOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getMessageStatusesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getMessagesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private accountInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private customerSharjOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the constructor's automatic choice of default credentials for a
        ''' localhost URL is in force. Any assignment through the UseDefaultCredentials property
        ''' below sets it to True, and from then on the Url setter leaves credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The endpoint comes from the application settings, so changing that setting retargets
            ' every new instance. The assignment goes through the shadowed Url setter below, not
            ' straight to the base property.
            Me.Url = Global.SMS_DLL.My.MySettings.Default.SMS_DLL_ir_websms_samWSDL
            ' A localhost URL on port 1024 or higher turns default credentials on. The flag is
            ' then cleared on the next line, because the shadowed UseDefaultCredentials setter has
            ' just set it to True. Swapping these two lines would pin the credentials permanently.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other URL, the flag is set to True so that a later Url change never
                ' resets credentials the caller may have chosen.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property only when the object is used through a samWSDL-typed
        ''' reference. A caller holding it as SoapHttpClientProtocol skips the credential reset in
        ''' this setter.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old URL is local, credentials were set
                ' automatically, and the new URL is not local. For example, an instance built with
                ' a localhost URL on port 8080 has default credentials on. Setting Url to any
                ' non-localhost host turns them off. Setting it to another localhost port of 1024
                ' or higher keeps them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is replaced only after the check, because the check must read the
                ' old value from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Every assignment marks the choice as explicit, even one that repeats the current
                ' value, so later Url changes never override it.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event sendCompleted As sendCompletedEventHandler
        
        '''<remarks/>
        Public Event reserveAddCompleted As reserveAddCompletedEventHandler
        
        '''<remarks/>
        Public Event reserveDelCompleted As reserveDelCompletedEventHandler
        
        '''<remarks/>
        Public Event multiSendCompleted As multiSendCompletedEventHandler
        
        '''<remarks/>
        Public Event getMessageStatusesCompleted As getMessageStatusesCompletedEventHandler
        
        '''<remarks/>
        Public Event getMessagesCompleted As getMessagesCompletedEventHandler
        
        '''<remarks/>
        Public Event accountInfoCompleted As accountInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event customerSharjCompleted As customerSharjCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://smssender.ir/webservice/#send", RequestNamespace:="http://smssender.ir/webservice/", ResponseNamespace:="http://smssender.ir/webservice/")>  _
        Public Function send(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal message As String, ByRef identifier As Long, ByRef status_message As String) As <System.Xml.Serialization.SoapElementAttribute("status")> Integer
            ' Invoke finds this method by name and uses its SoapRpcMethod attribute to build the
            ' request. Only the five ByVal inputs are sent, in parameter order. The response array
            ' holds the status element at index 0, then identifier and status_message in the order
            ' of the ByRef parameters.
            Dim results() As Object = Me.Invoke("send", New Object() {username, password, [to], from, message})
            identifier = CType(results(1),Long)
            status_message = CType(results(2),String)
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub sendAsync(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal message As String)
            ' Passes Nothing as userState. A caller that needs to tell overlapping sends apart, or
            ' cancel one through CancelAsync, must use the overload that takes a state.
            Me.sendAsync(username, password, [to], from, message, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sendAsync(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal message As String, ByVal userState As Object)
            ' The delegate is built once per instance and shared by every sendAsync call. Each
            ' call's own userState is what identifies that call to the callback.
            If (Me.sendOperationCompleted Is Nothing) Then
                Me.sendOperationCompleted = AddressOf Me.OnsendOperationCompleted
            End If
            ' InvokeAsync returns at once. Through the component model's async operation support,
            ' the callback is later posted to the synchronization context that was current when
            ' this call was made, which for example is the UI thread in a forms application.
            Me.InvokeAsync("send", New Object() {username, password, [to], from, message}, Me.sendOperationCompleted, userState)
        End Sub
        
        Private Sub OnsendOperationCompleted(ByVal arg As Object)
            ' sendCompletedEvent is the hidden delegate field that Visual Basic declares for the
            ' sendCompleted event. With no handler attached, the result is dropped, and so is any
            ' error or cancellation.
            If (Not (Me.sendCompletedEvent) Is Nothing) Then
                ' The argument the base class passes to the callback is an
                ' InvokeCompletedEventArgs. Its results, error, cancellation flag and userState
                ' are copied into the typed event arguments unchanged.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sendCompleted(Me, New sendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://smssender.ir/webservice/#reserveAdd", RequestNamespace:="http://smssender.ir/webservice/", ResponseNamespace:="http://smssender.ir/webservice/")>  _
        Public Function reserveAdd(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal message As String, ByVal [date] As Integer, ByRef reserve_ID As Integer, ByRef status_message As String) As <System.Xml.Serialization.SoapElementAttribute("status")> Integer
            ' Same pattern as send, with the extra Integer date as the sixth input. The response
            ' is status at 0, reserve_ID at 1 and status_message at 2.
            Dim results() As Object = Me.Invoke("reserveAdd", New Object() {username, password, [to], from, message, [date]})
            ' This Integer is the same type that reserveDel accepts as its reserve_ID input.
            reserve_ID = CType(results(1),Integer)
            status_message = CType(results(2),String)
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub reserveAddAsync(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal message As String, ByVal [date] As Integer)
            ' Supplies Nothing as userState, as every short overload in this class does.
            Me.reserveAddAsync(username, password, [to], from, message, [date], Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub reserveAddAsync(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal message As String, ByVal [date] As Integer, ByVal userState As Object)
            ' Created lazily and reused, like the send callback.
            If (Me.reserveAddOperationCompleted Is Nothing) Then
                Me.reserveAddOperationCompleted = AddressOf Me.OnreserveAddOperationCompleted
            End If
            Me.InvokeAsync("reserveAdd", New Object() {username, password, [to], from, message, [date]}, Me.reserveAddOperationCompleted, userState)
        End Sub
        
        Private Sub OnreserveAddOperationCompleted(ByVal arg As Object)
            ' With no subscriber to reserveAddCompleted, the outcome is discarded.
            If (Not (Me.reserveAddCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent reserveAddCompleted(Me, New reserveAddCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://smssender.ir/webservice/#reserveDel", RequestNamespace:="http://smssender.ir/webservice/", ResponseNamespace:="http://smssender.ir/webservice/")>  _
        Public Function reserveDel(ByVal username As String, ByVal password As String, ByVal reserve_ID As Integer, ByRef status_message As String) As <System.Xml.Serialization.SoapElementAttribute("status")> Integer
            ' Only three inputs are sent. With a single output parameter, status_message sits at
            ' index 1, not 2.
            Dim results() As Object = Me.Invoke("reserveDel", New Object() {username, password, reserve_ID})
            status_message = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub reserveDelAsync(ByVal username As String, ByVal password As String, ByVal reserve_ID As Integer)
            ' Delegates to the userState overload with Nothing.
            Me.reserveDelAsync(username, password, reserve_ID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub reserveDelAsync(ByVal username As String, ByVal password As String, ByVal reserve_ID As Integer, ByVal userState As Object)
            If (Me.reserveDelOperationCompleted Is Nothing) Then
                Me.reserveDelOperationCompleted = AddressOf Me.OnreserveDelOperationCompleted
            End If
            ' The argument array must match the order of the blocking method's inputs, because
            ' serialization is positional.
            Me.InvokeAsync("reserveDel", New Object() {username, password, reserve_ID}, Me.reserveDelOperationCompleted, userState)
        End Sub
        
        Private Sub OnreserveDelOperationCompleted(ByVal arg As Object)
            ' Raises the event only when someone has subscribed.
            If (Not (Me.reserveDelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent reserveDelCompleted(Me, New reserveDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://smssender.ir/webservice/#multiSend", RequestNamespace:="http://smssender.ir/webservice/", ResponseNamespace:="http://smssender.ir/webservice/")>  _
        Public Function multiSend(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal message() As String, ByRef send_results() As Long, ByRef identifiers() As Long) As <System.Xml.Serialization.SoapElementAttribute("status")> Integer
            ' The recipient and message arrays are sent as SOAP arrays alongside a single sender.
            ' Two Long arrays come back at indexes 1 and 2. Their element type matches the
            ' identifiers array that getMessageStatuses accepts.
            Dim results() As Object = Me.Invoke("multiSend", New Object() {username, password, [to], from, message})
            send_results = CType(results(1),Long())
            identifiers = CType(results(2),Long())
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub multiSendAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal message() As String)
            ' Supplies Nothing as userState.
            Me.multiSendAsync(username, password, [to], from, message, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub multiSendAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal message() As String, ByVal userState As Object)
            If (Me.multiSendOperationCompleted Is Nothing) Then
                Me.multiSendOperationCompleted = AddressOf Me.OnmultiSendOperationCompleted
            End If
            ' The same array objects the caller passed are placed in the argument list, so a
            ' caller that changes them before the request is serialized may send the changed
            ' contents.
            Me.InvokeAsync("multiSend", New Object() {username, password, [to], from, message}, Me.multiSendOperationCompleted, userState)
        End Sub
        
        Private Sub OnmultiSendOperationCompleted(ByVal arg As Object)
            ' The handler receives multiSendCompletedEventArgs, whose array properties rethrow any
            ' error first.
            If (Not (Me.multiSendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent multiSendCompleted(Me, New multiSendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://smssender.ir/webservice/#getMessageStatuses", RequestNamespace:="http://smssender.ir/webservice/", ResponseNamespace:="http://smssender.ir/webservice/")>  _
        Public Function getMessageStatuses(ByVal username As String, ByVal password As String, ByVal identifiers() As Long, ByRef statuses() As Long) As <System.Xml.Serialization.SoapElementAttribute("status")> Integer
            ' Sends a Long array of identifiers. The statuses array comes back at index 1, after
            ' the status element at 0.
            Dim results() As Object = Me.Invoke("getMessageStatuses", New Object() {username, password, identifiers})
            statuses = CType(results(1),Long())
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getMessageStatusesAsync(ByVal username As String, ByVal password As String, ByVal identifiers() As Long)
            ' Delegates with Nothing as userState.
            Me.getMessageStatusesAsync(username, password, identifiers, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getMessageStatusesAsync(ByVal username As String, ByVal password As String, ByVal identifiers() As Long, ByVal userState As Object)
            If (Me.getMessageStatusesOperationCompleted Is Nothing) Then
                Me.getMessageStatusesOperationCompleted = AddressOf Me.OngetMessageStatusesOperationCompleted
            End If
            ' Uses the callback created lazily on the line above it.
            Me.InvokeAsync("getMessageStatuses", New Object() {username, password, identifiers}, Me.getMessageStatusesOperationCompleted, userState)
        End Sub
        
        Private Sub OngetMessageStatusesOperationCompleted(ByVal arg As Object)
            If (Not (Me.getMessageStatusesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getMessageStatusesCompleted(Me, New getMessageStatusesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://smssender.ir/webservice/#getMessages", RequestNamespace:="http://smssender.ir/webservice/", ResponseNamespace:="http://smssender.ir/webservice/")>  _
        Public Function getMessages(ByVal username As String, ByVal password As String, ByVal time As Integer, ByVal [new] As Boolean, ByVal from As String, ByVal [to] As String, ByRef count As Integer, ByRef messages() As gMessageArray) As <System.Xml.Serialization.SoapElementAttribute("status")> Integer
            ' The filters time, new, from and to are sent in that order. The response holds
            ' status, count and an array of gMessageArray. Decoding that array relies on the
            ' SoapInclude on the class.
            Dim results() As Object = Me.Invoke("getMessages", New Object() {username, password, time, [new], from, [to]})
            count = CType(results(1),Integer)
            ' The cast requires the deserialized object to be a gMessageArray array.
            messages = CType(results(2),gMessageArray())
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getMessagesAsync(ByVal username As String, ByVal password As String, ByVal time As Integer, ByVal [new] As Boolean, ByVal from As String, ByVal [to] As String)
            ' Supplies Nothing as userState.
            Me.getMessagesAsync(username, password, time, [new], from, [to], Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getMessagesAsync(ByVal username As String, ByVal password As String, ByVal time As Integer, ByVal [new] As Boolean, ByVal from As String, ByVal [to] As String, ByVal userState As Object)
            If (Me.getMessagesOperationCompleted Is Nothing) Then
                Me.getMessagesOperationCompleted = AddressOf Me.OngetMessagesOperationCompleted
            End If
            ' The six filter values are packed in the same order as in the blocking call.
            Me.InvokeAsync("getMessages", New Object() {username, password, time, [new], from, [to]}, Me.getMessagesOperationCompleted, userState)
        End Sub
        
        Private Sub OngetMessagesOperationCompleted(ByVal arg As Object)
            ' Events are raised only when a handler exists.
            If (Not (Me.getMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getMessagesCompleted(Me, New getMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://smssender.ir/webservice/#accountInformation", RequestNamespace:="http://smssender.ir/webservice/", ResponseNamespace:="http://smssender.ir/webservice/")>  _
        Public Function accountInfo(ByVal username As String, ByVal password As String, ByRef balance As Integer, ByRef price_f As Integer, ByRef price_e As Integer, ByRef sms_number As String, ByRef sent_sms_f As Integer, ByRef sent_sms_e As Integer, ByRef groups() As String, ByRef reseller() As String, ByRef remain_smsf As Integer, ByRef remain_smse As Integer) As <System.Xml.Serialization.SoapElementAttribute("status")> Integer
            ' Invoke's first argument names this method, so the request element defaults to
            ' accountInfo. The SOAPAction header, however, carries the accountInformation value
            ' given in the attribute.
            Dim results() As Object = Me.Invoke("accountInfo", New Object() {username, password})
            ' Ten outputs follow the status at index 0, each cast in the order of the ByRef
            ' parameters. For example, groups and reseller at 7 and 8 are String arrays, and the
            ' two remaining counts sit at 9 and 10.
            balance = CType(results(1),Integer)
            price_f = CType(results(2),Integer)
            price_e = CType(results(3),Integer)
            sms_number = CType(results(4),String)
            sent_sms_f = CType(results(5),Integer)
            sent_sms_e = CType(results(6),Integer)
            groups = CType(results(7),String())
            reseller = CType(results(8),String())
            remain_smsf = CType(results(9),Integer)
            remain_smse = CType(results(10),Integer)
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub accountInfoAsync(ByVal username As String, ByVal password As String)
            ' Delegates with Nothing as userState.
            Me.accountInfoAsync(username, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub accountInfoAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.accountInfoOperationCompleted Is Nothing) Then
                Me.accountInfoOperationCompleted = AddressOf Me.OnaccountInfoOperationCompleted
            End If
            ' Only the two credential strings are sent.
            Me.InvokeAsync("accountInfo", New Object() {username, password}, Me.accountInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnaccountInfoOperationCompleted(ByVal arg As Object)
            ' Handlers receive accountInfoCompletedEventArgs.
            If (Not (Me.accountInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent accountInfoCompleted(Me, New accountInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://smssender.ir/webservice/#customerSharj", RequestNamespace:="http://smssender.ir/webservice/", ResponseNamespace:="http://smssender.ir/webservice/")>  _
        Public Function customerSharj(ByVal username As String, ByVal password As String, ByVal customerUsername As String, ByVal price As Integer, ByVal params As stringArraySharj, ByRef status As Integer) As <System.Xml.Serialization.SoapElementAttribute("real_price")> Integer
            ' Unlike the other operations, this method's return element at index 0 is named
            ' real_price, and status is the output at index 1. A caller reading the return value
            ' gets real_price, not a status code.
            Dim results() As Object = Me.Invoke("customerSharj", New Object() {username, password, customerUsername, price, params})
            status = CType(results(1),Integer)
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub customerSharjAsync(ByVal username As String, ByVal password As String, ByVal customerUsername As String, ByVal price As Integer, ByVal params As stringArraySharj)
            ' Supplies Nothing as userState.
            Me.customerSharjAsync(username, password, customerUsername, price, params, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub customerSharjAsync(ByVal username As String, ByVal password As String, ByVal customerUsername As String, ByVal price As Integer, ByVal params As stringArraySharj, ByVal userState As Object)
            If (Me.customerSharjOperationCompleted Is Nothing) Then
                Me.customerSharjOperationCompleted = AddressOf Me.OncustomerSharjOperationCompleted
            End If
            ' The params object is serialized by its public properties as a SOAP type in the
            ' service namespace.
            Me.InvokeAsync("customerSharj", New Object() {username, password, customerUsername, price, params}, Me.customerSharjOperationCompleted, userState)
        End Sub
        
        Private Sub OncustomerSharjOperationCompleted(ByVal arg As Object)
            ' Raises the event only if handlers are attached.
            If (Not (Me.customerSharjCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent customerSharjCompleted(Me, New customerSharjCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending async call whose userState matches. Its callback then reports
            ' Cancelled, so reading the result properties of the event arguments throws.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed string, so a bad URL
            ' makes the constructor or the Url setter throw.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' When the URL omits the port, Uri.Port reports the scheme's default, so a plain http
            ' localhost URL is port 80 and fails this test.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18408"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://smssender.ir/webservice/")>  _
    Public Class gMessageArray
        
        ''' <summary>
        ''' One entry of the messages array returned by getMessages. The serializer fills these
        ''' fields through the public properties, matched by name.
        ''' </summary>
        Private messageField As String
        
        Private fromField As String
        
        Private toField As String
        
        ''' <summary>
        ''' A Long, the same type as the identifiers that getMessageStatuses accepts.
        ''' </summary>
        Private messageIdField As Long
        
        ''' <summary>
        ''' Kept as a String exactly as received. Nothing here parses it, unlike the Integer date
        ''' that reserveAdd sends.
        ''' </summary>
        Private dateField As String
        
        '''<remarks/>
        Public Property message() As String
            Get
                ' Plain accessors with no validation, as every property of this class has.
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property from() As String
            Get
                Return Me.fromField
            End Get
            Set
                Me.fromField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [to]() As String
            Get
                Return Me.toField
            End Get
            Set
                Me.toField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property messageId() As Long
            Get
                Return Me.messageIdField
            End Get
            Set
                Me.messageIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [date]() As String
            Get
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18408"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://smssender.ir/webservice/")>  _
    Public Class stringArraySharj
        
        ''' <summary>
        ''' Holds the three strings sent as the params argument of customerSharj. They are
        ''' serialized as they are, with no checks or conversion.
        ''' </summary>
        Private typepField As String
        
        Private bankField As String
        
        Private numberField As String
        
        '''<remarks/>
        Public Property typep() As String
            Get
                ' Plain accessors, as every property of this class has.
                Return Me.typepField
            End Get
            Set
                Me.typepField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property bank() As String
            Get
                Return Me.bankField
            End Get
            Set
                Me.bankField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sendCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw positional array from InvokeCompletedEventArgs, laid out like the array that the
        ''' blocking send unpacks.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, the cancellation flag and userState, and
            ' RaiseExceptionIfNecessary reads them.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' RaiseExceptionIfNecessary throws InvalidOperationException if the call was
                ' cancelled, or a TargetInvocationException wrapping Error if the call failed. So
                ' a handler should check Error and Cancelled before reading any property.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property identifier() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 1 matches the identifier output of the blocking send.
                Return CType(Me.results(1),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property status_message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 2 holds status_message, as in the blocking call.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class reserveAddCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds status, reserve_ID and status_message in that order.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array as is. Each property casts its own element when it is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Every getter guards its read with RaiseExceptionIfNecessary first.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property reserve_ID() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 1 holds reserve_ID, as in the blocking reserveAdd.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property status_message() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class reserveDelCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds only status and status_message, because reserveDel has one output.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 0 is the status element.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property status_message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 1 here, unlike send and reserveAdd, where status_message is at index 2.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class multiSendCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds status and the two Long arrays returned by multiSend.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored once. Every property reads from this shared array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' The status return element of multiSend.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property send_results() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' The send_results array at index 1. It is rethrown or cast only when this
                ' property is read.
                Return CType(Me.results(1),Long())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property identifiers() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' The identifiers array at index 2, which can be passed as the identifiers
                ' argument of getMessageStatuses.
                Return CType(Me.results(2),Long())
            End Get
        End Property
    End Class
End Namespace
