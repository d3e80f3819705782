' Stands in for the outside service-4 SMS gateway (SMS_Fentedor.SMSWebService's server):
' rpc/encoded, binding namespace urn:SMSWebService, the operations that cls_Fentedor calls.
' Answers are the "E00n" codes of cls_Fentedor.SMS_Error: E000 done, E001 wrong user or
' password, E005 any other failure (such as an empty recipient).
Imports System.Runtime.InteropServices
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports SMS_DLL.SMS_Fentedor

<WebService([Namespace]:="urn:SMSWebService"), WebServiceBinding(Name:="SMSWebService Binding", [Namespace]:="urn:SMSWebService"), SoapRpcService()>
Public Class FentedorGateway
    Inherits WebService

    Private Const Action As String = "http://203.0.113.10/webservice/server.php/"

    ''' <summary>Recivers may hold several numbers, separated by commas; SendID is the last one's ID.</summary>
    <WebMethod(), SoapRpcMethod(Action & "SENDSMS", RequestNamespace:="", ResponseNamespace:="")>
    Public Function SENDSMS(ByVal UserName As String, ByVal Password As String, ByVal LineNumber As String, ByVal Recivers As String, ByVal SMSMSG As String, <SoapElement(DataType:="date")> ByVal SendDate As Date, <SoapElement(DataType:="time")> ByVal SendTime As Date, ByVal SendClass As Integer, <Out()> ByRef SendCount As String, <Out()> ByRef SendID As Integer) As <SoapElement("Error")> String
        Dim data() As ArrayVariableData = Array.ConvertAll(Recivers.Split(","c), Function(r) New ArrayVariableData With {.Reciver = r, .SMSMSG = SMSMSG})
        Dim ids As String = Nothing
        SENDSMS = SendVariableData(UserName, Password, LineNumber, data, SendDate, SendTime, SendClass, SendCount, ids)
        If SENDSMS = "E000" Then SendID = CInt(ids.Substring(ids.LastIndexOf(","c) + 1))
    End Function

    ''' <summary>SendID lists the new IDs, separated by commas.</summary>
    <WebMethod(), SoapRpcMethod(Action & "SendVariableData", RequestNamespace:="", ResponseNamespace:="")>
    Public Function SendVariableData(ByVal UserName As String, ByVal Password As String, ByVal LineNumber As String, ByVal VariableData() As ArrayVariableData, <SoapElement(DataType:="date")> ByVal SendDate As Date, <SoapElement(DataType:="time")> ByVal SendTime As Date, ByVal SendClass As Integer, <Out()> ByRef SendCount As String, <Out()> ByRef SendID As String) As <SoapElement("Error")> String
        Dim account As Account = Login(UserName, Password)
        SendCount = "0"
        If account Is Nothing Then Return "E001"
        If Array.Exists(VariableData, Function(d) String.IsNullOrEmpty(d.Reciver)) Then Return "E005"
        SendID = String.Join(",", Array.ConvertAll(VariableData, Function(d) Send(account, d.Reciver, d.SMSMSG)))
        SendCount = CStr(VariableData.Length)
        Return "E000"
    End Function

    <WebMethod(), SoapRpcMethod(Action & "GetSMS", RequestNamespace:="", ResponseNamespace:="")>
    Public Function GetSMS(ByVal UserName As String, ByVal Password As String, ByVal Method As String, <Out()> ByRef CountRecive As Integer, <Out()> ByRef ReciveData() As ArrayList) As <SoapElement("Error")> String
        Dim account As Account = Login(UserName, Password)
        If account Is Nothing Then Return "E001"
        ReciveData = Inbox(account).ConvertAll(Function(m) New ArrayList With {.LineNumber = CInt(m.Recipient), .Sender = m.Sender, .SMSPM = m.Text, .TimeStamp = m.Stamp}).ToArray()
        CountRecive = ReciveData.Length
        Return "E000"
    End Function
End Class
