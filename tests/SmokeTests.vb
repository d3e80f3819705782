Imports Xunit

<Collection("Gateway")>
Public Class SmokeTests
    <Theory>
    <InlineData(0)> <InlineData(1)> <InlineData(2)> <InlineData(3)> <InlineData(4)>
    Public Sub SendsOne(ByVal service As Integer)
        Dim sms As New SMS_DLL.SMS_Sender_lib With {.SMS_Service = service, .SMS_Number = "5000100"}
        Assert.True(sms.SMS_Connect("demo", "demo123"))
        Dim err As Integer = -7
        Dim id As Double = sms.SMS_Send("09121234567", "hello", err)
        Assert.True(id > 0, "id " & id & " err " & err)
    End Sub
End Class
