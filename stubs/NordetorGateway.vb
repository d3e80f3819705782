' Stands in for the outside service-3 SMS gateway (SMS_Nordetor.WebService's server):
' document/literal, namespace http://tempuri.org/, the operations that cls_ParsSMS calls.
' Results are SMS_Nordetor.wsSendResault values.
Imports System.Web.Services
Imports SMS_Status_Delivery = SMS_DLL.SMS_Sender_lib.SMS_Status_Delivery
Imports wsSendResault = SMS_DLL.SMS_Nordetor.wsSendResault

<WebService([Namespace]:="http://tempuri.org/"), WebServiceBinding(Name:="WebServiceSoap", [Namespace]:="http://tempuri.org/")>
Public Class NordetorGateway
    Inherits WebService

    ''' <summary>One ID per number in tonumbers, 0 where it was not sent.</summary>
    <WebMethod()>
    Public Function SendSMS(ByVal username As String, ByVal password As String, ByVal fromnumber As String, ByVal tonumbers() As String, ByVal message As String, ByRef IDs() As Long) As wsSendResault
        Dim account As Account = Login(username, password)
        ReDim IDs(tonumbers.Length - 1)
        If account Is Nothing Then Return wsSendResault.InvalidLogin
        SendSMS = wsSendResault.Success
        For i As Integer = 0 To tonumbers.Length - 1
            If String.IsNullOrEmpty(tonumbers(i)) Then SendSMS = wsSendResault.InvalidRecipient Else IDs(i) = Send(account, tonumbers(i), message)
        Next
    End Function

    ''' <summary>SMS_Status_Delivery: Recive (2) or Not_Recive (3); -1 for an ID that this login was never given.</summary>
    <WebMethod()>
    Public Function GetMultiStatus(ByVal username As String, ByVal password As String, ByVal MessageIDs() As Long) As Integer()
        Dim account As Account = Login(username, password)
        Return Array.ConvertAll(MessageIDs, Function(id) Status(account, id, SMS_Status_Delivery.Recive, SMS_Status_Delivery.Not_Recive, -1))
    End Function

    <WebMethod()>
    Public Function GetReceiveMessages(ByVal username As String, ByVal password As String, ByVal toline As String, ByRef messages() As String, ByRef fromnumbers() As String, ByRef receivedates() As String) As wsSendResault
        Dim account As Account = Login(username, password)
        Dim inbox As List(Of Message) = GatewayStore.Inbox(account)
        messages = inbox.ConvertAll(Function(m) m.Text).ToArray()
        fromnumbers = inbox.ConvertAll(Function(m) m.Sender).ToArray()
        receivedates = inbox.ConvertAll(Function(m) m.Stamp).ToArray()
        Return If(account Is Nothing, wsSendResault.InvalidLogin, wsSendResault.Success)
    End Function
End Class
