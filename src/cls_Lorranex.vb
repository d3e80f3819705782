' Wraps an SMS web-service proxy held in SMS_W behind module functions that share stored
' credentials and a sender number. SMS_Connect fills SMS_User and SMS_Pass for all later calls,
' and callers set SMS_Number before sending. Sends return message IDs that XML_Read extracts from
' the server's text replies. SMS_Status turns a list of those IDs into numeric delivery codes, and
' SMS_Recive_Net loads incoming messages into four parallel arrays.
Imports System.Windows.Forms

Module cls_Lorranex
    Public smsUrl As String
    ''' <summary>
    ''' Largest number of recipients in one chunk of SMS_Send_Array_Net.
    ''' </summary>
    Private Const Len_Send As Integer = 90

    Private SMS_User As String, SMS_Pass As String
    Public SMS_Number As String

    Private SMS_W As New SMS_Lorranex.sms

    ''' <summary>
    ''' Maps numeric codes to fixed Persian messages; any code outside the listed cases returns
    ''' Nothing, so callers must allow for a missing text.
    ''' </summary>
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
    ''' Empty arguments keep the user and password stored earlier, so a call with no arguments only
    ''' re-checks the connection. Success needs HelloWorld to return exactly "Hello World"; an
    ''' exception from that call is not caught here.
    ''' </summary>
    Public Function SMS_Connect(Optional ByVal User As String = "", Optional ByVal Pass As String = "") As Boolean
        If User <> "" Then SMS_User = User
        If Pass <> "" Then SMS_Pass = Pass

        ' Timeout is in milliseconds, so each service call may wait up to one minute.
        SMS_W.Timeout = 60000

        If SMS_W.HelloWorld <> "Hello World" Then Return False
        Return True

    End Function

    ''' <summary>
    ''' Only a reply beginning with "Send OK." is parsed: the XML after that prefix is loaded and
    ''' every ReturnIDs element is read, so the last one wins. Any other reply, or one with no
    ''' ReturnIDs element, yields 0, which SMS_Send treats as failure.
    ''' </summary>
    Private Function XML_Read(ByVal xMLR As String) As Int64
        If Left(xMLR, 8) = "Send OK." Then
            ' Mid is 1-based, so position 9 starts just after the eight-character prefix.
            Dim sr As New System.IO.StringReader(Mid(xMLR, 9))
            Dim xmld As New Xml.XmlDocument
            xmld.XmlResolver = Nothing
            xmld.Load(sr)
            Dim reader As New Xml.XmlNodeReader(xmld)

            Do While (reader.Read)
                Select Case reader.NodeType
                    Case Xml.XmlNodeType.Element
                        If reader.Name = "ReturnIDs" Then
                            ' Val reads the leading number of the element text, so non-numeric
                            ' text gives 0.
                            XML_Read = Val(reader.ReadString)
                        End If
                    Case Xml.XmlNodeType.Text
                End Select
            Loop
        Else
            XML_Read = 0
        End If
    End Function

    ''' <summary>
    ''' On a zero ID the raw reply is shown in a message box and Err_sms becomes 2; on success
    ''' Err_sms keeps whatever the caller passed in.
    ''' </summary>
    Public Function SMS_Send(ByVal cMobile As String, ByVal cMessage As String, ByRef Err_sms As Integer) As Double
        Dim xsend As String = SMS_W.doSendSMS(SMS_User, SMS_Pass, SMS_Number, cMobile, cMessage, True)
        SMS_Send = XML_Read(xsend)
        If SMS_Send = 0 Then MsgBox(xsend) : Err_sms = 2
    End Function

    ''' <summary>
    ''' Walks Mobiles in chunks of at most Len_Send, grows SMS_IDs by each chunk's size and copies
    ''' that chunk's recids at offset i, so SMS_IDs ends with one entry per mobile. With 200
    ''' mobiles, i is 0, 90 and 180, giving chunks of 90, 90 and 20. Messages must be at least as
    ''' long as Mobiles, or Array.Copy raises and Err.Number is returned.
    ''' </summary>
    Public Function SMS_Send_Array_Net(ByRef Mobiles() As String, ByRef Messages() As String, ByRef SMS_IDs() As Double) As Integer
        On Error GoTo ERR0
        Dim lenTemp As Integer = Len_Send

        Dim allmobiles() As String, allmessage() As String, recids() As Long
        ReDim SMS_IDs(-1)
        ' The Step value is read once when the loop starts, so i keeps advancing by 90 even after
        ' lenTemp shrinks for the last chunk.
        For i As Object = 0 To Mobiles.Length - 1 Step lenTemp

            Select Case Mobiles.Length - i
                Case 0
                Case Is >= lenTemp
                    lenTemp = Len_Send
                Case Is < lenTemp
                    lenTemp = Mobiles.Length - i
            End Select

            ReDim allmobiles(lenTemp - 1), allmessage(lenTemp - 1), recids(lenTemp - 1)
            Array.Copy(Mobiles, i, allmobiles, 0, lenTemp)
            Array.Copy(Messages, i, allmessage, 0, lenTemp)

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
    ''' Sends all mobiles in one call with every Farsi flag True, then parses each reply with
    ''' XML_Read so SMS_IDs lines up with the replies.
    ''' </summary>
    Public Function SMS_Send_Array_Net_No_Split(ByRef Mobiles() As String, ByRef Messages() As String, ByRef SMS_IDs() As Double) As Integer
        On Error GoTo ERR0
        Dim Replies() As String

        Dim Farsi(Mobiles.Length - 1) As Boolean
        For i As Integer = 0 To Mobiles.Length - 1
            Farsi(i) = True
        Next

        Replies = SMS_W.doSendArraySMS(SMS_User, SMS_Pass, SMS_Number, Mobiles, Messages, Farsi)
        ReDim SMS_IDs(Replies.Length - 1)
        For k As Integer = 0 To Replies.Length - 1
            SMS_IDs(k) = XML_Read(Replies(k))
        Next
        ' With no replies SMS_IDs was already resized to empty and 2 is returned; otherwise Exit
        ' Function returns the default 0, and an exception returns Err.Number.
        If Replies.Length <= 0 Then Return 2
        Exit Function
ERR0:
        Return Err.Number
    End Function

    ''' <summary>
    ''' Joins the IDs with a trailing semicolon, passes only the user name to getDelivery, and
    ''' splits the reply on semicolons. For IDs 12 and 34 the request is "12;34;". Val turns any
    ''' empty or non-numeric piece into 0. On an exception Err_sms gets Err.Number and the result is
    ''' Nothing.
    ''' </summary>
    Public Function SMS_Status(ByRef SMS_IDs() As Double, ByRef Err_sms As Integer) As Integer()
        On Error GoTo ERR0
        Dim recids() As String

        Dim retc() As Integer = Nothing
        Dim InputSend As String = ""
        For siz As Integer = 0 To SMS_IDs.Length - 1
            InputSend &= SMS_IDs(siz) & ";"
        Next
        recids = Split(SMS_W.getDelivery(SMS_User, InputSend), ";")

        ReDim retc(recids.Length - 1)
        For si As Integer = 0 To recids.Length - 1
            retc(si) = Val(recids(si))
        Next

        Return retc
        Exit Function
ERR0:
        Err_sms = Err.Number
        Return Nothing

    End Function

    Public Function SMS_Status_MCI(ByRef SMS_IDs() As Double, ByRef Err_sms As Integer) As Integer()
        On Error GoTo ERR0

        Dim recids(UBound(SMS_IDs)) As Long
        Dim retc() As Integer = Nothing

        For i As Integer = 0 To UBound(SMS_IDs)
            recids(i) = Val(SMS_IDs(i))
        Next

        Return retc
        Exit Function
ERR0:
        Err_sms = Err.Number
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns with all four arrays empty when a response element reads "sms not found.". Otherwise
    ''' every row of the sms table fills index i of the arrays from rowID, origAddr, message and
    ''' time. SMS_Len is never assigned, so success returns 0; an exception, such as a missing sms
    ''' table, returns Err.Number.
    ''' </summary>
    Public Function SMS_Recive_Net(ByRef SMS_IDs() As Double, ByRef Mobiles() As String, ByRef Messages() As String, ByRef Reciv_Date() As Date) As Integer
        On Error GoTo ERR0
        Dim xmlReadSMS As String = SMS_W.doReceiveSMSAll(SMS_User, SMS_Pass)
        Dim xmld As Xml.XmlDocument
        Dim reader As Xml.XmlNodeReader
        Dim sr, str2 As System.IO.StringReader
        Dim SMS_Len As Int64
        Dim SMS_Count As Integer
        xmld = New Xml.XmlDocument
        xmld.XmlResolver = Nothing
        sr = New System.IO.StringReader(xmlReadSMS)
        xmld.Load(sr)
        reader = New Xml.XmlNodeReader(xmld)
        Do While (reader.Read)
            Select Case reader.NodeType
                Case Xml.XmlNodeType.Element
                    If reader.Name = "response" Then
                        If reader.ReadString = "sms not found." Then
                            ReDim SMS_IDs(-1), Mobiles(-1), Messages(-1), Reciv_Date(-1)
                            Return SMS_Len
                        End If
                    End If
                Case Xml.XmlNodeType.Text
            End Select
        Loop
        ' A fresh reader is needed because sr was consumed by the XmlDocument load.
        str2 = New System.IO.StringReader(xmlReadSMS)
        Dim ds As New DataSet()
        ds.ReadXml(str2)
        ' Holds the last row index, not the count, so the ReDims below give one slot per row.
        SMS_Count = ds.Tables("sms").Rows.Count - 1


        ReDim SMS_IDs(SMS_Count)
        ReDim Mobiles(SMS_Count)
        ReDim Messages(SMS_Count)
        ReDim Reciv_Date(SMS_Count)


        For i As Integer = 0 To SMS_Count
            SMS_IDs(i) = ds.Tables("sms").Rows(i)("rowID")
            Mobiles(i) = ds.Tables("sms").Rows(i)("origAddr")
            Messages(i) = ds.Tables("sms").Rows(i)("message")
            Reciv_Date(i) = ds.Tables("sms").Rows(i)("time")
        Next
        Return SMS_Len
        Exit Function
ERR0:
        Return Err.Number
    End Function

    Public Function Change_Pass(ByVal New_Pass As String) As Integer
        On Error GoTo ERR0
        Return 0
        Exit Function
ERR0:
        Return Err.Number
    End Function

    ''' <summary>
    ''' Sets the proxy used by later service calls and always returns True.
    ''' </summary>
    Public Function Proxy_Set(ByVal myproxy As Net.WebProxy) As Boolean
        SMS_W.Proxy = myproxy
        Return True
    End Function

End Module
