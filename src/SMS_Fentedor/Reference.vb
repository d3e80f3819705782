' Calls a remote SMS SOAP service over HTTP using RPC-style messages. SMSWebService wraps five
' operations, each with a blocking form that returns the service's error string and fills ByRef
' outputs, and an Async pair that returns at once and later raises a matching Completed event. The
' blocking forms unpack the object array from Invoke by position, while the Async forms route
' InvokeAsync results through a private callback into a per-operation CompletedEventArgs class
' that reads the same positions on demand. ArrayList and ArrayVariableData are data holders that
' the serializer maps to and from SOAP types, and the Url and UseDefaultCredentials properties
' share one flag that decides when default credentials are dropped.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SMS_Fentedor
    
    ''' <summary>
    ''' All five operations go through the base protocol's Invoke and InvokeAsync, so timeout, proxy
    ''' and credential settings made on an instance apply to every call it makes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SMSWebService Binding", [Namespace]:="urn:SMSWebService")>  _
    Public Class SMSWebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback handed to InvokeAsync for SENDSMS; it stays Nothing until the first async send
        ''' and is then reused, and the next four fields follow the same pattern for their own
        ''' operations.
        ''' </summary>
        Private SENDSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreaditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AboutOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendVariableDataOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has set UseDefaultCredentials through this class, or when the
        ''' configured URL is not local; while it is False the Url setter may switch default
        ''' credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The endpoint is read from the application settings, so pointing at another server is
            ' a configuration change rather than a code change.
            Me.Url = My.MySettings.Default.SMS_DLL_SMS_Fentedor_SMSWebService_
            ' A local endpoint gets the process's default credentials, but the flag is left False
            ' so that moving Url to a remote host later withdraws them. A non-empty URL that Uri
            ' cannot parse makes this check throw, so construction fails.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any other URL counts as an explicit choice, so later Url changes never touch
                ' credentials on this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than overrides, so code holding this object through a base-class
        ''' reference sets the base Url directly and skips the credential reset below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are withdrawn only when all three hold: the old URL is
                ' local, nobody set UseDefaultCredentials through this class, and the new URL is
                ' not local. For example, moving from localhost on port 8080 to a remote host
                ' turns them off, while moving from localhost on port 80 changes nothing, because
                ' ports below 1024 do not count as local.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False; going through
                    ' Me.UseDefaultCredentials would record the change as an explicit choice.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also Shadows, so only assignments made through this class type record the choice in the
        ''' flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Nothing sets the flag back to False after construction, so every later Url
                ' change keeps whatever credential setting the caller chose.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event SENDSMSCompleted As SENDSMSCompletedEventHandler
        
        '''<remarks/>
        Public Event CreaditCompleted As CreaditCompletedEventHandler
        
        '''<remarks/>
        Public Event AboutCompleted As AboutCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSMSCompleted As GetSMSCompletedEventHandler
        
        '''<remarks/>
        Public Event SendVariableDataCompleted As SendVariableDataCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://203.0.113.10/webservice/server.php/SENDSMS", RequestNamespace:="", ResponseNamespace:="")>  _
        Public Function SENDSMS(ByVal UserName As String, ByVal Password As String, ByVal LineNumber As String, ByVal Recivers As String, ByVal SMSMSG As String, <System.Xml.Serialization.SoapElementAttribute(DataType:="date")> ByVal SendDate As Date, <System.Xml.Serialization.SoapElementAttribute(DataType:="time")> ByVal SendTime As Date, ByVal SendClass As Integer, ByRef SendCount As String, ByRef SendID As Integer) As <System.Xml.Serialization.SoapElementAttribute("Error")> String
            ' Only the eight ByVal arguments are sent; SendCount and SendID are outputs whose
            ' incoming values are ignored. Invoke returns the response parts in order: slot 0
            ' holds the value mapped to the Error element, then the outputs. SendDate and SendTime
            ' are serialized as an XML date and an XML time, so only the date part of one and the
            ' time-of-day part of the other reach the service.
            Dim results() As Object = Me.Invoke("SENDSMS", New Object() {UserName, Password, LineNumber, Recivers, SMSMSG, SendDate, SendTime, SendClass})
            ' Option Strict Off lets these casts compile; a slot holding Nothing gives Nothing for
            ' a String and 0 for an Integer.
            SendCount = CType(results(1),String)
            ' SendID is an Integer here but a String in SendVariableData, following each
            ' operation's declared response type.
            SendID = CType(results(2),Integer)
            ' The returned string is the service's own error text; SOAP faults and transport
            ' failures surface as exceptions thrown from Invoke instead.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SENDSMSAsync(ByVal UserName As String, ByVal Password As String, ByVal LineNumber As String, ByVal Recivers As String, ByVal SMSMSG As String, ByVal SendDate As Date, ByVal SendTime As Date, ByVal SendClass As Integer)
            ' With a Nothing userState, handlers cannot tell this call apart from other stateless
            ' calls through UserState.
            Me.SENDSMSAsync(UserName, Password, LineNumber, Recivers, SMSMSG, SendDate, SendTime, SendClass, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SENDSMSAsync(ByVal UserName As String, ByVal Password As String, ByVal LineNumber As String, ByVal Recivers As String, ByVal SMSMSG As String, ByVal SendDate As Date, ByVal SendTime As Date, ByVal SendClass As Integer, ByVal userState As Object)
            ' The delegate is created on first use and cached, so repeated async sends reuse one
            ' callback instead of allocating a new one each time.
            If (Me.SENDSMSOperationCompleted Is Nothing) Then
                Me.SENDSMSOperationCompleted = AddressOf Me.OnSENDSMSOperationCompleted
            End If
            ' The operation name string selects the SOAP mapping declared on the blocking SENDSMS,
            ' so its date and time attributes apply here as well. The callback runs when the
            ' response arrives, and userState is carried through to the event arguments unchanged.
            Me.InvokeAsync("SENDSMS", New Object() {UserName, Password, LineNumber, Recivers, SMSMSG, SendDate, SendTime, SendClass}, Me.SENDSMSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the framework's completion arguments into the operation-specific type; the
        ''' other four On...OperationCompleted methods work the same way for their operations.
        ''' </summary>
        Private Sub OnSENDSMSOperationCompleted(ByVal arg As Object)
            ' SENDSMSCompletedEvent is the backing field VB creates for the SENDSMSCompleted
            ' event; when no handler is attached, the result, including any error, is dropped
            ' silently.
            If (Not (Me.SENDSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error and Cancelled are passed on without inspection, so a failed call
                ' still raises the event and the event arguments decide when to throw.
                RaiseEvent SENDSMSCompleted(Me, New SENDSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://203.0.113.10/webservice/server.php/Creadit", RequestNamespace:="", ResponseNamespace:="")>  _
        Public Function Creadit(ByVal UserName As String, ByVal Password As String, ByRef RemainUnit As String, ByRef SendUnit As String) As <System.Xml.Serialization.SoapElementAttribute("Error")> String
            ' Only the user name and password are sent; RemainUnit and SendUnit come back as
            ' strings in slots 1 and 2 and are not parsed.
            Dim results() As Object = Me.Invoke("Creadit", New Object() {UserName, Password})
            RemainUnit = CType(results(1),String)
            SendUnit = CType(results(2),String)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreaditAsync(ByVal UserName As String, ByVal Password As String)
            Me.CreaditAsync(UserName, Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreaditAsync(ByVal UserName As String, ByVal Password As String, ByVal userState As Object)
            If (Me.CreaditOperationCompleted Is Nothing) Then
                Me.CreaditOperationCompleted = AddressOf Me.OnCreaditOperationCompleted
            End If
            Me.InvokeAsync("Creadit", New Object() {UserName, Password}, Me.CreaditOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreaditOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreaditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreaditCompleted(Me, New CreaditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://203.0.113.10/webservice/server.php/About", RequestNamespace:="", ResponseNamespace:="")>  _
        Public Function About(ByRef SoftwareVer As String, ByRef WebserviceVer As String, ByRef JoomlaComponentVer As String) As <System.Xml.Serialization.SoapElementAttribute("Error")> String
            ' An array declared with upper bound -1 has no elements, matching an operation that
            ' takes no inputs; four strings come back in slots 0 to 3.
            Dim results() As Object = Me.Invoke("About", New Object(-1) {})
            SoftwareVer = CType(results(1),String)
            WebserviceVer = CType(results(2),String)
            JoomlaComponentVer = CType(results(3),String)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AboutAsync()
            Me.AboutAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AboutAsync(ByVal userState As Object)
            If (Me.AboutOperationCompleted Is Nothing) Then
                Me.AboutOperationCompleted = AddressOf Me.OnAboutOperationCompleted
            End If
            Me.InvokeAsync("About", New Object(-1) {}, Me.AboutOperationCompleted, userState)
        End Sub
        
        Private Sub OnAboutOperationCompleted(ByVal arg As Object)
            If (Not (Me.AboutCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AboutCompleted(Me, New AboutCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://203.0.113.10/webservice/server.php/GetSMS", RequestNamespace:="", ResponseNamespace:="")>  _
        Public Function GetSMS(ByVal UserName As String, ByVal Password As String, ByVal Method As String, ByRef CountRecive As Integer, ByRef ReciveData() As ArrayList) As <System.Xml.Serialization.SoapElementAttribute("Error")> String
            ' Method is sent as an opaque string; slot 1 holds the received count and slot 2 the
            ' array of message records.
            Dim results() As Object = Me.Invoke("GetSMS", New Object() {UserName, Password, Method})
            ' CountRecive and ReciveData are separate response parts, and nothing here ties the
            ' count to the array's length.
            CountRecive = CType(results(1),Integer)
            ' This property is an array of the local ArrayList class, as is
            ' GetSMSCompletedEventArgs.ReciveData, which reads the same result slot.
            ReciveData = CType(results(2),ArrayList())
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSMSAsync(ByVal UserName As String, ByVal Password As String, ByVal Method As String)
            Me.GetSMSAsync(UserName, Password, Method, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSMSAsync(ByVal UserName As String, ByVal Password As String, ByVal Method As String, ByVal userState As Object)
            If (Me.GetSMSOperationCompleted Is Nothing) Then
                Me.GetSMSOperationCompleted = AddressOf Me.OnGetSMSOperationCompleted
            End If
            Me.InvokeAsync("GetSMS", New Object() {UserName, Password, Method}, Me.GetSMSOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSMSCompleted(Me, New GetSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://203.0.113.10/webservice/server.php/SendVariableData", RequestNamespace:="", ResponseNamespace:="")>  _
        Public Function SendVariableData(ByVal UserName As String, ByVal Password As String, ByVal LineNumber As String, ByVal VariableData() As ArrayVariableData, <System.Xml.Serialization.SoapElementAttribute(DataType:="date")> ByVal SendDate As Date, <System.Xml.Serialization.SoapElementAttribute(DataType:="time")> ByVal SendTime As Date, ByVal SendClass As Integer, ByRef SendCount As String, ByRef SendID As String) As <System.Xml.Serialization.SoapElementAttribute("Error")> String
            ' VariableData goes out as a SOAP-encoded array with one ArrayVariableData per entry,
            ' each pairing a receiver with its own message text, whereas SENDSMS sends a single
            ' SMSMSG together with the Recivers string.
            Dim results() As Object = Me.Invoke("SendVariableData", New Object() {UserName, Password, LineNumber, VariableData, SendDate, SendTime, SendClass})
            SendCount = CType(results(1),String)
            SendID = CType(results(2),String)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendVariableDataAsync(ByVal UserName As String, ByVal Password As String, ByVal LineNumber As String, ByVal VariableData() As ArrayVariableData, ByVal SendDate As Date, ByVal SendTime As Date, ByVal SendClass As Integer)
            Me.SendVariableDataAsync(UserName, Password, LineNumber, VariableData, SendDate, SendTime, SendClass, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendVariableDataAsync(ByVal UserName As String, ByVal Password As String, ByVal LineNumber As String, ByVal VariableData() As ArrayVariableData, ByVal SendDate As Date, ByVal SendTime As Date, ByVal SendClass As Integer, ByVal userState As Object)
            If (Me.SendVariableDataOperationCompleted Is Nothing) Then
                Me.SendVariableDataOperationCompleted = AddressOf Me.OnSendVariableDataOperationCompleted
            End If
            ' Same argument order as the blocking call; changing the order here alone would shift
            ' every value the service receives.
            Me.InvokeAsync("SendVariableData", New Object() {UserName, Password, LineNumber, VariableData, SendDate, SendTime, SendClass}, Me.SendVariableDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendVariableDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendVariableDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendVariableDataCompleted(Me, New SendVariableDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base method, which cancels the pending call that was started with
            ' this same userState; that call's Completed event then reports Cancelled, and reading
            ' any of its result properties throws.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL counts as local for the credential rules: the host must equal
        ''' localhost, ignoring case, and the port must be 1024 or above. A numeric loopback address
        ''' is not treated as local, because only the host name is compared.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' A null or empty URL is never local, so neither the constructor nor the Url
                ' setter changes credentials because of it.
                Return false
            End If
            ' Throws UriFormatException for a relative or malformed URL, and the exception
            ' propagates out of the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' A URL without an explicit port takes its scheme's default, 80 for http, so a plain
            ' localhost URL fails the port test and is not local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18408"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:SMSWebService")>  _
    Public Class ArrayList
        
        ''' <summary>
        ''' Holds one received message as returned by GetSMS; its four properties are plain get/set
        ''' wrappers with no validation, and the serializer fills them by name within the service's
        ''' SOAP namespace.
        ''' </summary>
        Private lineNumberField As Integer
        
        Private senderField As String
        
        Private sMSPMField As String
        
        Private timeStampField As String
        
        '''<remarks/>
        Public Property LineNumber() As Integer
            Get
                Return Me.lineNumberField
            End Get
            Set
                Me.lineNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Sender() As String
            Get
                Return Me.senderField
            End Get
            Set
                Me.senderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SMSPM() As String
            Get
                Return Me.sMSPMField
            End Get
            Set
                Me.sMSPMField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TimeStamp() As String
            Get
                Return Me.timeStampField
            End Get
            Set
                Me.timeStampField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18408"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:SMSWebService")>  _
    Public Class ArrayVariableData
        
        ''' <summary>
        ''' One entry of a SendVariableData request, pairing a receiver with its message text; the
        ''' serializer reads both properties to build the SOAP array.
        ''' </summary>
        Private reciverField As String
        
        Private sMSMSGField As String
        
        '''<remarks/>
        Public Property Reciver() As String
            Get
                Return Me.reciverField
            End Get
            Set
                Me.reciverField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SMSMSG() As String
            Get
                Return Me.sMSMSGField
            End Get
            Set
                Me.sMSMSGField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SENDSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw response parts in the same order as the blocking SENDSMS call: error text, send
        ''' count and send ID.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only this assembly can create these arguments; in this code only the proxy's
        ''' completion callback does.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' RaiseExceptionIfNecessary throws InvalidOperationException when the call was
                ' cancelled, and a TargetInvocationException wrapping Error when it failed, so
                ' results is read only after a successful call. Every property in these event
                ' argument classes guards the same way.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property SendCount() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property SendID() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' As in the blocking call, a slot holding Nothing converts to 0.
                Return CType(Me.results(2),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreaditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same layout as SENDSMSCompletedEventArgs; slots 1 and 2 hold the remaining and sent
        ''' units as unparsed strings.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property RemainUnit() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property SendUnit() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AboutCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Four response parts: the error text followed by three version strings, in the order the
        ''' blocking About unpacks them.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property SoftwareVer() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property WebserviceVer() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property JoomlaComponentVer() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 1 is the received count and slot 2 the message array. ReciveData returns the stored
        ''' array itself, so changes one handler makes to it are seen by every other handler of the
        ''' same event.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property CountRecive() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property ReciveData() As ArrayList()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),ArrayList())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendVariableDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' SendID is a String here, unlike the Integer SendID in SENDSMSCompletedEventArgs, so code
        ''' that handles both kinds of send cannot share one ID type.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property SendCount() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property SendID() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
End Namespace
