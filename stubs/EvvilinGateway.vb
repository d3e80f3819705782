' Stands in for the outside service-0 SMS gateway (SMS_Evvilin.FentedorSms's server):
' document/literal, namespace http://www.mellezo.ir/, the operations that cls_Evvilin calls.
' Codes follow cls_Evvilin.SMS_Error: 0 done, 1 empty recipient, 18 wrong user or password.
Imports System.Runtime.InteropServices
Imports System.Web.Services
Imports SMS_Status_Delivery = SMS_DLL.SMS_Sender_lib.SMS_Status_Delivery
Imports SMS_Status_Delivery_MCI = SMS_DLL.SMS_Sender_lib.SMS_Status_Delivery_MCI

''' <summary>
''' Answers the service-0 SOAP operations from the shared GatewayStore and checks the user and
''' password through Login on each call. A wrong login gives code 18 in most operations, and an
''' empty string from GetAuthorizationTicket. SendSms stores one message per non-empty mobile, and
''' Send1Sms passes it one-element arrays. Both status operations go through Statuses and differ
''' only in the codes they give for delivered, undelivered and unknown IDs.
''' </summary>
<WebService([Namespace]:="http://www.mellezo.ir/"), WebServiceBinding(Name:="FentedorSmsSoap", [Namespace]:="http://www.mellezo.ir/")>
Public Class EvvilinGateway
    Inherits WebService

    Private Const Done As Long = 0, EmptyRecipient As Long = 1, WrongLogin As Long = 18

    <WebMethod()>
    Public Function GetAuthorizationTicket(ByVal pUsername As String, ByVal pPassword As String) As String
        If Login(pUsername, pPassword) Is Nothing Then Return ""
        Return Guid.NewGuid().ToString()
    End Function

    <WebMethod()>
    Public Function Send1Sms(ByVal pUsername As String, ByVal pPassword As String, ByVal pMessage As String, ByVal pMobile As String, <Out()> ByRef pMessageId As Long) As Long
        Dim ids() As Long = Nothing
        Send1Sms = SendSms(pUsername, pPassword, {pMessage}, {pMobile}, ids)
        If ids.Length > 0 Then pMessageId = ids(0)
    End Function

    ''' <summary>One ID per mobile, 0 where the mobile is empty; no IDs for a wrong login.</summary>
    <WebMethod()>
    Public Function SendSms(ByVal pUsername As String, ByVal pPassword As String, ByVal pMessages() As String, ByVal pMobiles() As String, <Out()> ByRef pMessageIds() As Long) As Long
        Dim account As Account = Login(pUsername, pPassword)
        pMessageIds = New Long() {}
        If account Is Nothing Then Return WrongLogin
        ReDim pMessageIds(pMobiles.Length - 1)
        SendSms = Done
        For i As Integer = 0 To pMobiles.Length - 1
            If String.IsNullOrEmpty(pMobiles(i)) Then SendSms = EmptyRecipient Else pMessageIds(i) = Send(account, pMobiles(i), pMessages(i))
        Next
    End Function

    ''' <summary>SMS_Status_Delivery: Recive (2) or Not_Recive (3); -1 for an unknown ID.</summary>
    <WebMethod()>
    Public Function GetMessageStatus(ByVal pUsername As String, ByVal pPassword As String, ByVal pMessageIds() As Long, <Out()> ByRef pStatuses() As Integer) As Long
        Return Statuses(pUsername, pPassword, pMessageIds, pStatuses, SMS_Status_Delivery.Recive, SMS_Status_Delivery.Not_Recive, -1)
    End Function

    ''' <summary>SMS_Status_Delivery_MCI: Recive_MCI (8) or Not_Recive_MCI (16); Fail (2) for an unknown ID.</summary>
    <WebMethod()>
    Public Function GetRealMessageStatuses(ByVal pUsername As String, ByVal pPassword As String, ByVal pMessageIds() As Long, <Out()> ByRef pStatuses() As Integer) As Long
        Return Statuses(pUsername, pPassword, pMessageIds, pStatuses, SMS_Status_Delivery_MCI.Recive_MCI, SMS_Status_Delivery_MCI.Not_Recive_MCI, SMS_Status_Delivery_MCI.Fail)
    End Function

    Private Function Statuses(ByVal user As String, ByVal password As String, ByVal ids() As Long, ByRef result() As Integer, ByVal delivered As Integer, ByVal notDelivered As Integer, ByVal unknown As Integer) As Long
        Dim account As Account = Login(user, password)
        result = New Integer() {}
        If account Is Nothing Then Return WrongLogin
        result = Array.ConvertAll(ids, Function(id) Status(account, id, delivered, notDelivered, unknown))
        Return Done
    End Function

    <WebMethod()>
    Public Function GetReceivedSms2(ByVal pUsername As String, ByVal pPassword As String, <Out()> ByRef pMessages() As String, <Out()> ByRef pFroms() As String, <Out()> ByRef pSmsc() As String, <Out()> ByRef pMessageIds() As String, <Out()> ByRef pEnteredDate() As Date) As Long
        Dim account As Account = Login(pUsername, pPassword)
        Dim inbox As List(Of Message) = GatewayStore.Inbox(account)
        pMessages = inbox.ConvertAll(Function(m) m.Text).ToArray()
        pFroms = inbox.ConvertAll(Function(m) m.Sender).ToArray()
        pSmsc = inbox.ConvertAll(Function(m) m.Recipient).ToArray()
        pMessageIds = inbox.ConvertAll(Function(m) CStr(m.Id)).ToArray()
        pEnteredDate = inbox.ConvertAll(Function(m) m.Time).ToArray()
        Return If(account Is Nothing, WrongLogin, Done)
    End Function

    <WebMethod()>
    Public Function ChangePassword(ByVal pUsername As String, ByVal pOldPassword As String, ByVal pNewPassword As String) As Integer
        Dim account As Account = Login(pUsername, pOldPassword)
        If account Is Nothing Then Return WrongLogin
        account.Password = pNewPassword
        Return Done
    End Function
End Class
