' Wraps one shared SMS web service client so the rest of the program can send messages, query
' delivery status, read incoming messages and change the account password. SMS_Connect stores the
' user name and password in module fields and sets up the client. The send, status, receive and
' password calls all pass those stored credentials, so SMS_Connect has to run first. Batch sending
' and the main status lookup split their input into chunks of Len_Send items and pause between
' service calls. Most routines trap exceptions with On Error and hand back Err.Number in place of
' the service's own code.
Imports System.Net
Imports System.Data.OleDb

Module cls_Evvilin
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
    ''' <summary>
    ''' A single client instance is shared by every method, so the timeout, credentials and proxy
    ''' set on it stay in place across calls.
    ''' </summary>
    Private SMS_W As New SMS_Evvilin.FentedorSms
    Private cSMS_User As String
    Private cSMS_Pass As String
    Private cSMS_Number As String
    ''' <summary>
    ''' This is the chunk size used by SMS_Send_Array_Net and SMS_Status, and it also sets their
    ''' loop step.
    ''' </summary>
    Private Const Len_Send As Integer = 90

    ''' <summary>
    ''' Codes not listed return Nothing. The numbers are this service's return codes and differ from
    ''' cls_ParsSMS.
    ''' </summary>
    Public ReadOnly Property SMS_Error(ByVal SMS_Number As Integer) As String
        Get
            Dim strError As String = Nothing
            Select Case SMS_Number
                Case 0
                    strError = "اتصال به سرور برقرار نيست"
                Case 1
                    strError = "شماره گيرنده خالي است"
                Case 2
                    strError = "فرمت اطلاعات اشتباه است"
                Case 5
                    strError = "اتصال به سرور قطع مي باشد"
                Case 14
                    strError = "اعتبار حساب شما كافي نمي باشد"
                Case 15
                    strError = "سرور در حالت توقف قرار دارد لطفا دوباره ارسال نماييد"
                Case 16
                    strError = "حساب غير فعال مي باشد"
                Case 17
                    strError = "حساب منقضي شده است"
                Case 18
                    strError = "نام كاربر و يا كلمه عبور اشتباه است"
                Case 19
                    strError = "درخواست داراي اعتبار نمي باشد"
                Case 23
                    strError = "به دليل ترافيك بالا سرور آمادگي دريافت پيام جديد را ندارد، دوبار سعي كنيد"
            End Select
            SMS_Error = strError
        End Get
    End Property

    ''' <summary>
    ''' An empty argument keeps the value stored earlier, so calling with no arguments reuses the
    ''' last credentials. The timeout is 60000 ms, which is 60 seconds. The ticket request is
    ''' started asynchronously and not awaited, and the function returns True whatever happens.
    ''' </summary>
    Public Function SMS_Connect(Optional ByVal User As String = "", Optional ByVal Pass As String = "") As Boolean

        If User <> "" Then cSMS_User = User
        If Pass <> "" Then cSMS_Pass = Pass

        SMS_W.Timeout = 60000

        SMS_W.Credentials = New NetworkCredential(cSMS_User, cSMS_Pass)
        SMS_W.GetAuthorizationTicketAsync(cSMS_User, cSMS_Pass)

        Return True
    End Function
    Public Function SMS_Send(ByVal cMobile As String, ByVal cMessage As String, ByRef Err_sms As Integer) As Double
        ' The message ID is written through the service's last argument straight into this
        ' function's return value, and the service's status code goes to Err_sms.
        Err_sms = SMS_W.Send1Sms(cSMS_User, cSMS_Pass, cMessage, cMobile, SMS_Send)
    End Function
    ''' <summary>
    ''' The loop step is fixed at 90 when the loop starts, and Len_True only sizes each copy. For
    ''' example, 200 numbers give RepeatCounter 0, 90 and 180. At 180 only 20 remain, so Len_True
    ''' becomes 20 and the last batch holds 20 items. Messages must be at least as long as Mobiles.
    ''' On success it returns 0, and on any exception it returns Err.Number.
    ''' </summary>
    Public Function SMS_Send_Array_Net(ByRef Mobiles() As String, ByRef Messages() As String, ByRef SMS_IDs() As Double) As Integer
        On Error GoTo Error_SH

        Dim strMobiles() As String
        Dim strMessages() As String
        Dim RepeatCounter As Object
        Dim Len_True As Integer = Len_Send
        Dim SMS_Sent() As Long
        ' Clearing SMS_IDs first means each ID ends up at the same index as its mobile number.
        ReDim SMS_IDs(-1)

        For RepeatCounter = 0 To Mobiles.Length - 1 Step Len_True
            Select Case Mobiles.Length - RepeatCounter
                Case 0
                Case Is >= Len_True
                    Len_True = Len_Send
                Case Is < Len_True
                    Len_True = Mobiles.Length - RepeatCounter
            End Select
            ReDim strMobiles(Len_True - 1), strMessages(Len_True - 1), SMS_Sent(Len_True - 1)
            Array.Copy(Mobiles, RepeatCounter, strMobiles, 0, Len_True)
            Array.Copy(Messages, RepeatCounter, strMessages, 0, Len_True)
            SMS_W.SendSms(cSMS_User, cSMS_Pass, strMessages, strMobiles, SMS_Sent)
            ' There is a two-second pause after every batch, so 200 numbers spend at least six
            ' seconds sleeping.
            System.Threading.Thread.Sleep(2000)

            ' The array grows by the batch length while keeping the IDs already stored, and the
            ' new IDs go in at offset RepeatCounter.
            ReDim Preserve SMS_IDs(SMS_IDs.Length + Len_True - 1)
            Array.Copy(SMS_Sent, 0, SMS_IDs, RepeatCounter, Len_True)
        Next
        Return 0

Error_SH:
        Return Err.Number
    End Function
    ''' <summary>
    ''' Sends all messages in one service call with no chunking or pause. SMS_IDs is resized to as
    ''' many IDs as the service returned. On success it returns the service's code.
    ''' </summary>
    Public Function SMS_Send_Array_Net_No_Split(ByRef Mobiles() As String, ByRef Messages() As String, ByRef SMS_IDs() As Double) As Integer
        On Error GoTo Error_SH

        Dim SMS_Sent() As Long = Nothing
        Dim Err_SMS As Integer
        Err_SMS = SMS_W.SendSms(cSMS_User, cSMS_Pass, Messages, Mobiles, SMS_Sent)

        ReDim Preserve SMS_IDs(SMS_Sent.Length - 1)

        Array.Copy(SMS_Sent, 0, SMS_IDs, 0, SMS_Sent.Length)
        Return Err_SMS

Error_SH:
        Return Err.Number
    End Function
    ''' <summary>
    ''' Each Double ID is converted to Long through Val before one GetMessageStatus call. If an
    ''' exception occurs, Err_sms receives Err.Number and Nothing is returned.
    ''' </summary>
    Public Function SMS_Status2(ByRef SMS_IDs() As Double, ByRef Err_sms As Integer) As Integer()
        On Error GoTo Error_SH

        Dim SMS_StatusS() As Integer = Nothing
        Dim RepeatCounter As Integer
        Dim SMS_ID() As Long

        ReDim SMS_ID(UBound(SMS_IDs))

        For RepeatCounter = 0 To UBound(SMS_IDs)
            SMS_ID(RepeatCounter) = Val(SMS_IDs(RepeatCounter))
        Next

        Err_sms = SMS_W.GetMessageStatus(cSMS_User, cSMS_Pass, SMS_ID, SMS_StatusS)
        Return SMS_StatusS

Error_SH:
        Err_sms = Err.Number

        Return Nothing
    End Function
    ''' <summary>
    ''' Works in chunks of 90 IDs, the same way as SMS_Send_Array_Net, with a 0.5-second pause per
    ''' chunk. Err_sms keeps only the last chunk's code.
    ''' </summary>
    Public Function SMS_Status(ByRef SMS_IDs() As Double, ByRef Err_sms As Integer) As Integer()
        On Error GoTo Error_SH

        Dim SMS_StatusS() As Integer
        Dim RepeatCounter As Object
        Dim SMS_ID() As Long
        Dim Len_True As Integer = Len_Send

        ReDim SMS_ID(UBound(SMS_IDs))
        For RepeatCounter = 0 To UBound(SMS_IDs)
            SMS_ID(RepeatCounter) = Val(SMS_IDs(RepeatCounter))
        Next
        ReDim SMS_StatusS(-1)

        For RepeatCounter = 0 To SMS_ID.Length - 1 Step Len_True
            Select Case SMS_ID.Length - RepeatCounter
                Case 0
                Case Is >= Len_True
                    Len_True = Len_Send
                Case Is < Len_True
                    Len_True = SMS_ID.Length - RepeatCounter
            End Select
            Dim SMS_ID_T(Len_True - 1) As Long
            Array.Copy(SMS_ID, RepeatCounter, SMS_ID_T, 0, Len_True)

            Dim SMS_StatusS_T() As Integer = Nothing
            Err_sms = SMS_W.GetRealMessageStatuses(cSMS_User, cSMS_Pass, SMS_ID_T, SMS_StatusS_T)
            System.Threading.Thread.Sleep(500)

            ReDim Preserve SMS_StatusS(SMS_StatusS.Length + Len_True - 1)
            ' If any chunk comes back with no statuses, the whole result becomes Nothing and
            ' earlier chunks are dropped.
            If SMS_StatusS_T.Length = 0 Then GoTo err_MCI
            Array.Copy(SMS_StatusS_T, 0, SMS_StatusS, RepeatCounter, Len_True)
        Next
        Return SMS_StatusS

Error_SH:
        ' After showing the message the code falls through into err_MCI, so an exception also
        ' returns Nothing.
        MsgBox(Err.Description)

err_MCI:
        Return Nothing
    End Function
    ''' <summary>
    ''' Makes one GetRealMessageStatuses call for all IDs with no chunking. On an exception it runs
    ''' off the end of the function, so it returns Nothing with Err_sms set.
    ''' </summary>
    Public Function SMS_Status_MCI(ByRef SMS_IDs() As Double, ByRef Err_sms As Integer) As Integer()
        On Error GoTo Error_SH

        Dim SMS_StatusS() As Integer = Nothing
        Dim RepeatCounter As Integer
        Dim SMS_ID() As Long

        ReDim SMS_ID(UBound(SMS_IDs))
        For RepeatCounter = 0 To UBound(SMS_IDs)
            SMS_ID(RepeatCounter) = Val(SMS_IDs(RepeatCounter))
        Next

        Err_sms = SMS_W.GetRealMessageStatuses(cSMS_User, cSMS_Pass, SMS_ID, SMS_StatusS)
        Return SMS_StatusS

Error_SH:
        Err_sms = Err.Number
    End Function
    ''' <summary>
    ''' Smsc is filled by the service and then discarded. IDs arrive as strings and are converted to
    ''' numbers with Val.
    ''' </summary>
    Public Function SMS_Recive_Net(ByRef SMS_IDs() As Double, ByRef Mobiles() As String, ByRef Messages() As String, ByRef Reciv_Date() As Date) As Integer
        On Error GoTo Error_SH

        Dim SMS_IDs2() As String = Nothing
        Dim Smsc() As String = Nothing
        SMS_Recive_Net = SMS_W.GetReceivedSms2(cSMS_User, cSMS_Pass, Messages, Mobiles, Smsc, SMS_IDs2, Reciv_Date)
        SMS_IDs = Array.ConvertAll(SMS_IDs2, Function(id As String) Val(id))
        Exit Function

Error_SH:
        Return Err.Number
    End Function

    ''' <summary>
    ''' The stored cSMS_Pass is not updated here, so later calls keep the old password until
    ''' SMS_Connect receives the new one.
    ''' </summary>
    Public Function Change_Pass(ByVal New_Pass As String) As Integer
        On Error GoTo Error_SH

        Return SMS_W.ChangePassword(cSMS_User, cSMS_Pass, New_Pass)

Error_SH:
        Return Err.Number
    End Function
    ''' <summary>
    ''' The proxy is assigned to the shared client and True is always returned.
    ''' </summary>
    Public Function Proxy_Set(ByVal myproxy As WebProxy) As Boolean
        SMS_W.Proxy = myproxy
        Return True
    End Function
End Module
