' Wraps a remote SOAP text-messaging service in a client class, so callers can send messages,
' check delivery status, read incoming messages, query the account and add contacts. Each remote
' operation has three entry points. A blocking method returns the service's values directly. Two
' Async overloads queue the same call and report back through a per-operation event. The
' constructor and the shadowed Url and UseDefaultCredentials properties share one flag that
' decides whether default Windows credentials stay switched on when the endpoint moves away from a
' local development host.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SMS_Nordetor
    
    ''' <summary>
    ''' Every operation sends username and password as ordinary arguments on each call, and the
    ''' class keeps no session between calls. The base SoapHttpClientProtocol does the
    ''' serialization, the transport and the async plumbing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WebServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these callback fields is filled the first time its Async method runs and is then
        ''' reused, so repeated async calls share one delegate instead of allocating a new one.
        ''' </summary>
        Private SendSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendSMS2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendSMS_DateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckMessageIDsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendSMS_UDHOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMultiStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReceiveMessagesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AccountInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddContactOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has chosen the credentials setting, or when the starting URL was
        ''' not local. False only while UseDefaultCredentials was switched on automatically for a
        ''' local endpoint, which is the one state in which the Url setter may switch it back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings, so the service address can change
            ' without recompiling. Assigning through Me.Url runs the shadowed setter, but
            ' MyBase.Url is not yet local at this point, so that setter changes no credentials
            ' here.
            Me.Url = Global.SMS_DLL.My.MySettings.Default.SMS_DLL_SMS_Nordetor_WebService
            ' A localhost endpoint on port 1024 or above gets the caller's default credentials
            ' automatically. The flag is left false to record that this was not the caller's
            ' choice.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other starting URL the setting counts as explicit, so later Url changes
                ' never touch the credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can undo the automatic credentials
        ''' choice the constructor made.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are cleared only when all three hold: the current URL is
                ' local, the setting was automatic, and the new URL is not local. For example,
                ' going from localhost on port 8080 to a remote host clears them, while going from
                ' localhost on port 8080 to localhost on port 9000 keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new value is stored only after the checks, because the test above needs the
                ' old MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment by a caller is recorded as explicit.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' After this, the Url setter leaves the credentials alone whatever endpoints
                ' follow.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event fires once per finished Async call, through the matching
        ''' On...OperationCompleted callback, and only if at least one handler is attached at that
        ''' moment.
        ''' </summary>
        Public Event SendSMSCompleted As SendSMSCompletedEventHandler
        
        Public Event SendSMS2Completed As SendSMS2CompletedEventHandler
        
        Public Event SendSMS_DateCompleted As SendSMS_DateCompletedEventHandler
        
        Public Event CheckMessageIDsCompleted As CheckMessageIDsCompletedEventHandler
        
        Public Event SendSMS_UDHCompleted As SendSMS_UDHCompletedEventHandler
        
        Public Event GetStatusCompleted As GetStatusCompletedEventHandler
        
        Public Event GetMultiStatusCompleted As GetMultiStatusCompletedEventHandler
        
        Public Event GetReceiveMessagesCompleted As GetReceiveMessagesCompletedEventHandler
        
        Public Event AccountInfoCompleted As AccountInfoCompletedEventHandler
        
        Public Event AddContactCompleted As AddContactCompletedEventHandler
        
        ''' <summary>
        ''' The SOAP action and the wrapped, literal style must match the service contract, or the
        ''' server will not recognise the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSMS(ByVal username As String, ByVal password As String, ByVal fromnumber As String, ByVal tonumbers() As String, ByVal message As String, ByRef IDs() As Long) As wsSendResault
            ' Invoke uses the method carrying the attribute, so the array order must match the
            ' parameter order. The IDs value is sent in as well as read back.
            Dim results() As Object = Me.Invoke("SendSMS", New Object() {username, password, fromnumber, tonumbers, message, IDs})
            ' Invoke puts the return value at index 0 and then the ByRef parameters in declaration
            ' order, so IDs comes from index 1. Adding or reordering ByRef parameters would shift
            ' these indexes.
            IDs = CType(results(1),Long())
            Return CType(results(0),wsSendResault)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so this call cannot be told apart from others on this
        ''' instance when cancelling or in the Completed handler.
        ''' </summary>
        Public Overloads Sub SendSMSAsync(ByVal username As String, ByVal password As String, ByVal fromnumber As String, ByVal tonumbers() As String, ByVal message As String, ByVal IDs() As Long)
            Me.SendSMSAsync(username, password, fromnumber, tonumbers, message, IDs, Nothing)
        End Sub
        
        ''' <summary>
        ''' The async forms take IDs ByVal. Any IDs the server returns reach the caller only through
        ''' the Results in the event arguments, not through this parameter.
        ''' </summary>
        Public Overloads Sub SendSMSAsync(ByVal username As String, ByVal password As String, ByVal fromnumber As String, ByVal tonumbers() As String, ByVal message As String, ByVal IDs() As Long, ByVal userState As Object)
            If (Me.SendSMSOperationCompleted Is Nothing) Then
                Me.SendSMSOperationCompleted = AddressOf Me.OnSendSMSOperationCompleted
            End If
            ' InvokeAsync returns at once. The base class later calls the stored callback,
            ' normally on the synchronization context that was current when this method was
            ' called.
            Me.InvokeAsync("SendSMS", New Object() {username, password, fromnumber, tonumbers, message, IDs}, Me.SendSMSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' SendSMSCompletedEvent is the hidden backing field that Visual Basic creates for the
        ''' event. Checking it skips building event arguments when no handler is attached, and the
        ''' result of the call is then dropped.
        ''' </summary>
        Private Sub OnSendSMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendSMSCompletedEvent) Is Nothing) Then
                ' The base class passes its InvokeCompletedEventArgs as a plain Object, so it is
                ' cast before its Results, Error, Cancelled and UserState are copied into the
                ' typed arguments.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendSMSCompleted(Me, New SendSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like SendSMS, but it also sends checkingids, which is input only. Only IDs is read back
        ''' from the response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSMS2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSMS2(ByVal username As String, ByVal password As String, ByVal fromnumber As String, ByVal tonumbers() As String, ByVal message As String, ByRef IDs() As Long, ByVal checkingids() As Long) As wsSendResault
            Dim results() As Object = Me.Invoke("SendSMS2", New Object() {username, password, fromnumber, tonumbers, message, IDs, checkingids})
            IDs = CType(results(1),Long())
            Return CType(results(0),wsSendResault)
        End Function
        
        Public Overloads Sub SendSMS2Async(ByVal username As String, ByVal password As String, ByVal fromnumber As String, ByVal tonumbers() As String, ByVal message As String, ByVal IDs() As Long, ByVal checkingids() As Long)
            Me.SendSMS2Async(username, password, fromnumber, tonumbers, message, IDs, checkingids, Nothing)
        End Sub
        
        Public Overloads Sub SendSMS2Async(ByVal username As String, ByVal password As String, ByVal fromnumber As String, ByVal tonumbers() As String, ByVal message As String, ByVal IDs() As Long, ByVal checkingids() As Long, ByVal userState As Object)
            If (Me.SendSMS2OperationCompleted Is Nothing) Then
                Me.SendSMS2OperationCompleted = AddressOf Me.OnSendSMS2OperationCompleted
            End If
            Me.InvokeAsync("SendSMS2", New Object() {username, password, fromnumber, tonumbers, message, IDs, checkingids}, Me.SendSMS2OperationCompleted, userState)
        End Sub
        
        Private Sub OnSendSMS2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SendSMS2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendSMS2Completed(Me, New SendSMS2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' senddate goes to the service exactly as the caller formats it, because the client
        ''' neither parses nor checks it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSMS_Date", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSMS_Date(ByVal username As String, ByVal password As String, ByVal fromnumber As String, ByVal tonumbers() As String, ByVal message As String, ByVal senddate As String, ByRef IDs() As Long) As wsSendResault
            Dim results() As Object = Me.Invoke("SendSMS_Date", New Object() {username, password, fromnumber, tonumbers, message, senddate, IDs})
            IDs = CType(results(1),Long())
            Return CType(results(0),wsSendResault)
        End Function
        
        Public Overloads Sub SendSMS_DateAsync(ByVal username As String, ByVal password As String, ByVal fromnumber As String, ByVal tonumbers() As String, ByVal message As String, ByVal senddate As String, ByVal IDs() As Long)
            Me.SendSMS_DateAsync(username, password, fromnumber, tonumbers, message, senddate, IDs, Nothing)
        End Sub
        
        Public Overloads Sub SendSMS_DateAsync(ByVal username As String, ByVal password As String, ByVal fromnumber As String, ByVal tonumbers() As String, ByVal message As String, ByVal senddate As String, ByVal IDs() As Long, ByVal userState As Object)
            If (Me.SendSMS_DateOperationCompleted Is Nothing) Then
                Me.SendSMS_DateOperationCompleted = AddressOf Me.OnSendSMS_DateOperationCompleted
            End If
            Me.InvokeAsync("SendSMS_Date", New Object() {username, password, fromnumber, tonumbers, message, senddate, IDs}, Me.SendSMS_DateOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendSMS_DateOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendSMS_DateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendSMS_DateCompleted(Me, New SendSMS_DateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' There are no ByRef parameters, so the only value read is the Integer array at index 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckMessageIDs", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckMessageIDs(ByVal username As String, ByVal password As String, ByVal checkingids() As Long) As Integer()
            Dim results() As Object = Me.Invoke("CheckMessageIDs", New Object() {username, password, checkingids})
            Return CType(results(0),Integer())
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState. Every *Async overload without userState in this class
        ''' works the same way.
        ''' </summary>
        Public Overloads Sub CheckMessageIDsAsync(ByVal username As String, ByVal password As String, ByVal checkingids() As Long)
            Me.CheckMessageIDsAsync(username, password, checkingids, Nothing)
        End Sub
        
        Public Overloads Sub CheckMessageIDsAsync(ByVal username As String, ByVal password As String, ByVal checkingids() As Long, ByVal userState As Object)
            If (Me.CheckMessageIDsOperationCompleted Is Nothing) Then
                Me.CheckMessageIDsOperationCompleted = AddressOf Me.OnCheckMessageIDsOperationCompleted
            End If
            Me.InvokeAsync("CheckMessageIDs", New Object() {username, password, checkingids}, Me.CheckMessageIDsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CheckMessageIDsCompleted only when a handler is attached, following the same
        ''' pattern as the other completion callbacks.
        ''' </summary>
        Private Sub OnCheckMessageIDsOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckMessageIDsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckMessageIDsCompleted(Me, New CheckMessageIDsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other send operations, this one takes a single recipient string rather than
        ''' an array. The UDH string is sent after IDs, because wire order follows parameter order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSMS_UDH", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSMS_UDH(ByVal username As String, ByVal password As String, ByVal fromnumber As String, ByVal tonumber As String, ByVal message As String, ByRef IDs() As Long, ByVal UDH As String) As wsSendResault
            Dim results() As Object = Me.Invoke("SendSMS_UDH", New Object() {username, password, fromnumber, tonumber, message, IDs, UDH})
            IDs = CType(results(1),Long())
            ' IDs is again read from index 1, since it is the only ByRef parameter.
            Return CType(results(0),wsSendResault)
        End Function
        
        Public Overloads Sub SendSMS_UDHAsync(ByVal username As String, ByVal password As String, ByVal fromnumber As String, ByVal tonumber As String, ByVal message As String, ByVal IDs() As Long, ByVal UDH As String)
            Me.SendSMS_UDHAsync(username, password, fromnumber, tonumber, message, IDs, UDH, Nothing)
        End Sub
        
        Public Overloads Sub SendSMS_UDHAsync(ByVal username As String, ByVal password As String, ByVal fromnumber As String, ByVal tonumber As String, ByVal message As String, ByVal IDs() As Long, ByVal UDH As String, ByVal userState As Object)
            If (Me.SendSMS_UDHOperationCompleted Is Nothing) Then
                Me.SendSMS_UDHOperationCompleted = AddressOf Me.OnSendSMS_UDHOperationCompleted
            End If
            Me.InvokeAsync("SendSMS_UDH", New Object() {username, password, fromnumber, tonumber, message, IDs, UDH}, Me.SendSMS_UDHOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendSMS_UDHOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendSMS_UDHCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendSMS_UDHCompleted(Me, New SendSMS_UDHCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes one message ID and returns one Integer status. GetMultiStatus is the array form of
        ''' the same query.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStatus(ByVal username As String, ByVal password As String, ByVal MessageID As Long) As Integer
            Dim results() As Object = Me.Invoke("GetStatus", New Object() {username, password, MessageID})
            ' CType unboxes the Integer that Invoke returned in the Object array.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetStatusAsync(ByVal username As String, ByVal password As String, ByVal MessageID As Long)
            Me.GetStatusAsync(username, password, MessageID, Nothing)
        End Sub
        
        Public Overloads Sub GetStatusAsync(ByVal username As String, ByVal password As String, ByVal MessageID As Long, ByVal userState As Object)
            If (Me.GetStatusOperationCompleted Is Nothing) Then
                Me.GetStatusOperationCompleted = AddressOf Me.OnGetStatusOperationCompleted
            End If
            Me.InvokeAsync("GetStatus", New Object() {username, password, MessageID}, Me.GetStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStatusCompleted(Me, New GetStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns one Integer per ID in MessageIDs. Matching the results to the IDs by position is
        ''' left to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMultiStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMultiStatus(ByVal username As String, ByVal password As String, ByVal MessageIDs() As Long) As Integer()
            Dim results() As Object = Me.Invoke("GetMultiStatus", New Object() {username, password, MessageIDs})
            Return CType(results(0),Integer())
        End Function
        
        Public Overloads Sub GetMultiStatusAsync(ByVal username As String, ByVal password As String, ByVal MessageIDs() As Long)
            Me.GetMultiStatusAsync(username, password, MessageIDs, Nothing)
        End Sub
        
        Public Overloads Sub GetMultiStatusAsync(ByVal username As String, ByVal password As String, ByVal MessageIDs() As Long, ByVal userState As Object)
            If (Me.GetMultiStatusOperationCompleted Is Nothing) Then
                Me.GetMultiStatusOperationCompleted = AddressOf Me.OnGetMultiStatusOperationCompleted
            End If
            Me.InvokeAsync("GetMultiStatus", New Object() {username, password, MessageIDs}, Me.GetMultiStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMultiStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMultiStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMultiStatusCompleted(Me, New GetMultiStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' All three arrays are ByRef outputs. Whatever the caller passes in is still serialized
        ''' into the request, and is then replaced by what the server returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetReceiveMessages", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReceiveMessages(ByVal username As String, ByVal password As String, ByVal toline As String, ByRef messages() As String, ByRef fromnumbers() As String, ByRef receivedates() As String) As wsSendResault
            Dim results() As Object = Me.Invoke("GetReceiveMessages", New Object() {username, password, toline, messages, fromnumbers, receivedates})
            ' Indexes 1 to 3 follow the declaration order of messages, fromnumbers and
            ' receivedates. Items at the same index in the three arrays come from the same server
            ' response, in the order the server sent them.
            messages = CType(results(1),String())
            fromnumbers = CType(results(2),String())
            receivedates = CType(results(3),String())
            Return CType(results(0),wsSendResault)
        End Function
        
        ''' <summary>
        ''' In the async form the arrays are ByVal, so the received messages reach the caller only
        ''' through the GetReceiveMessagesCompleted event arguments.
        ''' </summary>
        Public Overloads Sub GetReceiveMessagesAsync(ByVal username As String, ByVal password As String, ByVal toline As String, ByVal messages() As String, ByVal fromnumbers() As String, ByVal receivedates() As String)
            Me.GetReceiveMessagesAsync(username, password, toline, messages, fromnumbers, receivedates, Nothing)
        End Sub
        
        Public Overloads Sub GetReceiveMessagesAsync(ByVal username As String, ByVal password As String, ByVal toline As String, ByVal messages() As String, ByVal fromnumbers() As String, ByVal receivedates() As String, ByVal userState As Object)
            If (Me.GetReceiveMessagesOperationCompleted Is Nothing) Then
                Me.GetReceiveMessagesOperationCompleted = AddressOf Me.OnGetReceiveMessagesOperationCompleted
            End If
            Me.InvokeAsync("GetReceiveMessages", New Object() {username, password, toline, messages, fromnumbers, receivedates}, Me.GetReceiveMessagesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReceiveMessagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetReceiveMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetReceiveMessagesCompleted(Me, New GetReceiveMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four outputs come back besides the status: balance, two Integer prices and the line
        ''' numbers array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AccountInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AccountInfo(ByVal username As String, ByVal password As String, ByRef balance As Long, ByRef smsprice_fa As Integer, ByRef smsprice_en As Integer, ByRef linenumbers() As Long) As wsSendResault
            Dim results() As Object = Me.Invoke("AccountInfo", New Object() {username, password, balance, smsprice_fa, smsprice_en, linenumbers})
            ' Index 1 is balance, 2 is smsprice_fa, 3 is smsprice_en and 4 is linenumbers, which
            ' is the ByRef declaration order. Swapping the two price parameters in the signature
            ' would silently swap their values.
            balance = CType(results(1),Long)
            smsprice_fa = CType(results(2),Integer)
            smsprice_en = CType(results(3),Integer)
            linenumbers = CType(results(4),Long())
            Return CType(results(0),wsSendResault)
        End Function
        
        ''' <summary>
        ''' The output parameters are ByVal here, so values passed in are only sent to the service.
        ''' The returned values arrive in the AccountInfoCompleted event arguments.
        ''' </summary>
        Public Overloads Sub AccountInfoAsync(ByVal username As String, ByVal password As String, ByVal balance As Long, ByVal smsprice_fa As Integer, ByVal smsprice_en As Integer, ByVal linenumbers() As Long)
            Me.AccountInfoAsync(username, password, balance, smsprice_fa, smsprice_en, linenumbers, Nothing)
        End Sub
        
        Public Overloads Sub AccountInfoAsync(ByVal username As String, ByVal password As String, ByVal balance As Long, ByVal smsprice_fa As Integer, ByVal smsprice_en As Integer, ByVal linenumbers() As Long, ByVal userState As Object)
            If (Me.AccountInfoOperationCompleted Is Nothing) Then
                Me.AccountInfoOperationCompleted = AddressOf Me.OnAccountInfoOperationCompleted
            End If
            Me.InvokeAsync("AccountInfo", New Object() {username, password, balance, smsprice_fa, smsprice_en, linenumbers}, Me.AccountInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnAccountInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.AccountInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AccountInfoCompleted(Me, New AccountInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' birthdate is always serialized, because Date is a value type and cannot be Nothing. The
        ''' separate enablebirthdate flag is sent alongside it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AddContact", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddContact(ByVal username As String, ByVal password As String, ByVal groupid As Integer, ByVal mobilenumber As String, ByVal firstname As String, ByVal lastname As String, ByVal email As String, ByVal enablebirthdate As Boolean, ByVal birthdate As Date) As Integer
            ' All nine arguments are input only, and the single Integer return value is at index
            ' 0.
            Dim results() As Object = Me.Invoke("AddContact", New Object() {username, password, groupid, mobilenumber, firstname, lastname, email, enablebirthdate, birthdate})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub AddContactAsync(ByVal username As String, ByVal password As String, ByVal groupid As Integer, ByVal mobilenumber As String, ByVal firstname As String, ByVal lastname As String, ByVal email As String, ByVal enablebirthdate As Boolean, ByVal birthdate As Date)
            Me.AddContactAsync(username, password, groupid, mobilenumber, firstname, lastname, email, enablebirthdate, birthdate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same lazy callback pattern as the other operations. The Date and Boolean values
        ''' are boxed into the argument array.
        ''' </summary>
        Public Overloads Sub AddContactAsync(ByVal username As String, ByVal password As String, ByVal groupid As Integer, ByVal mobilenumber As String, ByVal firstname As String, ByVal lastname As String, ByVal email As String, ByVal enablebirthdate As Boolean, ByVal birthdate As Date, ByVal userState As Object)
            If (Me.AddContactOperationCompleted Is Nothing) Then
                Me.AddContactOperationCompleted = AddressOf Me.OnAddContactOperationCompleted
            End If
            Me.InvokeAsync("AddContact", New Object() {username, password, groupid, mobilenumber, firstname, lastname, email, enablebirthdate, birthdate}, Me.AddContactOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises AddContactCompleted only when a handler is attached. The Integer result is
        ''' carried inside the event arguments.
        ''' </summary>
        Private Sub OnAddContactOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddContactCompleted(Me, New AddContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which cancels a pending Async call started with the same
        ''' userState. Calls started with a Nothing userState cannot be singled out this way.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an endpoint as local only when its host is "localhost", compared without regard
        ''' to case, and its port is 1024 or higher. So localhost on port 8080 counts as local,
        ''' while localhost on port 80 does not.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing URL is reported as not local and is never parsed.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The System.Uri constructor throws UriFormatException for a relative or malformed
            ' string, so a bad URL in settings fails here, in the constructor or Url setter,
            ' before any call is made.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
