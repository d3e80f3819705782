' Stands in for the outside service-2 SMS gateway (SMS_Lorranex.sms's server): document/literal,
' namespace http://tempuri.org/, the operations that cls_Lorranex calls. A send answers
' "Send OK." and XML with ReturnIDs; a failed send answers "Send Error." and the code of
' cls_Lorranex.SMS_Error (1 empty recipient, 18 wrong user or password).
Imports System.Web.Services
Imports SMS_Status_Delivery = SMS_DLL.SMS_Sender_lib.SMS_Status_Delivery

<WebService([Namespace]:="http://tempuri.org/"), WebServiceBinding(Name:="smsSoap", [Namespace]:="http://tempuri.org/")>
Public Class LorranexGateway
    Inherits WebService

    <WebMethod()>
    Public Function HelloWorld() As String
        Return "Hello World"
    End Function

    ''' <summary>uCellphones may hold several numbers, separated by commas.</summary>
    <WebMethod()>
    Public Function doSendSMS(ByVal uUsername As String, ByVal uPassword As String, ByVal uNumber As String, ByVal uCellphones As String, ByVal uMessage As String, ByVal uFarsi As Boolean) As String
        Dim account As Account = Login(uUsername, uPassword)
        If account Is Nothing Then Return "Send Error.<Error>18</Error>"
        If String.IsNullOrEmpty(uCellphones) Then Return "Send Error.<Error>1</Error>"
        Dim ids As String = ""
        For Each cellphone As String In uCellphones.Split(","c)
            ids &= "<ReturnIDs>" & Send(account, cellphone, uMessage) & "</ReturnIDs>"
        Next
        Return "Send OK.<Result>" & ids & "</Result>"
    End Function

    <WebMethod()>
    Public Function doSendArraySMS(ByVal uUsername As String, ByVal uPassword As String, ByVal uNumber As String, ByVal uCellphone() As String, ByVal uMessage() As String, ByVal uFarsi() As Boolean) As String()
        Dim replies(uCellphone.Length - 1) As String
        For i As Integer = 0 To uCellphone.Length - 1
            replies(i) = doSendSMS(uUsername, uPassword, uNumber, uCellphone(i), uMessage(i), uFarsi(i))
        Next
        Return replies
    End Function

    ''' <summary>
    ''' "id;id;" in, "status;status;" out: SMS_Status_Delivery's Recive (2) or Not_Recive (3),
    ''' -1 for an ID that this user was never given.
    ''' </summary>
    <WebMethod()>
    Public Function getDelivery(ByVal uUsername As String, ByVal uReturnIDs As String) As String
        Dim owner As Account = Accounts.Find(Function(a) a.User = uUsername)
        Dim reply As String = ""
        For Each id As String In uReturnIDs.Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
            reply &= Status(owner, CLng(Val(id)), SMS_Status_Delivery.Recive, SMS_Status_Delivery.Not_Recive, -1) & ";"
        Next
        Return reply
    End Function

    ''' <summary>A table sms of rowID, origAddr, message and time, or a response of "sms not found.".</summary>
    <WebMethod()>
    Public Function doReceiveSMSAll(ByVal uUsername As String, ByVal uPassword As String) As String
        Dim account As Account = Login(uUsername, uPassword)
        If account Is Nothing Then Return "<response>Error 18.</response>"
        Dim inbox As List(Of Message) = GatewayStore.Inbox(account)
        If inbox.Count = 0 Then Return "<response>sms not found.</response>"
        Dim table As New DataTable("sms")
        table.Columns.Add("rowID") : table.Columns.Add("origAddr") : table.Columns.Add("message") : table.Columns.Add("time")
        For Each m As Message In inbox
            table.Rows.Add(m.Id, m.Sender, m.Text, m.Stamp)
        Next
        Dim data As New DataSet("smsList")
        data.Tables.Add(table)
        Return data.GetXml()
    End Function
End Class
