Imports Xunit

''' <summary>Each operation of the library through SMS_Sender_lib, against the gateway replacement.</summary>
<Collection("Gateway")>
Public Class GatewayOperationTests
    <Theory>
    <InlineData(0)> <InlineData(1)> <InlineData(2)> <InlineData(3)> <InlineData(4)>
    Public Sub SendsOneSmsAndGetsItsId(ByVal service As Integer)
        ' The second send reuses err, and err is not checked here. Only the returned IDs matter.
        Dim err As Integer = -1
        Dim first As Double = Connected(service).SMS_Send("09121234567", "hello", err)
        Dim second As Double = Connected(service).SMS_Send("09121234567", "hello again", err)
        Assert.True(first > 0)
        ' Each call makes a fresh library object, so a rising ID shows the gateway numbers
        ' messages across objects, not per object.
        Assert.True(second > first)
    End Sub

    <Fact>
    Public Sub ConnectKnowsOnlyServicesZeroToFour()
        ' SMS_Connect gives False for service 5. This test builds its object by hand because
        ' Connected would fail on its own assert.
        Assert.False(New SMS_DLL.SMS_Sender_lib With {.SMS_Service = 5}.SMS_Connect("demo", "demo123"))
    End Sub

    <Theory>
    <InlineData(0)> <InlineData(1)> <InlineData(2)> <InlineData(3)> <InlineData(4)>
    Public Sub SendsABatchAndGetsAnIdForEach(ByVal service As Integer)
        Dim ids() As Double = Nothing
        ' Recipients and texts pair up by index: "one" goes to the first number, and so on.
        Dim result As Integer = Connected(service).SMS_Send_Array_Net_No_Split({"09121111111", "09122222222", "09123333333"}, {"one", "two", "three"}, ids)
        Assert.Equal(0, result)
        Assert.Equal(3, ids.Length)
        Assert.All(ids, Sub(id) Assert.True(id > 0))
        ' Distinct rules out every recipient getting the same ID back.
        Assert.Equal(3, ids.Distinct().Count())
    End Sub

    ''' <summary>
    ''' A mobile number is delivered, a malformed number is not, an ID never given fails. Service 0
    ''' reads the gateway's real (MCI) statuses; service 2's reply ends in ";", read as a last 0.
    ''' </summary>
    <Theory>
    <InlineData(0, New Integer() {8, 16, 2})>
    <InlineData(1, New Integer() {2, 3, -1})>
    <InlineData(2, New Integer() {2, 3, -1, 0})>
    <InlineData(3, New Integer() {2, 3, -1})>
    Public Sub ReadsDeliveryStatusesThatFollowWhatWasSent(ByVal service As Integer, ByVal expected() As Integer)
        Dim sms As SMS_DLL.SMS_Sender_lib = Connected(service)
        Dim err As Integer
        ' The first send goes to a mobile and the second to a number too short to be one. 999999
        ' is an ID that no send in this test returned.
        Dim ids() As Double = {sms.SMS_Send("09121234567", "to a mobile", err), sms.SMS_Send("12345", "to nowhere", err), 999999}
        ' SMS_Status returns an Integer array in the order of ids. For service 2 it has one extra
        ' trailing element.
        Assert.Equal(expected, sms.SMS_Status(ids, err))
    End Sub

    <Fact>
    Public Sub ServiceFourHasNoStatusCall()
        Dim err As Integer
        ' For service 4, SMS_Status returns Nothing whatever the IDs.
        Assert.Null(Connected(4).SMS_Status({1001.0}, err))
    End Sub

    <Fact>
    Public Sub ReadsMciStatuses()
        Dim sms As SMS_DLL.SMS_Sender_lib = Connected(0)
        Dim err As Integer = -1
        Dim ids() As Double = {sms.SMS_Send("09121234567", "to a mobile", err), sms.SMS_Send("5000200", "to a line", err), sms.SMS_Send("12345", "to nowhere", err)}
        ' SMS_Status_MCI counts a message to another line (5000200) as received, just like one to
        ' a mobile. Only the malformed number is not received, and err is 0 for the whole call.
        Assert.Equal(New Integer() {SMS_DLL.SMS_Sender_lib.SMS_Status_Delivery_MCI.Recive_MCI, SMS_DLL.SMS_Sender_lib.SMS_Status_Delivery_MCI.Recive_MCI, SMS_DLL.SMS_Sender_lib.SMS_Status_Delivery_MCI.Not_Recive_MCI}, sms.SMS_Status_MCI(ids, err))
        Assert.Equal(0, err)
    End Sub

    <Theory>
    <InlineData(0, 0)> <InlineData(1, 0)> <InlineData(2, 0)> <InlineData(3, 0)> <InlineData(4, 1)>
    Public Sub FindsAMessageSentToItsOwnLineInTheInbox(ByVal service As Integer, ByVal done As Integer)
        Dim sms As SMS_DLL.SMS_Sender_lib = Connected(service)
        Dim err As Integer
        ' The GUID makes the text unique, so a match cannot come from an earlier run or another
        ' test that wrote to the same shared inbox.
        Dim text As String = "note " & Guid.NewGuid().ToString()
        ' 5000100 is the line that Connected sets as SMS_Number, so the message lands in this
        ' account's own inbox.
        Dim id As Double = sms.SMS_Send("5000100", text, err)
        Dim ids() As Double = Nothing, mobiles() As String = Nothing, messages() As String = Nothing, dates() As Date = Nothing
        Assert.Equal(done, sms.SMS_Recive_Net(ids, mobiles, messages, dates))
        ' The four arrays run in parallel, so the index of the text also locates its sender, date
        ' and ID.
        Dim i As Integer = Array.IndexOf(messages, text)
        Assert.True(i >= 0)
        Assert.Equal("5000100", mobiles(i))
        ' The stamp may be up to two minutes old or one minute ahead of this machine's clock.
        Assert.InRange(dates(i), Now.AddMinutes(-2), Now.AddMinutes(1))
        ' Services 3 and 4 give no IDs with their inbox.
        If service <= 2 Then Assert.Equal(id, ids(i))
    End Sub

    <Fact>
    Public Sub ServiceFoursClientHandsTheInboxToItsCompletionEvent()
        Dim err As Integer
        Dim text As String = "note " & Guid.NewGuid().ToString()
        Connected(4).SMS_Send("5000100", text, err)
        Dim client As New SMS_DLL.SMS_Fentedor.SMSWebService
        Dim done As New Threading.ManualResetEventSlim
        Dim received As SMS_DLL.SMS_Fentedor.GetSMSCompletedEventArgs = Nothing
        ' The handler is attached before GetSMSAsync starts, so a quick completion cannot be
        ' missed.
        AddHandler client.GetSMSCompleted, Sub(sender, e)
                                               received = e
                                               done.Set()
                                           End Sub
        client.GetSMSAsync("demo", "demo123", "1")
        ' Wait gives up after 30 seconds and returns False, which fails the test instead of
        ' hanging it.
        Assert.True(done.Wait(30000))
        Assert.Contains(text, received.ReciveData.Select(Function(m) m.SMSPM))
    End Sub

    <Fact>
    Public Sub ServiceFourDecodesUtf8Base64TextBeforeSending()
        Dim sms As SMS_DLL.SMS_Sender_lib = Connected(4)
        Dim err As Integer
        Dim text As String = "سلام " & Guid.NewGuid().ToString()
        ' The text is sent as " =?UTF-8?B?…?=" with a leading space. The assert on the inbox only
        ' passes if service 4 decodes the base64 UTF-8 bytes back into the plain text before
        ' sending.
        Assert.True(sms.SMS_Send("5000100", " =?UTF-8?B?" & Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(text)) & "?=", err) > 0)
        Dim ids() As Double = Nothing, mobiles() As String = Nothing, messages() As String = Nothing, dates() As Date = Nothing
        sms.SMS_Recive_Net(ids, mobiles, messages, dates)
        Assert.Contains(text, messages)
    End Sub

    <Fact>
    Public Sub ChangesThePasswordAndTheOldOneIsRefused()
        ' The test uses its own "keeper" account, so the demo account that the other tests use
        ' keeps its password.
        Dim sms As SMS_DLL.SMS_Sender_lib = Connected(0, "keeper", "keeper123", "5000300")
        Dim err As Integer
        Assert.Equal(0, sms.Change_Pass("keeper456"))
        ' The object still holds the old password after Change_Pass, so its next send fails with
        ' the login code 18 until SMS_Connect is called again.
        Assert.Equal(0.0, sms.SMS_Send("09121234567", "old password", err))
        Assert.Equal(18, err)
        Assert.True(sms.SMS_Connect("keeper", "keeper456"))
        Assert.True(sms.SMS_Send("09121234567", "new password", err) > 0)
        Assert.Equal(0, err)
    End Sub
End Class
