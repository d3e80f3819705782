' Holds the types that asynchronous SOAP calls to an SMS web service hand back: one
' XML-serializable record of a send's outcome, and a set of event-argument classes. Each
' event-argument class keeps the results array, error, cancel flag and user state given to its
' Friend constructor, so only code in the same assembly can build one. Its read-only properties
' first call RaiseExceptionIfNecessary, which throws if the call failed or was cancelled, and only
' then cast one fixed slot of the array to the expected type. Most classes read slot 0 as Result
' and later slots as extra values, so every property's index must match the order in which the
' results array is filled.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SMS_Evvilin
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.18408"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.mellezo.ir/")>  _
    Partial Public Class SendSmsResult
        
        ''' <summary>
        ''' Stays Nothing, not an empty array, until a setter or the XML deserializer assigns it, so
        ''' callers must check for Nothing before reading Length or looping over it.
        ''' </summary>
        Private messageIdsField() As Long
        
        ''' <summary>
        ''' Value-type fields start at 0, and if the XML omits the matching element the deserializer
        ''' leaves them there, so a 0 here cannot be told apart from a value that was never sent.
        ''' </summary>
        Private sendIdField As Integer
        
        ''' <summary>
        ''' Held as Long while SendId and the count fields are Integer, so a cost above
        ''' Integer.MaxValue fits here but would throw OverflowException if passed through CInt.
        ''' </summary>
        Private sendCostField As Long
        
        ''' <summary>
        ''' No check ties this count to the length of MessageIds; the two are set independently and
        ''' may disagree.
        ''' </summary>
        Private smsCountField As Integer
        
        Private receiversCountField As Integer
        
        ''' <summary>
        ''' Any Integer is accepted as is, including negatives; nothing in this class gives meaning
        ''' to particular values.
        ''' </summary>
        Private stateField As Integer
        
        '''<remarks/>
        Public Property MessageIds() As Long()
            Get
                ' Returns the stored array itself rather than a copy, so changing an element
                ' through the returned reference changes this object too.
                Return Me.messageIdsField
            End Get
            Set
                ' Keeps the caller's array reference, so later edits the caller makes to that
                ' array show up here; assigning Nothing clears the field.
                Me.messageIdsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SendId() As Integer
            Get
                Return Me.sendIdField
            End Get
            Set
                Me.sendIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SendCost() As Long
            Get
                Return Me.sendCostField
            End Get
            Set
                Me.sendCostField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SmsCount() As Integer
            Get
                Return Me.smsCountField
            End Get
            Set
                Me.smsCountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReceiversCount() As Integer
            Get
                Return Me.receiversCountField
            End Get
            Set
                Me.receiversCountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property State() As Integer
            Get
                Return Me.stateField
            End Get
            Set
                ' Like every setter in this class, this one stores the value without validation,
                ' so the object holds whatever the XML or the caller supplied.
                Me.stateField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendSmsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Set once by the constructor and never replaced; each property below reads one index of
        ''' it, so the array's length and order decide which properties can succeed.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to this assembly. The exception, cancelled flag and userState
        ''' go to AsyncCompletedEventArgs, which exposes them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                ' Throws before any cast: a TargetInvocationException wrapping Error when the call
                ' failed, or InvalidOperationException when it was cancelled, so a failed call's
                ' array is never read.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 is converted to Long; a boxed Long comes back unchanged and a Nothing
                ' slot yields 0, because converting Nothing to a value type gives its default.
                ' Example: results {42L, ids} gives Result 42.
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pMessageIds() As Long()
            Get
                ' Slot 1 is cast to a Long array; Nothing passes through as Nothing, while an
                ' array of another element type, such as Integer(), raises InvalidCastException
                ' instead of being converted element by element.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Long())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class OneSendCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only slot 0 is read in this class, so any further entries the array holds cannot be
        ''' reached through it.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference without copying; a later change to the caller's array
            ' would change what Result returns.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' The conversion from Object also accepts other numeric boxes, so a boxed Integer
                ' widens to Long, but a String that is not numeric throws InvalidCastException.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetLastMessageIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as the other single-result classes: the Long result sits in slot 0 and
        ''' nothing else is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                ' Nothing is cached, so each read repeats the failure check and the conversion,
                ' and a failed call throws on every read, not only the first.
                Me.RaiseExceptionIfNecessary
                ' A Nothing or missing result reads as 0, which is indistinguishable from a real 0
                ' returned by the service.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class OneReceiveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array's slot 0 is expected to hold a String in this class, not a Long.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Checked first, as in every getter here, so a cancelled call throws
                ' InvalidOperationException rather than returning Nothing.
                Me.RaiseExceptionIfNecessary
                ' Unlike the Long getters, a Nothing slot stays Nothing rather than becoming a
                ' default, so callers must check before using String members.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class OneCreditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Also String-typed in slot 0; any number in the text is not parsed here.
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
                ' Returns the text as stored; a caller who wants a numeric value must convert it
                ' and handle a failed conversion itself.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Send1SmsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two slots are read: the Long result in slot 0 and a single Long, not an array, in slot
        ''' 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' Reads slot 0 independently of pMessageId, so a caller can read either property
                ' alone and in any order.
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pMessageId() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' A single Long in slot 1; with results {0L, Nothing} this returns 0, the same
                ' value as an explicitly returned zero.
                Return CType(Me.results(1),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendSms2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same slot layout as SendSmsCompletedEventArgs: Long result in slot 0, Long array in slot
        ''' 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pMessageIds() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the array held in slot 1 without copying, so element changes made by one
                ' handler are seen by any other code reading the same event arguments.
                Return CType(Me.results(1),Long())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendSms21CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Three slots are read here, in the order result, ids, send id.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pMessageIds() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' The ids come from slot 1 and the send id from slot 2 here, whereas
                ' SendSmsToPortCompletedEventArgs puts the send id in slot 1 and the ids in slot
                ' 2, so indexes cannot be copied between the two classes.
                Return CType(Me.results(1),Long())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pSendId() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' If the array has only two entries, this throws IndexOutOfRangeException after
                ' the failure check passes, while Result and pMessageIds still work.
                Return CType(Me.results(2),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendSms3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This class exposes a SendSmsResult from slot 1 and offers no property for slot 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property result() As SendSmsResult
            Get
                ' Called before the index is touched, so a failed call throws its wrapped error
                ' even if the array is Nothing or too short.
                Me.RaiseExceptionIfNecessary
                ' Reads slot 1; a results array with a single entry makes this throw
                ' IndexOutOfRangeException. A Nothing slot returns Nothing, so its properties
                ' cannot be read without a check.
                Return CType(Me.results(1),SendSmsResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendSmsToPortCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot order here is result, send id, ids.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pSendId() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' The send id is read as Long from slot 1, though SendSmsResult.SendId is an
                ' Integer; copying one into the other needs a narrowing conversion that can
                ' overflow.
                Return CType(Me.results(1),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pMessageIds() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 2 holds the ids here, unlike SendSms21CompletedEventArgs where they sit in
                ' slot 1.
                Return CType(Me.results(2),Long())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendSms4CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two Long slots: the result in slot 0 and a send id in slot 1, with no message ids.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pSendId() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns 0 when slot 1 is Nothing, so a missing send id looks like id 0.
                Return CType(Me.results(1),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetSendInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Pairs a Long result in slot 0 with a full SendSmsResult record in slot 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' The Long in slot 0 and the record in slot 1 are read separately; nothing here
                ' checks that they agree.
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pResult() As SendSmsResult
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the SendSmsResult instance held in the array, not a copy, so setting its
                ' properties changes what later reads of pResult see.
                Return CType(Me.results(1),SendSmsResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetMessageIdsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Three slots: Long result, Long ids array, Integer statuses array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pMessageIds() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' pMessageIds and pStatuses are independent casts of slots 1 and 2; nothing here
                ' checks that they have the same length, so pairing them by index relies on how
                ' the array was filled.
                Return CType(Me.results(1),Long())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pStatuses() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                ' Cast to Integer(), so a Long() in slot 2 would raise InvalidCastException rather
                ' than be narrowed element by element.
                Return CType(Me.results(2),Integer())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetMessageStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result in slot 0 and an Integer statuses array in slot 1; no ids are returned with it.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pStatuses() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                ' May return Nothing when slot 1 is Nothing; only the Long and Integer getters
                ' turn Nothing into 0.
                Return CType(Me.results(1),Integer())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetRealMessageStatusesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same slot layout as GetMessageStatusCompletedEventArgs.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pStatuses() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                ' Read from slot 1, which this class treats as Integer() just like the plain
                ' status call.
                Return CType(Me.results(1),Integer())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendSmsTCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same two-slot layout as SendSmsCompletedEventArgs: Long result and Long ids array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pMessageIds() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing slot returns Nothing, not an empty array, so a loop over the result
                ' needs a check first.
                Return CType(Me.results(1),Long())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendSms2TCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two slots again: Long result in slot 0 and Long ids array in slot 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pMessageIds() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' Same cast as pMessageIds in the other send classes; an array of another element
                ' type fails rather than converting.
                Return CType(Me.results(1),Long())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendSms3TCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Like SendSms3CompletedEventArgs, this class reads only slot 1 and leaves slot 0 without
        ''' a property.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property result() As SendSmsResult
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the record itself, so its MessageIds array is shared with the array held
                ' by this object.
                Return CType(Me.results(1),SendSmsResult)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetMessageStatusTCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Long result in slot 0 and Integer statuses in slot 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pStatuses() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                ' Each read repeats the failure check and returns the same array reference from
                ' slot 1.
                Return CType(Me.results(1),Integer())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetRealMessageStatusesTCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as GetRealMessageStatusesCompletedEventArgs.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pStatuses() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                ' Statuses come back as Integer(), so callers comparing them with a Long field
                ' need a widening conversion.
                Return CType(Me.results(1),Integer())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCreditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Both values here are Long: the result in slot 0 and a credit value in slot 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pCredit() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing slot yields 0, so a missing credit cannot be told apart from a credit
                ' of 0.
                Return CType(Me.results(1),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetReceivedSmsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Long result in slot 0 and a single String in slot 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pRecieved() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the String as stored, Nothing included; any structure inside the text is
                ' not split or parsed here.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetReceivedSms2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Six slots are read, in the order result, messages, senders, smsc, ids, entered dates.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pMessages() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' The String arrays in slots 1 to 4 are cast separately; nothing checks that they
                ' have equal lengths, so matching a message to its sender by index relies on how
                ' the array was filled.
                Return CType(Me.results(1),String())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pFroms() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 2 here; the same property in GetReceivedSms3CompletedEventArgs also reads
                ' slot 2.
                Return CType(Me.results(2),String())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pSmsc() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' Present only in this class; its slot 3 is why the ids and dates here sit one
                ' index later than in GetReceivedSms3CompletedEventArgs.
                Return CType(Me.results(3),String())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pMessageIds() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' Ids are Strings here, unlike the Long ids of the send classes, so they cannot be
                ' passed where a Long() is expected without conversion.
                Return CType(Me.results(4),String())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pEnteredDate() As Date()
            Get
                Me.RaiseExceptionIfNecessary
                ' Cast to Date(); an array of Strings in slot 5 would raise InvalidCastException
                ' rather than be parsed.
                Return CType(Me.results(5),Date())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetReceivedSms3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Five slots, without smsc, so ids sit in slot 3 and dates in slot 4; index code copied
        ''' from GetReceivedSms2CompletedEventArgs must shift down by one after slot 2.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pMessages() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pFroms() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pMessageIds() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 3 here, where GetReceivedSms2CompletedEventArgs reads smsc.
                Return CType(Me.results(3),String())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pEnteredDate() As Date()
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 4 here, against slot 5 in GetReceivedSms2CompletedEventArgs; reading index
                ' 5 in this class would throw IndexOutOfRangeException on a five-entry array.
                Return CType(Me.results(4),Date())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetReportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result here is Integer, not Long, and slot 1 holds a DataTable.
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
                ' Converts slot 0 to Integer; a boxed Long larger than Integer.MaxValue would
                ' throw OverflowException here.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pReport() As DataTable
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the DataTable held in the array, so rows added or removed by one reader
                ' are seen by every later read.
                Return CType(Me.results(1),DataTable)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Six slots: Integer result, then number, credit, name, role and user id in slots 1 to 5.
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
                ' Integer result in slot 0, converted the same way as the other Integer getters,
                ' with Nothing giving 0.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pSmsNumber() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' String from slot 1; Nothing stays Nothing.
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pCredit() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' Credit is Long here, matching pCredit in GetCreditCompletedEventArgs, though it
                ' sits in slot 2 instead of slot 1.
                Return CType(Me.results(2),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pName() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' String from slot 3, returned as stored.
                Return CType(Me.results(3),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pRole() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Integer from slot 4; Nothing reads as 0.
                Return CType(Me.results(4),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property pUserId() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Last slot read; an array shorter than six entries throws
                ' IndexOutOfRangeException here even when the earlier properties succeed.
                Return CType(Me.results(5),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ChangePasswordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only an Integer result in slot 0 is exposed.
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
                ' A Nothing result reads as 0, so a missing value and a returned 0 look the same
                ' to the caller.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetSmsCostCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two Integer slots: result in slot 0 and cost in slot 1.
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
                ' Integer, so a boxed Long beyond Integer range in slot 0 throws
                ' OverflowException.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property cost() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Cost is Integer here, while SendSmsResult.SendCost is Long; copying that Long
                ' into this type would need a narrowing conversion.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ContactInsertCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only an Integer result in slot 0 is exposed.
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
                ' The failure check runs before the cast, so a failed insert throws its wrapped
                ' error rather than returning 0.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ContactUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same single-slot Integer layout as ContactInsertCompletedEventArgs.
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
                ' Nothing in slot 0 reads as 0, the same as a returned zero.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ContactAddToGroupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Single Integer slot, like the other contact classes.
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
                ' Last getter of the set; like the rest, it throws for a failed or cancelled call
                ' before casting slot 0 to Integer.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
End Namespace
