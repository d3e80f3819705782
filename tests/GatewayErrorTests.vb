Imports Xunit

''' <summary>The error paths that the modules check, each with the gateway's own code.</summary>
<Collection("Gateway")>
Public Class GatewayErrorTests
    ''' <summary>
    ''' SMS_Send gives 0.0 and puts the gateway's login code in err, and SMS_Error for the same
    ''' service must turn that code into its text. Service 2 is not listed because its batch call
    ''' reports a bad login through its IDs instead (see below).
    ''' </summary>
    <Theory>
    <InlineData(0, 18, "نام كاربر و يا كلمه عبور اشتباه است")>
    <InlineData(1, 18, "نام كاربر و يا كلمه عبور اشتباه است")>
    <InlineData(3, SMS_DLL.SMS_Nordetor.wsSendResault.InvalidLogin, "نام کاربری و رمز عبور نامعتبر است")>
    <InlineData(4, 1, "نام کاربري یا رمز عبور اشتباه است")>
    Public Sub AWrongPasswordGetsTheGatewaysLoginError(ByVal service As Integer, ByVal code As Integer, ByVal text As String)
        ' Starting at -1 proves that SMS_Send wrote err, since no expected code is -1.
        Dim err As Integer = -1
        ' Connected asserts that SMS_Connect returns True, so for these services a wrong password
        ' still connects and only fails when sending.
        Dim sms As SMS_DLL.SMS_Sender_lib = Connected(service, "demo", "wrong")
        Assert.Equal(0.0, sms.SMS_Send("09121234567", "hello", err))
        Assert.Equal(code, err)
        Assert.Equal(text, sms.SMS_Error(err))
    End Sub

    ''' <summary>
    ''' Service 2 is left out here. The other services each report an empty recipient with their own
    ''' code.
    ''' </summary>
    <Theory>
    <InlineData(0, 1)> <InlineData(1, 1)> <InlineData(3, SMS_DLL.SMS_Nordetor.wsSendResault.InvalidRecipient)> <InlineData(4, 5)>
    Public Sub AnEmptyRecipientGetsTheGatewaysRecipientError(ByVal service As Integer, ByVal code As Integer)
        Dim err As Integer = -1
        Assert.Equal(0.0, Connected(service).SMS_Send("", "hello", err))
        Assert.Equal(code, err)
    End Sub

    <Fact>
    Public Sub ServiceZeroStatusWithAWrongPasswordGivesNothingAndTheCode()
        Dim err As Integer = -1
        ' On a failed login service 0's status call returns Nothing rather than an array, and the
        ' code still comes back in err.
        Assert.Null(Connected(0, "demo", "wrong").SMS_Status({1001.0}, err))
        Assert.Equal(18, err)
    End Sub

    <Fact>
    Public Sub ServiceTwoBatchWithAWrongPasswordGetsNoIds()
        Dim ids() As Double = Nothing
        ' With a bad login, service 2 still fills ids with one 0 per recipient instead of leaving
        ' it Nothing.
        Connected(2, "demo", "wrong").SMS_Send_Array_Net_No_Split({"09121111111", "09122222222"}, {"one", "two"}, ids)
        Assert.Equal(New Double() {0, 0}, ids)
    End Sub

    <Fact>
    Public Sub ServiceTwoEmptyInboxClearsTheArrays()
        Dim ids() As Double = {1}, mobiles() As String = {"x"}, messages() As String = {"x"}, dates() As Date = {Now}
        Assert.Equal(0, Connected(2, "quiet", "quiet123", "5000400").SMS_Recive_Net(ids, mobiles, messages, dates))
        Assert.Empty(ids)
        Assert.Empty(mobiles)
        Assert.Empty(messages)
        Assert.Empty(dates)
    End Sub
End Class
