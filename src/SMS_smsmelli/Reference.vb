' SOAP client proxy for a remote SMS service with two RPC-style operations, sending a message and
' querying credit. Each operation comes in a blocking form and an event-based asynchronous form.
' In the asynchronous path, the Async method lazily creates a cached callback delegate and starts
' InvokeAsync. The base class then calls the matching On…OperationCompleted method, which wraps
' the outcome in a typed event-args object and raises the Completed event. The constructor reads
' the endpoint from application settings. The shadowed Url and UseDefaultCredentials properties
' share a flag, so default credentials that were switched on automatically for a local endpoint
' are switched off again when the URL moves to a non-local one.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SMS_smsmelli
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="smsserverBinding", [Namespace]:="urn:smsserver")>  _
    Public Class smsserver
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first SendSMSAsync call and reused for every later call on this instance.
        ''' </summary>
        Private SendSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCreditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor switched default credentials on by itself; any
        ''' assignment through the UseDefaultCredentials property sets it to true.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The endpoint comes from the application settings, so changing the target server
            ' needs no code change.
            Me.Url = My.MySettings.Default.SMS_DLL_com_smsmelli_www_smsserver
            ' For a localhost endpoint on port 1024 or higher, the current Windows credentials are
            ' sent, but this is marked as not explicit so the Url setter can undo it.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays false.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any assignment, even one that repeats the current value, marks the choice as
                ' explicit so later Url changes leave it alone.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event SendSMSCompleted As SendSMSCompletedEventHandler
        
        Public Event GetCreditCompleted As GetCreditCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("SendSMS", RequestNamespace:="www.smsmelli.com", ResponseNamespace:="www.smsmelli.com")>  _
        Public Function SendSMS(ByVal fromNum As String, ByVal toNum As String, ByVal messageContent As String, ByVal messageType As String, ByVal user As String, ByVal pass As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Invoke serializes the six arguments in this order as the RPC parameters and blocks
            ' until the reply arrives. The reply's "return" element becomes results(0), and a SOAP
            ' fault is thrown as an exception here.
            Dim results() As Object = Me.Invoke("SendSMS", New Object() {fromNum, toNum, messageContent, messageType, user, pass})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendSMSAsync(ByVal fromNum As String, ByVal toNum As String, ByVal messageContent As String, ByVal messageType As String, ByVal user As String, ByVal pass As String)
            Me.SendSMSAsync(fromNum, toNum, messageContent, messageType, user, pass, Nothing)
        End Sub
        
        Public Overloads Sub SendSMSAsync(ByVal fromNum As String, ByVal toNum As String, ByVal messageContent As String, ByVal messageType As String, ByVal user As String, ByVal pass As String, ByVal userState As Object)
            ' Lazy creation means the delegate is allocated once per proxy instance, not once per
            ' call.
            If (Me.SendSMSOperationCompleted Is Nothing) Then
                Me.SendSMSOperationCompleted = AddressOf Me.OnSendSMSOperationCompleted
            End If
            ' Control returns at once. The same userState later appears on the completion args and
            ' is the key that CancelAsync uses to find this call.
            Me.InvokeAsync("SendSMS", New Object() {fromNum, toNum, messageContent, messageType, user, pass}, Me.SendSMSOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendSMSOperationCompleted(ByVal arg As Object)
            ' SendSMSCompletedEvent is the hidden backing field Visual Basic creates for the
            ' event; it is Nothing when no handler is attached, so no args object is built.
            If (Not (Me.SendSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through unchanged, so the handler's Result read
                ' throws for a failed or cancelled call.
                RaiseEvent SendSMSCompleted(Me, New SendSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("GetCredit", RequestNamespace:="www.smsmelli.com", ResponseNamespace:="www.smsmelli.com")>  _
        Public Function GetCredit(ByVal user As String, ByVal pass As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Only the two credential arguments are sent; the reply's return value is the credit
            ' as text.
            Dim results() As Object = Me.Invoke("GetCredit", New Object() {user, pass})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetCreditAsync(ByVal user As String, ByVal pass As String)
            Me.GetCreditAsync(user, pass, Nothing)
        End Sub
        
        Public Overloads Sub GetCreditAsync(ByVal user As String, ByVal pass As String, ByVal userState As Object)
            ' Same lazy caching as SendSMSAsync, with a separate delegate per operation.
            If (Me.GetCreditOperationCompleted Is Nothing) Then
                Me.GetCreditOperationCompleted = AddressOf Me.OnGetCreditOperationCompleted
            End If
            Me.InvokeAsync("GetCredit", New Object() {user, pass}, Me.GetCreditOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCreditOperationCompleted(ByVal arg As Object)
            ' GetCreditCompletedEvent is likewise Nothing when no handler is subscribed.
            If (Not (Me.GetCreditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCreditCompleted(Me, New GetCreditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Pass the userState given to SendSMSAsync or GetCreditAsync to cancel that call; its
        ''' Completed event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether default credentials are switched on automatically, and off again, by the
        ''' constructor and the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL counts as non-local, and no Uri is built.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A malformed or relative URL makes this constructor throw UriFormatException.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply parts from the SendSMS call; element 0 holds the service's return string.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws for a cancelled or failed send instead of returning the reply string.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCreditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The credit value is returned as text, converted from element 0 after the same error and
        ''' cancellation check.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
