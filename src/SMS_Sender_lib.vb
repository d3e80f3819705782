''' <summary>
''' Existing COM clients bind to these three fixed GUIDs, so changing any of them breaks code
''' already registered against this class.
''' </summary>
<ComClass(SMS_Sender_lib.ClassId, SMS_Sender_lib.InterfaceId, SMS_Sender_lib.EventsId)> _
Public Class SMS_Sender_lib
    Public Delegate Sub DocObjectUnknownEventHandler( _
    <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IUnknown)> _
        ByVal sender As Object)
    Public Event DocObjectUnknown As DocObjectUnknownEventHandler


    ''' The ClassID of this class.

    Public Const ClassId As String = "2c4f6e02-2cc3-472d-99b4-2d229ab6d2a0"


    ''' The InterfaceID of the default interface of this class.

    Public Const InterfaceId As String = "7925a9cf-4f9b-43c9-8f83-3c2076416ce2"

    ''' The EventsId of the default events of this class.

    Public Const EventsId As String = "6ec5d8dc-3816-4860-abae-6d9dc2f9ec75"

    ' A creatable COM class must have a Public Sub New()
    ' with no parameters, otherwise, the class will not be
    ' registered in the COM registry and cannot be created
    ' via CreateObject.

    Public Sub New()
        MyBase.New()
    End Sub


    ''' The function is called when the assembly is registered for COM interoperability,
    ''' for example by the <i>regasm.exe</i> utility.


    <System.Runtime.InteropServices.ComRegisterFunctionAttribute()> _
    Public Shared Sub Register(ByVal t As Type)
        ComRegistration.RegisterControl(t)

    End Sub

    ''' The function is called when the assembly is unregistered for COM interoperability,
    ''' for example by the <i>regasm.exe</i> utility.

    <System.Runtime.InteropServices.ComUnregisterFunctionAttribute()> _
    Public Shared Sub Unregister(ByVal t As Type)
        ComRegistration.UnregisterControl(t)

    End Sub
    Private cSMS_User As String
    Public Property SMS_User() As String
        Get
            Return cSMS_User
        End Get
        Set(value As String)
            cSMS_User = value
        End Set
    End Property
    Private cSMS_Pass As String
    Public Property SMS_Pass() As String
        Get
            Return cSMS_Pass
        End Get
        Set(value As String)
            cSMS_Pass = value
        End Set
    End Property
    Public smsNumber As String
    Public Property SMS_Number() As String
        Get
            Return smsNumber
        End Get
        Set(value As String)
            smsNumber = value
        End Set
    End Property
    ''' <summary>
    ''' Reading the smsUrl field directly skips the default that SMS_URL supplies.
    ''' </summary>
    Public smsUrl As String
    Public Property SMS_URL() As String
        Get
            ' An empty string also equals Nothing here, so setting "" makes the next read store
            ' and return the default address.
            If smsUrl = Nothing Then smsUrl = "http://www.2972.ir/api"
            Return smsUrl
        End Get
        Set(value As String)
            smsUrl = value
        End Set
    End Property
    Public smsService As Integer
    Public Property SMS_Service() As Integer
        Get
            Return smsService
        End Get
        Set(value As Integer)
            smsService = value
        End Set
    End Property
    ''' <summary>
    ''' The parameter SMS_Number is the gateway error code and hides the SMS_Number property inside
    ''' this getter.
    ''' </summary>
    Public ReadOnly Property SMS_Error(ByVal SMS_Number As Integer) As String
        Get
            ' smsService picks the gateway: 0 to 4 map to cls_Evvilin, cls_WebSMS, cls_Lorranex,
            ' cls_ParsSMS and cls_Fentedor, and any other value gives Nothing.
            Select Case smsService
                Case 0
                    Return cls_Evvilin.SMS_Error(SMS_Number)
                Case 1
                    Return cls_WebSMS.SMS_Error(SMS_Number)
                Case 2
                    Return cls_Lorranex.SMS_Error(SMS_Number)
                Case 3
                    Return cls_ParsSMS.SMS_Error(SMS_Number)
                Case 4
                    ' cls_Fentedor takes the code as a String, so it is converted with CStr here.
                    Return cls_Fentedor.SMS_Error(CStr(SMS_Number))
            End Select
            Return Nothing
        End Get
    End Property
    ''' <param name="User">EvviLin Sms App UserNAme</param>
    ''' <param name="Pass">EvviLin Sms App Password(SMS_User,SMS_Pass) -&gt; Default ""</param>
    ''' <returns>If Connect Return True Eles Return False</returns>
    Public Function SMS_Connect(Optional ByVal User As String = "", Optional ByVal Pass As String = "") As Boolean
        ' An empty argument keeps the stored value, so this call cannot clear a user name or
        ' password.
        If User <> "" Then SMS_User = User
        If Pass <> "" Then SMS_Pass = Pass
        ' Services 1 to 4 get SMS_Number before connecting; service 0 connects with user and
        ' password only.
        Select Case smsService
            Case 0
                Return cls_Evvilin.SMS_Connect(SMS_User, SMS_Pass)
            Case 1
                cls_WebSMS.SMS_Number = SMS_Number
                Return cls_WebSMS.SMS_Connect(SMS_User, SMS_Pass)
            Case 2
                cls_Lorranex.SMS_Number = SMS_Number
                Return cls_Lorranex.SMS_Connect(SMS_User, SMS_Pass)
            Case 3
                cls_ParsSMS.SMS_Number = SMS_Number
                Return cls_ParsSMS.SMS_Connect(SMS_User, SMS_Pass)
            Case 4
                cls_Fentedor.SMS_Number = SMS_Number
                Return cls_Fentedor.SMS_Connect(SMS_User, SMS_Pass)
            Case Else
                Return False
        End Select

    End Function
    Private Const Len_Send As Integer = 90
    ''' <summary>Send SMS text message function for Iran telecoms Provider</summary>
    ''' <param name="cMobile">Receiver Celphone number</param>
    ''' <param name="cMessage">Message text text for send</param>
    ''' <param name="Err_sms">If not send SMS ,Return Error Status (below Help)</param>
    ''' <returns>If error return 0 eles return RequestId to can load delivery status SMS</returns>
    Public Function SMS_Send(ByVal cMobile As String, ByVal cMessage As String, ByRef Err_sms As Integer) As Double
        ' An unknown service returns 0, the error value, without setting Err_sms.
        Select Case smsService
            Case 0
                Return cls_Evvilin.SMS_Send(cMobile, cMessage, Err_sms)
            Case 1
                Return cls_WebSMS.SMS_Send(cMobile, cMessage, Err_sms)
            Case 2
                Return cls_Lorranex.SMS_Send(cMobile, cMessage, Err_sms)
            Case 3
                Return cls_ParsSMS.SMS_Send(cMobile, cMessage, Err_sms)
            Case 4
                Return cls_Fentedor.SMS_Send(cMobile, cMessage, Err_sms)
            Case Else
                Return 0
        End Select
    End Function
    Public Enum SMS_Status_Delivery
        Peding = 1
        Recive = 2
        Not_Recive = 3
    End Enum
    ''' <summary>Send Array SMS text message for Iran telecoms </summary>
    ''' <param name="Mobiles">Array Celphone number</param>
    ''' <param name="Messages">Array Message Text if mor then len_Send(90) character Not send </param>
    ''' <param name="SMS_IDs">Array of request ID for load delivery SMS Status</param>
    ''' <returns>if Tedad &lt;=0 -&gt; Id eles if ==Array.Lenght sign all SMS Send and SMS_ID &lt;-num_Err eles number array SMS Send</returns>
    Public Function SMS_Send_Array_Net_No_Split(ByRef Mobiles() As String, ByRef Messages() As String, ByRef SMS_IDs() As Double) As Integer
        ' An unknown service returns 0 and leaves SMS_IDs untouched.
        Select Case smsService
            Case 0
                Return cls_Evvilin.SMS_Send_Array_Net_No_Split(Mobiles, Messages, SMS_IDs)
            Case 1
                Return cls_WebSMS.SMS_Send_Array_Net_No_Split(Mobiles, Messages, SMS_IDs)
            Case 2
                Return cls_Lorranex.SMS_Send_Array_Net_No_Split(Mobiles, Messages, SMS_IDs)
            Case 3
                Return cls_ParsSMS.SMS_Send_Array_Net_No_Split(Mobiles, Messages, SMS_IDs)
            Case 4
                Return cls_Fentedor.SMS_Send_Array_Net_No_Split(Mobiles, Messages, SMS_IDs)
            Case Else
                Return 0
        End Select
    End Function
    ''' <summary>Get status Send SMS By Obj_Send.SMS_Send function and SMS_IDs</summary>
    ''' <param name="SMS_IDs">return by obj_send SMS_Send function</param>
    ''' <param name="Err_sms">If Function Connect Faild Return Error Number(look to site)</param>
    ''' <returns>if error return NULL Else return Array of status negative number == fit and if null == error SMS </returns>
    ''' <remarks>if Err_sms -&gt; SMS Not Connect  &lt;-999 -&gt; Sytax SMS_IDs &lt;-997 -&gt; arry SMS_IDs.Count &lt;  real items (in NetWork Array SMS_IDs Must have Error number if error) &gt;-999 error Numeber</remarks>
    Public Function SMS_Status(ByRef SMS_IDs() As Double, ByRef Err_sms As Integer) As Integer()
        ' An unknown service returns Nothing and leaves Err_sms unchanged.
        Select Case smsService
            Case 0
                Return cls_Evvilin.SMS_Status(SMS_IDs, Err_sms)
            Case 1
                Return cls_WebSMS.SMS_Status(SMS_IDs, Err_sms)
            Case 2
                Return cls_Lorranex.SMS_Status(SMS_IDs, Err_sms)
            Case 3
                Return cls_ParsSMS.SMS_Status(SMS_IDs, Err_sms)
            Case 4
                Return cls_Fentedor.SMS_Status(SMS_IDs, Err_sms)
            Case Else
                Return Nothing
        End Select
    End Function
    Public Enum SMS_Status_Delivery_MCI
        Recive = 1
        Fail = 2
        Recive_MCI = 8
        Not_Recive_MCI = 16
    End Enum
    Public Function SMS_Status_MCI(ByRef SMS_IDs() As Double, ByRef Err_sms As Integer) As Integer()

        ' Only service 0 has an MCI status call; every other service gets Nothing.
        Select Case smsService
            Case 0
                Return cls_Evvilin.SMS_Status_MCI(SMS_IDs, Err_sms)
            Case Else
                Return Nothing
        End Select
    End Function
    ''' <summary>
    ''' An unknown service returns 0 and leaves all four arrays untouched.
    ''' </summary>
    Public Function SMS_Recive_Net(ByRef SMS_IDs() As Double, ByRef Mobiles() As String, ByRef Messages() As String, ByRef Reciv_Date() As Date) As Integer
        Select Case smsService
            Case 0
                Return cls_Evvilin.SMS_Recive_Net(SMS_IDs, Mobiles, Messages, Reciv_Date)
            Case 1
                Return cls_WebSMS.SMS_Recive_Net(SMS_IDs, Mobiles, Messages, Reciv_Date)
            Case 2
                Return cls_Lorranex.SMS_Recive_Net(SMS_IDs, Mobiles, Messages, Reciv_Date)
            Case 3
                Return cls_ParsSMS.SMS_Recive_Net(SMS_IDs, Mobiles, Messages, Reciv_Date)
            Case 4
                Return cls_Fentedor.SMS_Recive_Net(SMS_IDs, Mobiles, Messages, Reciv_Date)
            Case Else
                Return 0
        End Select
    End Function
    Public Function Change_Pass(ByVal New_Pass As String) As Integer
        ' Only service 0 can change the password; other services return 0 and change nothing.
        Select Case smsService
            Case 0
                Return cls_Evvilin.Change_Pass(New_Pass)
            Case Else
                Return 0
        End Select
    End Function
    Public Function Proxy_Set(ByVal Proxy_Addres As String, ByVal Proxy_Port As Integer, Optional ByVal Proxy_UserName As String = "", Optional ByVal Proxy_Pass As String = "") As Boolean
        ' A new proxy is built on every call, and credentials are always attached, even when both
        ' are empty strings.
        Dim myP As New System.Net.WebProxy(Proxy_Addres, Proxy_Port)
        myP.Credentials = New System.Net.NetworkCredential(Proxy_UserName, Proxy_Pass)
        ' Only the gateway class selected at call time receives the proxy, so after changing
        ' SMS_Service call Proxy_Set again.
        Select Case smsService
            Case 0
                Return cls_Evvilin.Proxy_Set(myP)
            Case 1
                Return cls_WebSMS.Proxy_Set(myP)
            Case 2
                Return cls_Lorranex.Proxy_Set(myP)
            Case 3
                Return cls_ParsSMS.Proxy_Set(myP)
            Case 4
                Return cls_Fentedor.Proxy_Set(myP)
            Case Else
                Return False
        End Select
    End Function
End Class
