' Offers the same public calls as cls_Evvilin, but against a different SMS web service whose calls
' also take a sender number. SMS_Connect stores the credentials, and the send, status and receive
' calls read them from the module fields. Batch sending makes one service call per recipient, with
' no chunking or pause, and the status check sends all IDs in a single call.
Imports System.Net
Imports System.Data.OleDb

Module cls_ParsSMS
    Public Enum SMS_Status_Delivery_MCI
        Recive = 1
        Fail = 2
        Recive_MCI = 8
        Not_Recive_MCI = 16
    End Enum

    Public Enum SMS_Status_Delivery
        Peding = 1
        Recive = 2
        Not_Recive = 3
    End Enum

    Public smsUrl As String
    Private SMS_W As New SMS_Nordetor.WebService
    Private SMS_User As String
    Private SMS_Pass As String
    ''' <summary>
    ''' SMS_Number is passed as the sender number on every send and receive, so it must be set
    ''' before those calls.
    ''' </summary>
    Public SMS_Number As String
    Private Const Len_Send As Integer = 90

    ''' <summary>
    ''' Codes not listed give Nothing. The same numbers mean different things than in cls_Evvilin, so
    ''' a code must be looked up in the module that produced it.
    ''' </summary>
    Public ReadOnly Property SMS_Error(ByVal SMS_Number As Integer) As String
        Get
            Dim strError As String = Nothing
            Select Case SMS_Number
                Case 0
                    strError = ""
                Case 1
                    strError = "بروز خطا"
                Case 2
                    strError = "اعتبار حساب کافی نمی باشد"
                Case 3
                    strError = "متن پیام معتبر نمی باشد"
                Case 4
                    strError = "شماره ارسال کننده نامعتبر است"
                Case 5
                    strError = "شماره گیرنده نامعتبر است"
                Case 6
                    strError = "نام کاربری و رمز عبور نامعتبر است"
                Case 7
                    strError = "مکان ارتباط با سرور فراهم نمی باشد"
                Case 8
                    strError = "امکان دسترسی برای شما وجود ندارد"
            End Select
            SMS_Error = strError
        End Get
    End Property
    ''' <summary>
    ''' Works like cls_Evvilin.SMS_Connect, but it requests no authorization ticket.
    ''' </summary>
    Public Function SMS_Connect(Optional ByVal User As String = "", Optional ByVal Pass As String = "") As Boolean
        If User <> "" Then SMS_User = User
        If Pass <> "" Then SMS_Pass = Pass

        SMS_W.Timeout = 60000

        SMS_W.Credentials = New NetworkCredential(SMS_User, SMS_Pass)

        Return True
    End Function
    ''' <summary>
    ''' The single number is wrapped in a one-element array, and the first returned ID becomes the
    ''' result.
    ''' </summary>
    Public Function SMS_Send(ByVal cMobile As String, ByVal cMessage As String, ByRef Err_sms As Integer) As Double
        Dim SMS_Sent() As Long = Nothing
        Dim Mobile(0) As String
        Mobile(0) = cMobile
        Err_sms = SMS_W.SendSMS(SMS_User, SMS_Pass, SMS_Number, Mobile, cMessage, SMS_Sent)
        Return SMS_Sent(0)
    End Function
    ''' <summary>
    ''' SMS_True is reused on each pass, so its element 0 is copied out at once. Only the last
    ''' call's return code is returned. An empty Mobiles gives an empty SMS_IDs and 0.
    ''' </summary>
    Public Function SMS_Send_Array_Net_No_Split(ByRef Mobiles() As String, ByRef Messages() As String, ByRef SMS_IDs() As Double) As Integer
        On Error GoTo Error_SH

        Dim Err_Number As Integer
        Dim SMS_Sent() As Long = Nothing
        Dim Mobile(0) As String
        Dim SMS_True(0) As Long
        ReDim SMS_Sent(Mobiles.Length - 1)

        For RepeatCounter As Integer = 0 To Mobiles.Length - 1
            Mobile(0) = Mobiles(RepeatCounter)
            Err_Number = SMS_W.SendSMS(SMS_User, SMS_Pass, SMS_Number, Mobile, Messages(RepeatCounter), SMS_True)
            SMS_Sent(RepeatCounter) = SMS_True(0)
        Next
        ReDim Preserve SMS_IDs(SMS_Sent.Length - 1)

        Array.Copy(SMS_Sent, 0, SMS_IDs, 0, SMS_Sent.Length)
        Return Err_Number

Error_SH:
        Return Err.Number
    End Function
    ''' <summary>
    ''' On success Err_sms is left untouched. On an exception it gets Err.Number and the function
    ''' returns Nothing.
    ''' </summary>
    Public Function SMS_Status(ByRef SMS_IDs() As Double, ByRef Err_sms As Integer) As Integer()
        On Error GoTo Error_SH

        Dim RepeatCounter As Integer
        Dim SMS_ID() As Long

        ReDim SMS_ID(UBound(SMS_IDs))
        For RepeatCounter = 0 To UBound(SMS_IDs)
            SMS_ID(RepeatCounter) = Val(SMS_IDs(RepeatCounter))
        Next

        Return SMS_W.GetMultiStatus(SMS_User, SMS_Pass, SMS_ID)

Error_SH:
        Err_sms = Err.Number
    End Function
    ''' <summary>
    ''' Date strings are parsed with CDate using the current culture. One unparsable date sends
    ''' control to Error_SH. SMS_IDs is not filled by this service.
    ''' </summary>
    Public Function SMS_Recive_Net(ByRef SMS_IDs() As Double, ByRef Mobiles() As String, ByRef Messages() As String, ByRef Reciv_Date() As Date) As Integer
        On Error GoTo Error_SH

        Dim Date_R() As String = Nothing
        SMS_Recive_Net = SMS_W.GetReceiveMessages(SMS_User, SMS_Pass, SMS_Number, Messages, Mobiles, Date_R)
        Reciv_Date = Array.ConvertAll(Date_R, Function(d As String) CDate(d))
        Exit Function

Error_SH:
        Return Err.Number
    End Function
    Public Function Proxy_Set(ByVal myproxy As WebProxy) As Boolean
        SMS_W.Proxy = myproxy
        Return True
    End Function
End Module
