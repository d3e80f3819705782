' Wraps the results of asynchronous SOAP calls in typed event-argument objects and declares the
' delegates that deliver them. Each class keeps the object array it is constructed with and
' exposes one read-only property per slot. Every getter first calls RaiseExceptionIfNecessary, so
' a failed or cancelled call surfaces as an exception instead of a value, and only then converts
' its fixed slot to the declared type. In each class shown, slot 0 is read as the Integer Result
' and later slots follow in a fixed order, so whatever fills the array must keep that order.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SMS_Websms
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these accessors, and the DesignerCategory
    ''' of code keeps design tools from opening the class in a visual designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getMessageStatusesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds a reference to the caller's array rather than a copy, so changing that array after
        ''' construction changes what the properties return.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to this assembly; the error, cancellation flag and user state
        ''' go to the base class, which RaiseExceptionIfNecessary later consults.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' Throws a TargetInvocationException wrapping the recorded error when the call
                ' failed, or an InvalidOperationException when it was cancelled; the slot is read
                ' only after this check, so a failed call never yields a default value.
                Me.RaiseExceptionIfNecessary
                ' CType uses VB's runtime conversion, so a Nothing in slot 0 reads as 0 rather
                ' than throwing, which makes a missing result look the same as a returned 0.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property statuses() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' An array cast, unlike the Integer case, passes Nothing through, so statuses can
                ' be Nothing and callers must check it before indexing.
                Return CType(Me.results(1),Long())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getMessagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property count() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' count comes from slot 1 and messages from slot 2; this class never compares
                ' them, so count and the length of messages can differ without any error here.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property messages() As gMessageArray()
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing in slot 2 comes back as Nothing here, not as an array with no
                ' elements.
                Return CType(Me.results(2),gMessageArray())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class accountInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slots 0 through 10 are read by this class, so the array needs at least 11 elements; for
        ''' example balance reads slot 1 and remain_smse reads slot 10, and a shorter array makes
        ''' the higher getters throw IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property balance() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property price_f() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property price_e() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property sms_number() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' sms_number is the only scalar String slot in this class; a Nothing value is
                ' returned unchanged.
                Return CType(Me.results(4),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property sent_sms_f() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(5),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property sent_sms_e() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(6),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property groups() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' groups and the reseller property after it return String arrays that can be
                ' Nothing, in the same way as statuses.
                Return CType(Me.results(7),String())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property reseller() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(8),String())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property remain_smsf() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(9),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property remain_smse() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(10),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class customerSharjCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same pattern with two slots: the Integer Result in slot 0 and status in slot 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' As with Result, a Nothing in slot 1 reads as status 0.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub accountInfoCompletedEventHandler(ByVal sender As Object, ByVal e As accountInfoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub customerSharjCompletedEventHandler(ByVal sender As Object, ByVal e As customerSharjCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub getMessageStatusesCompletedEventHandler(ByVal sender As Object, ByVal e As getMessageStatusesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub getMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As getMessagesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub multiSendCompletedEventHandler(ByVal sender As Object, ByVal e As multiSendCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub reserveAddCompletedEventHandler(ByVal sender As Object, ByVal e As reserveAddCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub reserveDelCompletedEventHandler(ByVal sender As Object, ByVal e As reserveDelCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub sendCompletedEventHandler(ByVal sender As Object, ByVal e As sendCompletedEventArgs)
    
End Namespace
