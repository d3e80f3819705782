' Stands in for the outside service-1 SMS gateway (SMS_Websms.samWSDL's server): rpc/encoded,
' namespace http://smssender.ir/webservice/, the operations that cls_WebSMS calls.
' Status codes follow cls_WebSMS.SMS_Error: 0 done, 1 empty recipient, 18 wrong user or password.
Imports System.Runtime.InteropServices
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports SMS_DLL.SMS_Websms
Imports SMS_Status_Delivery = SMS_DLL.SMS_Sender_lib.SMS_Status_Delivery

''' <summary>
''' Answers the service-1 rpc/encoded SOAP operations from the shared GatewayStore and returns a
''' status code from each. multiSend stores one message per non-empty recipient and marks an empty
''' recipient EmptyRecipient, both in send_results and in the overall status. send wraps multiSend
''' for a single recipient. accountInfo fills in only the line number and empty arrays. The status
''' and inbox reads still run after a failed login and then return WrongLogin.
''' </summary>
<WebService([Namespace]:=WebsmsGateway.NS), WebServiceBinding(Name:="samWSDLBinding", [Namespace]:=WebsmsGateway.NS), SoapRpcService()>
Public Class WebsmsGateway
    Inherits WebService

    Public Const NS As String = "http://smssender.ir/webservice/"
    Private Const Done As Integer = 0, EmptyRecipient As Integer = 1, WrongLogin As Integer = 18

    <WebMethod(), SoapRpcMethod(NS & "#accountInformation", RequestNamespace:=NS, ResponseNamespace:=NS)>
    Public Function accountInfo(ByVal username As String, ByVal password As String, <Out()> ByRef balance As Integer, <Out()> ByRef price_f As Integer, <Out()> ByRef price_e As Integer, <Out()> ByRef sms_number As String, <Out()> ByRef sent_sms_f As Integer, <Out()> ByRef sent_sms_e As Integer, <Out()> ByRef groups() As String, <Out()> ByRef reseller() As String, <Out()> ByRef remain_smsf As Integer, <Out()> ByRef remain_smse As Integer) As <SoapElement("status")> Integer
        Dim account As Account = Login(username, password)
        groups = New String() {} : reseller = New String() {}
        If account Is Nothing Then Return WrongLogin
        sms_number = account.Line
        Return Done
    End Function

    <WebMethod(), SoapRpcMethod(NS & "#send", RequestNamespace:=NS, ResponseNamespace:=NS)>
    Public Function send(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal message As String, <Out()> ByRef identifier As Long, <Out()> ByRef status_message As String) As <SoapElement("status")> Integer
        Dim codes(), ids() As Long
        send = multiSend(username, password, {[to]}, from, {message}, codes, ids)
        If ids.Length > 0 Then identifier = ids(0)
        status_message = If(send = Done, "sent", "not sent")
    End Function

    ''' <summary>One result code and one ID per recipient, 0 where it was not sent.</summary>
    <WebMethod(), SoapRpcMethod(NS & "#multiSend", RequestNamespace:=NS, ResponseNamespace:=NS)>
    Public Function multiSend(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal message() As String, <Out()> ByRef send_results() As Long, <Out()> ByRef identifiers() As Long) As <SoapElement("status")> Integer
        Dim account As Account = Login(username, password)
        send_results = New Long() {} : identifiers = New Long() {}
        If account Is Nothing Then Return WrongLogin
        ReDim send_results([to].Length - 1), identifiers([to].Length - 1)
        multiSend = Done
        For i As Integer = 0 To [to].Length - 1
            If String.IsNullOrEmpty([to](i)) Then
                send_results(i) = EmptyRecipient : multiSend = EmptyRecipient
            Else
                identifiers(i) = GatewayStore.Send(account, [to](i), message(i))
            End If
        Next
    End Function

    ''' <summary>SMS_Status_Delivery: Recive (2) or Not_Recive (3); -1 for an unknown ID.</summary>
    <WebMethod(), SoapRpcMethod(NS & "#getMessageStatuses", RequestNamespace:=NS, ResponseNamespace:=NS)>
    Public Function getMessageStatuses(ByVal username As String, ByVal password As String, ByVal identifiers() As Long, <Out()> ByRef statuses() As Long) As <SoapElement("status")> Integer
        Dim account As Account = Login(username, password)
        statuses = Array.ConvertAll(identifiers, Function(id) CLng(Status(account, id, SMS_Status_Delivery.Recive, SMS_Status_Delivery.Not_Recive, -1)))
        Return If(account Is Nothing, WrongLogin, Done)
    End Function

    ''' <summary>The messages sent to the account's line.</summary>
    <WebMethod(), SoapRpcMethod(NS & "#getMessages", RequestNamespace:=NS, ResponseNamespace:=NS)>
    Public Function getMessages(ByVal username As String, ByVal password As String, ByVal time As Integer, ByVal [new] As Boolean, ByVal from As String, ByVal [to] As String, <Out()> ByRef count As Integer, <Out()> ByRef messages() As gMessageArray) As <SoapElement("status")> Integer
        Dim account As Account = Login(username, password)
        Dim inbox As List(Of Message) = GatewayStore.Inbox(account)
        messages = inbox.ConvertAll(Function(m) New gMessageArray With {.message = m.Text, .from = m.Sender, .[to] = m.Recipient, .messageId = m.Id, .[date] = m.Stamp}).ToArray()
        count = messages.Length
        Return If(account Is Nothing, WrongLogin, Done)
    End Function
End Class
