' Offers sending, status and receive functions under the same names as cls_Lorranex, but through a
' different proxy whose methods return codes and fill by-reference arguments instead of text
' replies. SMS_Connect stores the credentials that every later call passes explicitly, and callers
' set SMS_Number as the sender. Sends return IDs as Doubles that SMS_Status converts back to Long
' for the status lookup.
Imports System.Windows.Forms

Module cls_WebSMS


    Private Const Len_Send As Integer = 90

    Private SMS_User As String, SMS_Pass As String
    Public SMS_Number As String

    Private SMS_W As New SMS_Websms.samWSDL

    Public ReadOnly Property SMS_Error(ByVal Error_Number As Integer) As String
        Get
            Select Case Error_Number
                Case 0
                    Return "اتصال به سرور برقرار نيست"
                Case 1
                    Return "شماره گيرنده خالي است"
                Case 2
                    Return "فرمت اطلاعات اشتباه است"
                Case 5
                    Return "اتصال به سرور قطع مي باشد"
                Case 14
                    Return "اعتبار حساب شما كافي نمي باشد"
                Case 15
                    Return "سرور در حالت توقف قرار دارد لطفا دوباره ارسال نماييد"
                Case 16
                    Return "حساب غير فعال مي باشد"
                Case 17
                    Return "حساب منقضي شده است"
                Case 18
                    Return "نام كاربر و يا كلمه عبور اشتباه است"
                Case 19
                    Return "درخواست داراي اعتبار نمي باشد"
                Case 23
                    Return "به دليل ترافيك بالا سرور آمادگي دريافت پيام جديد را ندارد، دوبار سعي كنيد"
            End Select
            Return Nothing
        End Get
    End Property

    Public Enum SMS_Status_Delivery
        Peding = 1
        Recive = 2
        Not_Recive = 3
    End Enum
    Public Enum SMS_Status_Delivery_MCI
        Recive = 1
        Fail = 2
        Recive_MCI = 8
        Not_Recive_MCI = 16
    End Enum

    ''' <summary>
    ''' Stores nonempty credentials, also sets them as the proxy's network credentials, and starts
    ''' accountInfo asynchronously without waiting, so the result is True whatever the account
    ''' state.
    ''' </summary>
    Public Function SMS_Connect(Optional ByVal User As String = "", Optional ByVal Pass As String = "") As Boolean
        If User <> "" Then SMS_User = User
        If Pass <> "" Then SMS_Pass = Pass

        SMS_W.Timeout = 60000
        SMS_W.UseDefaultCredentials = True
        SMS_W.Credentials = New Net.NetworkCredential(SMS_User, SMS_Pass)

        SMS_W.accountInfoAsync(SMS_User, SMS_Pass)

        Return True
    End Function

    Public Function SMS_Send(ByVal cMobile As String, ByVal cMessage As String, ByRef Err_sms As Integer) As Double

        Dim recID As Long
        Dim Status_Message As String = Nothing

        ' The service's return value becomes Err_sms and recID is filled by reference; this call
        ' takes the mobile before SMS_Number.
        Err_sms = SMS_W.send(SMS_User, SMS_Pass, cMobile, SMS_Number, cMessage, recID, Status_Message)

        Return recID

    End Function

    ''' <summary>
    ''' Chunks as in cls_Lorranex: at most Len_Send mobiles per multiSend call, IDs appended at
    ''' offset i, two seconds between chunks. With 95 mobiles the calls carry 90 and then 5 numbers.
    ''' The result is 0 unless an exception returns Err.Number.
    ''' </summary>
    Public Function SMS_Send_Array_Net(ByRef Mobiles() As String, ByRef Messages() As String, ByRef SMS_IDs() As Double) As Integer
        On Error GoTo ERR0
        Dim lenTemp As Integer = Len_Send

        Dim allmobiles() As String, allmessage() As String, recids() As Long, sendid() As Long
        ReDim SMS_IDs(-1)
        For i As Object = 0 To Mobiles.Length - 1 Step lenTemp

            Select Case Mobiles.Length - i
                Case 0
                Case Is >= lenTemp
                    lenTemp = Len_Send
                Case Is < lenTemp
                    lenTemp = Mobiles.Length - i
            End Select

            ReDim allmobiles(lenTemp - 1), allmessage(lenTemp - 1), recids(lenTemp - 1), sendid(lenTemp - 1)
            Array.Copy(Mobiles, i, allmobiles, 0, lenTemp)
            Array.Copy(Messages, i, allmessage, 0, lenTemp)

            SMS_W.multiSend(SMS_User, SMS_Pass, allmobiles, SMS_Number, allmessage, sendid, recids)

            Threading.Thread.Sleep(2000)

            ReDim Preserve SMS_IDs(SMS_IDs.Length + lenTemp - 1)
            Array.Copy(recids, 0, SMS_IDs, i, lenTemp)
        Next
        Return 0
        Exit Function
ERR0:
        Return Err.Number
    End Function

    ''' <summary>
    ''' Sends everything in one multiSend call with Nothing for the send-ID array and returns the
    ''' service's code. If recids comes back as Nothing, reading its Length raises and Err.Number is
    ''' returned.
    ''' </summary>
    Public Function SMS_Send_Array_Net_No_Split(ByRef Mobiles() As String, ByRef Messages() As String, ByRef SMS_IDs() As Double) As Integer
        On Error GoTo ERR0
        Dim recids() As Long
        Dim retn As Integer
        retn = SMS_W.multiSend(SMS_User, SMS_Pass, Mobiles, SMS_Number, Messages, Nothing, recids)

        ReDim Preserve SMS_IDs(recids.Length - 1)
        Array.Copy(recids, 0, SMS_IDs, 0, recids.Length)
        Return retn
        Exit Function
ERR0:
        Return Err.Number
    End Function

    ''' <summary>
    ''' Converts each Double ID to Long through Val, stores getMessageStatuses' return in Err_sms,
    ''' and narrows each Long code to Integer. A code outside Integer range makes CInt raise,
    ''' landing in ERR0, where Err_sms gets Err.Number and the function returns Nothing.
    ''' </summary>
    Public Function SMS_Status(ByRef SMS_IDs() As Double, ByRef Err_sms As Integer) As Integer()
        On Error GoTo ERR0
        Dim recids() As Long
        Dim retcode() As Long = Nothing
        ReDim recids(UBound(SMS_IDs))
        For i As Integer = 0 To UBound(SMS_IDs)
            recids(i) = Val(SMS_IDs(i))
        Next

        Err_sms = SMS_W.getMessageStatuses(SMS_User, SMS_Pass, recids, retcode)

        Return Array.ConvertAll(retcode, Function(code As Long) CInt(code))
        Exit Function

ERR0:
        Err_sms = Err.Number
    End Function

    ''' <summary>
    ''' The getMessages return code becomes this function's result, and SMS_Count from the service
    ''' sizes the four parallel arrays, so getMessages must hold at least that many entries. A count
    ''' of 0 gives empty arrays and skips the loop.
    ''' </summary>
    Public Function SMS_Recive_Net(ByRef SMS_IDs() As Double, ByRef Mobiles() As String, ByRef Messages() As String, ByRef Reciv_Date() As Date) As Integer
        On Error GoTo ERR0
        Dim SMS_Count As Long

        Dim getMessages As SMS_Websms.gMessageArray() = Nothing

        SMS_Recive_Net = SMS_W.getMessages(SMS_User, SMS_Pass, 100, True, "", SMS_Number, SMS_Count, getMessages)
        ReDim SMS_IDs(SMS_Count - 1), Mobiles(SMS_Count - 1), Messages(SMS_Count - 1), Reciv_Date(SMS_Count - 1)
        For i As Integer = 0 To SMS_Count - 1
            SMS_IDs(i) = getMessages(i).messageId
            Mobiles(i) = getMessages(i).from
            Messages(i) = getMessages(i).message
            Reciv_Date(i) = getMessages(i).date
        Next
        Exit Function
ERR0:
        Return Err.Number

    End Function

    ''' <summary>
    ''' Sets the proxy for later calls and always returns True.
    ''' </summary>
    Public Function Proxy_Set(ByVal myproxy As Net.WebProxy) As Boolean
        SMS_W.Proxy = myproxy
        Return True
    End Function

End Module
