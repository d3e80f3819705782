' A SOAP client over HTTP for a remote SMS service. It offers operations to send messages (one at
' a time or in arrays), fetch received messages as strings or DataSets, query delivery and get
' account info. Each operation comes in three forms: a blocking function that calls Invoke; a pair
' of Async overloads that call InvokeAsync with a cached SendOrPostCallback; and a private handler
' that wraps the result in a matching CompletedEventArgs class and raises the public event. The
' endpoint comes from application settings in the constructor. Url and UseDefaultCredentials are
' shadowed so the class can track whether credentials were chosen explicitly.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SMS_Lorranex
    
    ''' <summary>
    ''' Every operation below uses document/literal wrapped style. The parameter names of each proxy
    ''' function become the element names in the request, so renaming a parameter changes what the
    ''' service receives. The first string of each SoapDocumentMethodAttribute is the SOAP action,
    ''' which must match the service.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="smsSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class sms
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each OperationCompleted field is Nothing until the first Async call for its operation.
        ''' The delegate is then created once and reused for every later call of that operation,
        ''' including calls that overlap.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private doSendArraySMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private doSendSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private doReceiveSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private doReceiveSMSDSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private doReceiveSMSAllOperationCompleted As System.Threading.SendOrPostCallback
        
        Private doReceiveSMSAllDSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getDeliveryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has set UseDefaultCredentials through the shadowing property, or when
        ''' the constructor finds a non-local URL. Only the Url setter reads it, to decide whether
        ''' changing endpoints may switch default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The Url property is initialized before the credential check below, so the check sees the
        ''' configured endpoint.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowing Url setter. MyBase.Url has not been set
            ' yet, so IsLocalFileSystemWebService returns False for it and the setter only stores
            ' the value.
            Me.Url = My.MySettings.Default.SMS_DLL_ir_sms1000_sms
            ' For a configured URL with host localhost and port 8080, the test is True: 8080 is at
            ' least 1024. Default credentials are then switched on.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Going through the shadowing property sets the explicit flag to True as a side
                ' effect. That is why the next line must come after this one and reset it.
                Me.UseDefaultCredentials = true
                ' False marks the credentials as chosen by this constructor rather than by a
                ' caller. A later move to a non-local URL may then undo them.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag is set to True, so later Url changes never
                ' alter UseDefaultCredentials on their own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows means only code holding a reference typed as sms reaches this setter. Code that
        ''' sets Url through a SoapHttpClientProtocol or base-typed reference goes straight to the
        ''' base property and skips the credential check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The test compares the old URL, still in MyBase.Url, with the new value, so it
                ' must run before the assignment below. AndAlso means the new value is only parsed
                ' when the first two conditions hold. For example, going from localhost:8080 to a
                ' remote host on port 80 while the flag is False turns default credentials off.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Setting MyBase rather than Me avoids the shadowing setter, so the explicit
                    ' flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, including False, counts as an explicit choice. After that, moving
        ''' between local and remote URLs leaves the credential setting as the caller left it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        Public Event doSendArraySMSCompleted As doSendArraySMSCompletedEventHandler
        
        Public Event doSendSMSCompleted As doSendSMSCompletedEventHandler
        
        Public Event doReceiveSMSCompleted As doReceiveSMSCompletedEventHandler
        
        Public Event doReceiveSMSDSCompleted As doReceiveSMSDSCompletedEventHandler
        
        Public Event doReceiveSMSAllCompleted As doReceiveSMSAllCompletedEventHandler
        
        Public Event doReceiveSMSAllDSCompleted As doReceiveSMSAllDSCompletedEventHandler
        
        Public Event getDeliveryCompleted As getDeliveryCompletedEventHandler
        
        Public Event getInfoCompleted As getInfoCompletedEventHandler
        
        ''' <summary>
        ''' Invoke takes an empty argument array here, since New Object(-1) {} has zero elements,
        ''' and returns the response values in order. Element 0 is the return value. Server faults
        ''' and transport failures come out of Invoke as exceptions rather than through the returned
        ''' string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state, for callers that do not need to tell overlapping
        ''' calls apart when the completed event fires.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync()
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState passed here comes back in the event args, and it is the key that
        ''' CancelAsync takes to cancel this particular call.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The handler receives the InvokeCompletedEventArgs that InvokeAsync produced.
        ''' HelloWorldCompletedEvent is the backing field VB creates for the event. With no
        ''' subscribers the result is dropped and nothing is raised.
        ''' </summary>
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied unchanged into the typed
                ' args. Any failure is therefore only seen when a handler reads Result or Error.
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The three arrays and the Boolean array are sent as given and in this order. The client
        ''' does not compare their lengths. The reply is read as a string array taken from element 0
        ''' of the results.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/doSendArraySMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function doSendArraySMS(ByVal uUsername As String, ByVal uPassword As String, ByVal uNumber As String, ByVal uCellphone() As String, ByVal uMessage() As String, ByVal uFarsi() As Boolean) As String()
            Dim results() As Object = Me.Invoke("doSendArraySMS", New Object() {uUsername, uPassword, uNumber, uCellphone, uMessage, uFarsi})
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Same as the seven-argument overload, with a Nothing user state.
        ''' </summary>
        Public Overloads Sub doSendArraySMSAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uNumber As String, ByVal uCellphone() As String, ByVal uMessage() As String, ByVal uFarsi() As Boolean)
            Me.doSendArraySMSAsync(uUsername, uPassword, uNumber, uCellphone, uMessage, uFarsi, Nothing)
        End Sub
        
        Public Overloads Sub doSendArraySMSAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uNumber As String, ByVal uCellphone() As String, ByVal uMessage() As String, ByVal uFarsi() As Boolean, ByVal userState As Object)
            If (Me.doSendArraySMSOperationCompleted Is Nothing) Then
                Me.doSendArraySMSOperationCompleted = AddressOf Me.OndoSendArraySMSOperationCompleted
            End If
            Me.InvokeAsync("doSendArraySMS", New Object() {uUsername, uPassword, uNumber, uCellphone, uMessage, uFarsi}, Me.doSendArraySMSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Follows the same pattern as the HelloWorld handler: nothing is raised unless the
        ''' doSendArraySMSCompleted event has a subscriber.
        ''' </summary>
        Private Sub OndoSendArraySMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.doSendArraySMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent doSendArraySMSCompleted(Me, New doSendArraySMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a single uCellphones string and a single uFarsi flag rather than arrays, and
        ''' returns one string from element 0 of the results.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/doSendSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function doSendSMS(ByVal uUsername As String, ByVal uPassword As String, ByVal uNumber As String, ByVal uCellphones As String, ByVal uMessage As String, ByVal uFarsi As Boolean) As String
            Dim results() As Object = Me.Invoke("doSendSMS", New Object() {uUsername, uPassword, uNumber, uCellphones, uMessage, uFarsi})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub doSendSMSAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uNumber As String, ByVal uCellphones As String, ByVal uMessage As String, ByVal uFarsi As Boolean)
            Me.doSendSMSAsync(uUsername, uPassword, uNumber, uCellphones, uMessage, uFarsi, Nothing)
        End Sub
        
        Public Overloads Sub doSendSMSAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uNumber As String, ByVal uCellphones As String, ByVal uMessage As String, ByVal uFarsi As Boolean, ByVal userState As Object)
            If (Me.doSendSMSOperationCompleted Is Nothing) Then
                Me.doSendSMSOperationCompleted = AddressOf Me.OndoSendSMSOperationCompleted
            End If
            Me.InvokeAsync("doSendSMS", New Object() {uUsername, uPassword, uNumber, uCellphones, uMessage, uFarsi}, Me.doSendSMSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the raw async results in doSendSMSCompletedEventArgs, so Result rethrows any
        ''' stored error on access.
        ''' </summary>
        Private Sub OndoSendSMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.doSendSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent doSendSMSCompleted(Me, New doSendSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' uLastRowID is boxed as a Long into the argument array and serialized with the request.
        ''' The reply is read back as a single string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/doReceiveSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function doReceiveSMS(ByVal uUsername As String, ByVal uPassword As String, ByVal uLastRowID As Long) As String
            Dim results() As Object = Me.Invoke("doReceiveSMS", New Object() {uUsername, uPassword, uLastRowID})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub doReceiveSMSAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uLastRowID As Long)
            Me.doReceiveSMSAsync(uUsername, uPassword, uLastRowID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the lazily created doReceiveSMSOperationCompleted callback, so repeated calls share
        ''' one delegate instance.
        ''' </summary>
        Public Overloads Sub doReceiveSMSAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uLastRowID As Long, ByVal userState As Object)
            If (Me.doReceiveSMSOperationCompleted Is Nothing) Then
                Me.doReceiveSMSOperationCompleted = AddressOf Me.OndoReceiveSMSOperationCompleted
            End If
            Me.InvokeAsync("doReceiveSMS", New Object() {uUsername, uPassword, uLastRowID}, Me.doReceiveSMSOperationCompleted, userState)
        End Sub
        
        Private Sub OndoReceiveSMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.doReceiveSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent doReceiveSMSCompleted(Me, New doReceiveSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same arguments as doReceiveSMS, but the response element is deserialized into
        ''' a System.Data.DataSet, and element 0 is cast to that type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/doReceiveSMSDS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function doReceiveSMSDS(ByVal uUsername As String, ByVal uPassword As String, ByVal uLastRowID As Long) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("doReceiveSMSDS", New Object() {uUsername, uPassword, uLastRowID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub doReceiveSMSDSAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uLastRowID As Long)
            Me.doReceiveSMSDSAsync(uUsername, uPassword, uLastRowID, Nothing)
        End Sub
        
        Public Overloads Sub doReceiveSMSDSAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal uLastRowID As Long, ByVal userState As Object)
            If (Me.doReceiveSMSDSOperationCompleted Is Nothing) Then
                Me.doReceiveSMSDSOperationCompleted = AddressOf Me.OndoReceiveSMSDSOperationCompleted
            End If
            Me.InvokeAsync("doReceiveSMSDS", New Object() {uUsername, uPassword, uLastRowID}, Me.doReceiveSMSDSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The typed args built here expose the DataSet through Result, which throws if the call
        ''' failed or was cancelled.
        ''' </summary>
        Private Sub OndoReceiveSMSDSOperationCompleted(ByVal arg As Object)
            If (Not (Me.doReceiveSMSDSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent doReceiveSMSDSCompleted(Me, New doReceiveSMSDSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only the username and password. The reply is read as one string from element 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/doReceiveSMSAll", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function doReceiveSMSAll(ByVal uUsername As String, ByVal uPassword As String) As String
            Dim results() As Object = Me.Invoke("doReceiveSMSAll", New Object() {uUsername, uPassword})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub doReceiveSMSAllAsync(ByVal uUsername As String, ByVal uPassword As String)
            Me.doReceiveSMSAllAsync(uUsername, uPassword, Nothing)
        End Sub
        
        Public Overloads Sub doReceiveSMSAllAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal userState As Object)
            If (Me.doReceiveSMSAllOperationCompleted Is Nothing) Then
                Me.doReceiveSMSAllOperationCompleted = AddressOf Me.OndoReceiveSMSAllOperationCompleted
            End If
            Me.InvokeAsync("doReceiveSMSAll", New Object() {uUsername, uPassword}, Me.doReceiveSMSAllOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises doReceiveSMSAllCompleted only when a handler is attached, as in the other
        ''' completion handlers.
        ''' </summary>
        Private Sub OndoReceiveSMSAllOperationCompleted(ByVal arg As Object)
            If (Not (Me.doReceiveSMSAllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent doReceiveSMSAllCompleted(Me, New doReceiveSMSAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The DataSet counterpart of doReceiveSMSAll. The response is cast straight to DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/doReceiveSMSAllDS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function doReceiveSMSAllDS(ByVal uUsername As String, ByVal uPassword As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("doReceiveSMSAllDS", New Object() {uUsername, uPassword})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub doReceiveSMSAllDSAsync(ByVal uUsername As String, ByVal uPassword As String)
            Me.doReceiveSMSAllDSAsync(uUsername, uPassword, Nothing)
        End Sub
        
        Public Overloads Sub doReceiveSMSAllDSAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal userState As Object)
            If (Me.doReceiveSMSAllDSOperationCompleted Is Nothing) Then
                Me.doReceiveSMSAllDSOperationCompleted = AddressOf Me.OndoReceiveSMSAllDSOperationCompleted
            End If
            Me.InvokeAsync("doReceiveSMSAllDS", New Object() {uUsername, uPassword}, Me.doReceiveSMSAllDSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds doReceiveSMSAllDSCompletedEventArgs from the raw invoke results and raises the
        ''' event when it has subscribers.
        ''' </summary>
        Private Sub OndoReceiveSMSAllDSOperationCompleted(ByVal arg As Object)
            If (Not (Me.doReceiveSMSAllDSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent doReceiveSMSAllDSCompleted(Me, New doReceiveSMSAllDSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends uUsername and uReturnIDs as two strings in that order, and returns the string in
        ''' element 0 of the response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getDelivery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getDelivery(ByVal uUsername As String, ByVal uReturnIDs As String) As String
            Dim results() As Object = Me.Invoke("getDelivery", New Object() {uUsername, uReturnIDs})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getDeliveryAsync(ByVal uUsername As String, ByVal uReturnIDs As String)
            Me.getDeliveryAsync(uUsername, uReturnIDs, Nothing)
        End Sub
        
        Public Overloads Sub getDeliveryAsync(ByVal uUsername As String, ByVal uReturnIDs As String, ByVal userState As Object)
            If (Me.getDeliveryOperationCompleted Is Nothing) Then
                Me.getDeliveryOperationCompleted = AddressOf Me.OngetDeliveryOperationCompleted
            End If
            Me.InvokeAsync("getDelivery", New Object() {uUsername, uReturnIDs}, Me.getDeliveryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the getDelivery async outcome to subscribers of getDeliveryCompleted wrapped in
        ''' getDeliveryCompletedEventArgs.
        ''' </summary>
        Private Sub OngetDeliveryOperationCompleted(ByVal arg As Object)
            If (Not (Me.getDeliveryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getDeliveryCompleted(Me, New getDeliveryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the username and password and returns the single string in the response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getInfo(ByVal uUsername As String, ByVal uPassword As String) As String
            Dim results() As Object = Me.Invoke("getInfo", New Object() {uUsername, uPassword})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getInfoAsync(ByVal uUsername As String, ByVal uPassword As String)
            Me.getInfoAsync(uUsername, uPassword, Nothing)
        End Sub
        
        Public Overloads Sub getInfoAsync(ByVal uUsername As String, ByVal uPassword As String, ByVal userState As Object)
            If (Me.getInfoOperationCompleted Is Nothing) Then
                Me.getInfoOperationCompleted = AddressOf Me.OngetInfoOperationCompleted
            End If
            Me.InvokeAsync("getInfo", New Object() {uUsername, uPassword}, Me.getInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises getInfoCompleted with the wrapped results when a handler is attached.
        ''' </summary>
        Private Sub OngetInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.getInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getInfoCompleted(Me, New getInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class. The userState must be the object given to one of the Async
        ''' overloads. A cancelled call still raises its completed event, with Cancelled set to
        ''' True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or the String.Empty instance (the check compares by reference), returns
            ' False without parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed string. Through the
            ' Url setter, such a value can therefore throw before MyBase.Url is changed.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Typed event args for HelloWorldCompleted. The base class holds the error, the cancelled flag
    ''' and the user state; this class adds the raw results array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class HelloWorldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array InvokeAsync returned. Element 0 holds the operation's return value when the
        ''' call succeeded.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly, such as the completion handlers of sms, creates
        ''' these args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws before any cast if the call failed or was cancelled. A stored error comes
                ' out wrapped in a TargetInvocationException; a cancelled call raises an
                ' InvalidOperationException. Handlers should check Error or Cancelled first if
                ' they do not want to catch those.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Typed event args for doSendArraySMSCompleted, exposing the string array returned by the
    ''' service.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class doSendArraySMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String()
            Get
                ' Reading Result after a failed or cancelled send throws here, so the cast below
                ' only runs on a successful reply.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Typed event args for doSendSMSCompleted, exposing the single string returned by the service.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class doSendSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Checks the stored error and the cancelled flag before returning the string.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Typed event args for doReceiveSMSCompleted, exposing the received data as the string
    ''' returned by the service.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class doReceiveSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws for a failed or cancelled receive instead of returning a value.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Typed event args for doReceiveSMSDSCompleted. The result is the deserialized DataSet rather
    ''' than a string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class doReceiveSMSDSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Guards the DataSet cast below: element 0 is only read when the call completed
                ' without error or cancellation.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
End Namespace
