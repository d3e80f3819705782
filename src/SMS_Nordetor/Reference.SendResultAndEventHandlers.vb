' Declares the send-result enumeration used by this SOAP client's XML serialization, together with
' the delegate types that receive each asynchronous web method's completion. The enum is a plain
' value type whose members are numbered in declaration order. Each delegate takes the sender and
' the matching typed completion-arguments object, except that all of them follow the same
' two-parameter shape so they can be attached to the proxy's completion events.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SMS_Nordetor
    
    ''' <summary>
    ''' XmlType ties the enum to the XML namespace named in the attribute, so serialized values must
    ''' carry that namespace to be read back into this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18408"), _
     System.Serializable(), _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/")> _
    Public Enum wsSendResault
        ''' <summary>
        ''' Success is the first member, so its value is 0 and it is also what an unassigned
        ''' wsSendResault variable holds; a zero default therefore reads as success.
        ''' </summary>
        Success
        ''' <summary>
        ''' XmlSerializer writes and reads these members by name, so renaming one changes the XML
        ''' text expected, while reordering changes only the numeric values seen in code.
        ''' </summary>
        SendError
        InvalidCredit
        InvalidMessage
        InvalidSender
        InvalidRecipient
        InvalidLogin
        ServerIsDown
        AccessDenied
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub AccountInfoCompletedEventHandler(ByVal sender As Object, ByVal e As AccountInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub AddContactCompletedEventHandler(ByVal sender As Object, ByVal e As AddContactCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub CheckMessageIDsCompletedEventHandler(ByVal sender As Object, ByVal e As CheckMessageIDsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetMultiStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetMultiStatusCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetReceiveMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As GetReceiveMessagesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetStatusCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub SendSMSCompletedEventHandler(ByVal sender As Object, ByVal e As SendSMSCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub SendSMS_UDHCompletedEventHandler(ByVal sender As Object, ByVal e As SendSMS_UDHCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub SendSMS_DateCompletedEventHandler(ByVal sender As Object, ByVal e As SendSMS_DateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub SendSMS2CompletedEventHandler(ByVal sender As Object, ByVal e As SendSMS2CompletedEventArgs)
    
End Namespace
