' Sends and receives SMS through one shared web-service proxy, using a user, password and sender
' number held at module level and passed on every request. SMS_Connect stores the credentials and
' sets the timeout, and Proxy_Set sets a proxy; both affect every later call. Outgoing text is
' first run through DecodeUTF8Base64. Any "E00" text is removed from service results so the rest
' converts to an integer code, which SMS_Error turns into a message.
Imports System.Text


Module cls_Fentedor
#Region "Variables"
    Private SMS_W As New SMS_Fentedor.SMSWebService
    Public smsUrl As String
    Private SMS_User As String
    Private SMS_Pass As String
    Public SMS_Number As String
    Const Len_Send As Integer = 90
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

#End Region

#Region "Properties"
    ''' <summary>
    ''' The parameter hides the module's sender-number field. Cases are written as integers, so the
    ''' string is converted to a number for each comparison; codes outside 0–5 return Nothing.
    ''' </summary>
    Public ReadOnly Property SMS_Error(ByVal SMS_Number As String) As String
        Get
            SMS_Error = Nothing
            Select Case SMS_Number
                Case 0
                    SMS_Error = ""
                Case 1
                    SMS_Error = "نام کاربري یا رمز عبور اشتباه است"
                Case 2
                    SMS_Error = "این کاربر به این خط دسترسی ندارید یا مالک آن نیست"
                Case 3
                    SMS_Error = "براي این ارسال اعتبار کافی ندارید"
                Case 4
                    SMS_Error = "شماره ارسال کننده نامعتبر است"
                Case 5
                    SMS_Error = "خطاي نامشخصی رخ داده است"
            End Select
        End Get
    End Property
#End Region

#Region "Methods"

    ''' <summary>
    ''' An empty argument keeps the previously stored value, so calling again with no arguments
    ''' reapplies the earlier credentials. The timeout is 60000 ms (60 seconds), and the result is
    ''' always True.
    ''' </summary>
    Public Function SMS_Connect(Optional ByVal User As String = "", Optional ByVal Pass As String = "") As Boolean
        If User <> "" Then SMS_User = User
        If Pass <> "" Then SMS_Pass = Pass
        SMS_W.Timeout = 60000

        SMS_W.Credentials = New Net.NetworkCredential(SMS_User, SMS_Pass)
        Return True
    End Function

    ''' <summary>
    ''' The result is the function's own name, which is never assigned here except by being handed
    ''' to SENDSMS as its last argument.
    ''' </summary>
    Public Function SMS_Send(ByVal cMobile As String, ByVal cMessage As String, ByRef Err_sms As Integer) As Double
        Dim SendCount As String = ""
        cMessage = DecodeUTF8Base64(cMessage)
        ' For example, a result of "E003" becomes "3" and then Err_sms = 3.
        Err_sms = Replace(SMS_W.SENDSMS(SMS_User, SMS_Pass, SMS_Number, cMobile, cMessage, Now(), Now(), 1, SendCount, SMS_Send), "E00", "")
    End Function
    ''' <summary>
    ''' Messages needs at least as many entries as Mobiles.
    ''' </summary>
    Public Function SMS_Send_Array_Net_No_Split(ByRef Mobiles() As String, ByRef Messages() As String, ByRef SMS_IDs() As Double) As Integer
        On Error GoTo Err
        Dim Datas(0 To Mobiles.Length - 1) As SMS_Fentedor.ArrayVariableData
        For i As Integer = 0 To Mobiles.Length - 1
            Datas(i) = New SMS_Fentedor.ArrayVariableData
            Datas(i).Reciver = Mobiles(i)
            Datas(i).SMSMSG = DecodeUTF8Base64(Messages(i))
        Next
        Dim Err_Number As Integer, str_Ids As String = Nothing
        Err_Number = Replace(SMS_W.SendVariableData(SMS_User, SMS_Pass, SMS_Number, Datas, Now(), Now(), 1, "", str_Ids), "E00", "")
        ' Because VB treats Nothing and "" as equal here, an empty ID list is also skipped.
        ' "101,102" gives SMS_IDs {101, 102}, and Val turns any non-numeric entry into 0.
        If str_Ids <> Nothing Then
            Dim arr() As String = Split(str_Ids, ",")
            ReDim SMS_IDs(0 To arr.Length - 1)
            For i As Integer = 0 To arr.Length - 1
                SMS_IDs(i) = Val(arr(i))
            Next
        End If
        Return Err_Number
' A runtime error, including bad Base64 in a message, returns the VB error number instead of a
' service code.
Err:    Return Err.Number
    End Function


    Public Function SMS_Status(ByRef SMS_IDs() As Double, ByRef Err_sms As Integer) As Integer()
        On Error GoTo Err
        Dim SmsByID_s() As Long
        ' Each ID is converted to Long, but both paths return Nothing. Err_sms is set only when an
        ' error is raised.
        ReDim SmsByID_s(0 To UBound(SMS_IDs))
        For i As Integer = 0 To UBound(SMS_IDs)
            SmsByID_s(i) = Val(SMS_IDs(i))
        Next
        Return Nothing
Err:    Err_sms = Err.Number
        Return Nothing
    End Function

    Public Function SMS_Recive_Net(ByRef SMS_IDs() As Double, ByRef Mobiles() As String, ByRef Messages() As String, ByRef Reciv_Date() As Date) As Integer
        Dim Err_sms As Integer
        On Error GoTo Err
        Dim arr() As SMS_Fentedor.ArrayList = Nothing
        SMS_W.GetSMS(SMS_User, SMS_Pass, 1, Err_sms, arr)
        ' Returning Nothing from an Integer function yields 0, so 0 means no messages and 1 means
        ' the arrays were filled.
        If arr Is Nothing Then Return Nothing
        ReDim Reciv_Date(0 To arr.Length - 1), Mobiles(0 To arr.Length - 1), Messages(0 To arr.Length - 1)
        For i As Integer = 0 To arr.Length - 1
            Mobiles(i) = arr(i).Sender
            Messages(i) = arr(i).SMSPM
            ' The timestamp is formatted to minute precision and converted back to Date, which
            ' drops the seconds.
            Reciv_Date(i) = Format(CDate(arr(i).TimeStamp), "M/d/yyyy H:mm")
        Next
        Return 1
Err:    Return Err.Number
    End Function
#End Region

#Region "Settings"
    Public Function Proxy_Set(ByVal myproxy As Net.WebProxy) As Boolean
        SMS_W.Proxy = myproxy
        Return True
    End Function
#End Region

#Region "Other"
    Private Function DecodeUTF8Base64(ByVal orgstr As String) As String
        ' The prefix includes a leading space, and any other string passes through unchanged. For
        ' example, " =?UTF-8?B?SGk=?=" becomes "SGk=", which decodes to "Hi". Invalid Base64
        ' raises a FormatException.
        If orgstr.StartsWith(" =?UTF-8?B?") Then
            orgstr = Replace(orgstr, " =?UTF-8?B?", "")
            orgstr = Replace(orgstr, "?=", "")
            Dim bytes() As Byte = Convert.FromBase64String(orgstr)
            Return System.Text.Encoding.UTF8.GetString(bytes)
        Else
            Return orgstr
        End If
    End Function
#End Region

End Module
