Imports Xunit

<Collection("Gateway")>
Public Class ErrorTextTests
    ''' <summary>
    ''' Each row pairs a service with one code from that service's own table; a code means different
    ''' things per service, for example 1 is an empty recipient for service 1.
    ''' </summary>
    <Theory>
    <InlineData(0, 18, "نام كاربر و يا كلمه عبور اشتباه است")>
    <InlineData(1, 1, "شماره گيرنده خالي است")>
    <InlineData(2, 14, "اعتبار حساب شما كافي نمي باشد")>
    <InlineData(3, 6, "نام کاربری و رمز عبور نامعتبر است")>
    <InlineData(4, 3, "براي این ارسال اعتبار کافی ندارید")>
    Public Sub EachServiceReadsItsOwnTable(ByVal service As Integer, ByVal code As Integer, ByVal text As String)
        Assert.Equal(text, New SMS_DLL.SMS_Sender_lib With {.SMS_Service = service}.SMS_Error(code))
    End Sub

    ''' <summary>
    ''' Service 4 lists code 3 but not 6, and service 3 lists code 6, so a null here shows each
    ''' lookup stays in its own service's table. Service 5 has no table at all, so even the common
    ''' code 18 gives null.
    ''' </summary>
    <Fact>
    Public Sub UnlistedCodeAndUnknownServiceGiveNothing()
        Assert.Null(New SMS_DLL.SMS_Sender_lib With {.SMS_Service = 0}.SMS_Error(3))
        Assert.Null(New SMS_DLL.SMS_Sender_lib With {.SMS_Service = 4}.SMS_Error(6))
        Assert.Null(New SMS_DLL.SMS_Sender_lib With {.SMS_Service = 5}.SMS_Error(18))
    End Sub
End Class
