Namespace SMS_Evvilin

    ''' <summary>
    ''' SOAP client for the service-0 gateway, document/literal. Each operation's results come
    ''' back with the return value at index 0 and the ByRef values after it, in the order that the
    ''' matching *CompletedEventArgs read them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="FentedorSmsSoap", [Namespace]:="http://www.mellezo.ir/")>  _
    Public Class FentedorSms
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Delegate handed to InvokeAsync for asynchronous ticket requests. It is created on the
        ''' first GetAuthorizationTicketAsync call and reused by later ones. GetAuthorizationTicket
        ''' is the only operation here with an asynchronous form.
        ''' </summary>
        Private GetAuthorizationTicketOperationCompleted As System.Threading.SendOrPostCallback

        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings, so a host's .config can point it
            ' elsewhere.
            Me.Url = Global.SMS_DLL.My.MySettings.Default.SMS_DLL_SMS_WSD_FentedorSms
        End Sub

        ''' <summary>
        ''' Raised once for each finished asynchronous ticket request, carrying the reply's results,
        ''' any error, the cancelled flag and the caller's userState.
        ''' </summary>
        Public Event GetAuthorizationTicketCompleted As GetAuthorizationTicketCompletedEventHandler

        ''' <summary>
        ''' In the wrapped literal style each argument travels as a child element named after its
        ''' parameter, inside an element named after the operation. Renaming a parameter here
        ''' therefore changes the XML the server receives, and the action and both namespaces must
        ''' match the server's binding.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.mellezo.ir/GetAuthorizationTicket", RequestNamespace:="http://www.mellezo.ir/", ResponseNamespace:="http://www.mellezo.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAuthorizationTicket(ByVal pUsername As String, ByVal pPassword As String) As String
            ' Invoke blocks until the reply arrives. A SOAP fault surfaces as a SoapException and
            ' a transport failure as a WebException, not as an empty ticket.
            Dim results() As Object = Me.Invoke("GetAuthorizationTicket", New Object() {pUsername, pPassword})
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetAuthorizationTicketAsync(ByVal pUsername As String, ByVal pPassword As String)
            ' Passes Nothing as userState, so a handler of GetAuthorizationTicketCompleted cannot
            ' tell apart overlapping calls made through this overload.
            Me.GetAuthorizationTicketAsync(pUsername, pPassword, Nothing)
        End Sub

        Public Overloads Sub GetAuthorizationTicketAsync(ByVal pUsername As String, ByVal pPassword As String, ByVal userState As Object)
            If (Me.GetAuthorizationTicketOperationCompleted Is Nothing) Then
                Me.GetAuthorizationTicketOperationCompleted = AddressOf Me.OnGetAuthorizationTicketOperationCompleted
            End If
            ' Returns at once. When the reply or an error arrives, the client protocol calls the
            ' cached delegate with an InvokeCompletedEventArgs, and userState comes back in it
            ' unchanged.
            Me.InvokeAsync("GetAuthorizationTicket", New Object() {pUsername, pPassword}, Me.GetAuthorizationTicketOperationCompleted, userState)
        End Sub

        Private Sub OnGetAuthorizationTicketOperationCompleted(ByVal arg As Object)
            ' GetAuthorizationTicketCompletedEvent is the delegate field Visual Basic creates
            ' behind the event. Testing it skips building event arguments when no handler is
            ' attached, and in that case the result is dropped.
            If (Not (Me.GetAuthorizationTicketCompletedEvent) Is Nothing) Then
                ' Results has the same layout as the return value of Invoke, which is what lets
                ' GetAuthorizationTicketCompletedEventArgs read the ticket at index 0.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAuthorizationTicketCompleted(Me, New GetAuthorizationTicketCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.mellezo.ir/Send1Sms", RequestNamespace:="http://www.mellezo.ir/", ResponseNamespace:="http://www.mellezo.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Send1Sms(ByVal pUsername As String, ByVal pPassword As String, ByVal pMessage As String, ByVal pMobile As String, <System.Runtime.InteropServices.Out()> ByRef pMessageId As Long) As Long
            ' Only the four inputs are sent. pMessageId is an out value and is not part of the
            ' request.
            Dim results() As Object = Me.Invoke("Send1Sms", New Object() {pUsername, pPassword, pMessage, pMobile})
            ' The message ID is the second element of the reply. If that element is Nothing, the
            ' conversion to Long turns it into 0 rather than failing.
            pMessageId = CType(results(1),Long)
            Return CType(results(0),Long)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.mellezo.ir/SendSms", RequestNamespace:="http://www.mellezo.ir/", ResponseNamespace:="http://www.mellezo.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSms(ByVal pUsername As String, ByVal pPassword As String, ByVal pMessages() As String, ByVal pMobiles() As String, <System.Runtime.InteropServices.Out()> ByRef pMessageIds() As Long) As Long
            ' pMessages and pMobiles are sent as two separate arrays exactly as given. This client
            ' neither checks their lengths against each other nor pairs them up, leaving that to
            ' the server.
            Dim results() As Object = Me.Invoke("SendSms", New Object() {pUsername, pPassword, pMessages, pMobiles})
            ' A Nothing second element leaves pMessageIds as Nothing rather than an empty array,
            ' so callers must test for Nothing before reading its Length.
            pMessageIds = CType(results(1),Long())
            Return CType(results(0),Long)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.mellezo.ir/GetMessageStatus", RequestNamespace:="http://www.mellezo.ir/", ResponseNamespace:="http://www.mellezo.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessageStatus(ByVal pUsername As String, ByVal pPassword As String, ByVal pMessageIds() As Long, <System.Runtime.InteropServices.Out()> ByRef pStatuses() As Integer) As Long
            Dim results() As Object = Me.Invoke("GetMessageStatus", New Object() {pUsername, pPassword, pMessageIds})
            ' pStatuses is read from element 1. Like the ID array from SendSms, it is Nothing when
            ' the reply carries no array.
            pStatuses = CType(results(1),Integer())
            Return CType(results(0),Long)
        End Function

        ''' <summary>
        ''' This operation has the same request and reply shape as GetMessageStatus and differs only
        ''' in its operation name and SOAP action. What the returned status codes mean is decided by
        ''' the server, not by this client.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.mellezo.ir/GetRealMessageStatuses", RequestNamespace:="http://www.mellezo.ir/", ResponseNamespace:="http://www.mellezo.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRealMessageStatuses(ByVal pUsername As String, ByVal pPassword As String, ByVal pMessageIds() As Long, <System.Runtime.InteropServices.Out()> ByRef pStatuses() As Integer) As Long
            Dim results() As Object = Me.Invoke("GetRealMessageStatuses", New Object() {pUsername, pPassword, pMessageIds})
            pStatuses = CType(results(1),Integer())
            Return CType(results(0),Long)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.mellezo.ir/GetReceivedSms2", RequestNamespace:="http://www.mellezo.ir/", ResponseNamespace:="http://www.mellezo.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReceivedSms2(ByVal pUsername As String, ByVal pPassword As String, <System.Runtime.InteropServices.Out()> ByRef pMessages() As String, <System.Runtime.InteropServices.Out()> ByRef pFroms() As String, <System.Runtime.InteropServices.Out()> ByRef pSmsc() As String, <System.Runtime.InteropServices.Out()> ByRef pMessageIds() As String, <System.Runtime.InteropServices.Out()> ByRef pEnteredDate() As Date) As Long
            ' Only the credentials are sent. All five arrays are out values, filled from elements
            ' 1 to 5 of the reply in the order assigned below.
            Dim results() As Object = Me.Invoke("GetReceivedSms2", New Object() {pUsername, pPassword})
            pMessages = CType(results(1),String())
            pFroms = CType(results(2),String())
            pSmsc = CType(results(3),String())
            ' Received-message IDs come back here as strings, whereas the send operations return
            ' Long IDs, so the two kinds need a conversion before they can be compared.
            pMessageIds = CType(results(4),String())
            ' Each array is converted on its own, so any one of them can be Nothing while the
            ' others are filled.
            pEnteredDate = CType(results(5),Date())
            Return CType(results(0),Long)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.mellezo.ir/ChangePassword", RequestNamespace:="http://www.mellezo.ir/", ResponseNamespace:="http://www.mellezo.ir/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChangePassword(ByVal pUsername As String, ByVal pOldPassword As String, ByVal pNewPassword As String) As Integer
            Dim results() As Object = Me.Invoke("ChangePassword", New Object() {pUsername, pOldPassword, pNewPassword})
            ' This result is an Integer, whereas every other operation here returns a Long code or
            ' a String ticket, so this conversion expects an int element at index 0 of the reply.
            Return CType(results(0),Integer)
        End Function
    End Class

End Namespace
