' Defines the event-argument types handed to the completion callbacks of the asynchronous calls on
' an SMS web-service client. Each type extends AsyncCompletedEventArgs, keeping the error, cancel
' flag and user state in the base class and the call's return values in a private object array.
' Each read-only property first lets the base class throw if the call failed or was cancelled.
' Only then does it cast one fixed slot of that array to its declared type. Slot 0 always feeds
' Result, and the later slots feed the extra values in order, so whoever builds the array must
' fill it in that same layout.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SMS_Nordetor

    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members instead of into them, and
    ''' DesignerCategory("code") makes the designer open the file as plain code; the other classes
    ''' below carry the same pair.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")> _
    Public Class SendSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the array reference exactly as the constructor received it; no property writes to
        ''' it, and each property reads one fixed index from it.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend scope means only code in this assembly can create these arguments; exception,
        ''' cancelled and userState go straight to the base class, which exposes them as Error,
        ''' Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As wsSendResault
            Get
                ' This must run before the array is touched: when Error is set it throws a
                ' TargetInvocationException wrapping that error, and when Cancelled is true it
                ' throws InvalidOperationException, so a failed call never reaches a results array
                ' that may be empty or Nothing.
                Me.RaiseExceptionIfNecessary()
                ' Slot 0 carries the primary return value; if that element holds some other type
                ' the cast throws InvalidCastException, and a Nothing element comes back as
                ' Nothing.
                Return CType(Me.results(0), wsSendResault)
            End Get
        End Property

        Public ReadOnly Property IDs() As Long()
            Get
                Me.RaiseExceptionIfNecessary()
                ' Slot 1 holds the ID array; CType on a Nothing element yields Nothing rather than
                ' an empty array, so callers should test for Nothing before reading its Length.
                Return CType(Me.results(1), Long())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same layout as SendSMSCompletedEventArgs: slot 0 is Result and slot 1 is IDs, each guarded
    ''' by the same exception check.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")> _
    Public Class SendSMS2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As wsSendResault
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), wsSendResault)
            End Get
        End Property

        Public ReadOnly Property IDs() As Long()
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(1), Long())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same two-slot layout again, with Result in slot 0 and IDs in slot 1.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")> _
    Public Class SendSMS_DateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As wsSendResault
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), wsSendResault)
            End Get
        End Property

        Public ReadOnly Property IDs() As Long()
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(1), Long())
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")> _
    Public Class CheckMessageIDsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Only Result is exposed here, so any elements past slot 0 in the array are never read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Integer()
            Get
                Me.RaiseExceptionIfNecessary()
                ' Slot 0 is read as a whole Integer array; as with the ID arrays, a Nothing
                ' element gives Nothing.
                Return CType(Me.results(0), Integer())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same two-slot layout as the other sending calls, with Result in slot 0 and IDs in slot 1.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")> _
    Public Class SendSMS_UDHCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As wsSendResault
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), wsSendResault)
            End Get
        End Property

        Public ReadOnly Property IDs() As Long()
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(1), Long())
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")> _
    Public Class GetStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary()
                ' Unlike the array results, a Nothing element here does not stay Nothing:
                ' CType(Nothing, Integer) gives 0, so a missing value reads the same as a real
                ' zero.
                Return CType(Me.results(0), Integer)
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")> _
    Public Class GetMultiStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Same single-slot pattern as CheckMessageIDsCompletedEventArgs, returning an Integer
        ''' array from slot 0.
        ''' </summary>
        Public ReadOnly Property Result() As Integer()
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Integer())
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")> _
    Public Class GetReceiveMessagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Needs at least four elements, because the properties below read slots 0 through 3.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As wsSendResault
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), wsSendResault)
            End Get
        End Property

        ''' <summary>
        ''' Slot 1; each string array in this class comes from its own slot and is cast separately.
        ''' </summary>
        Public ReadOnly Property messages() As String()
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(1), String())
            End Get
        End Property

        Public ReadOnly Property fromnumbers() As String()
            Get
                Me.RaiseExceptionIfNecessary()
                ' Slot 2; reading it raises IndexOutOfRangeException if the array has fewer than
                ' three elements.
                Return CType(Me.results(2), String())
            End Get
        End Property

        Public ReadOnly Property receivedates() As String()
            Get
                Me.RaiseExceptionIfNecessary()
                ' Slot 3, the highest index this class reads; it stays a string array and is not
                ' parsed into dates here.
                Return CType(Me.results(3), String())
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")> _
    Public Class AccountInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' This array must hold at least five elements, because linenumbers reads slot 4.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As wsSendResault
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), wsSendResault)
            End Get
        End Property

        Public ReadOnly Property balance() As Long
            Get
                Me.RaiseExceptionIfNecessary()
                ' A Nothing element converts to 0 instead of throwing, so an absent value looks
                ' the same as a zero one.
                Return CType(Me.results(1), Long)
            End Get
        End Property

        Public ReadOnly Property smsprice_fa() As Integer
            Get
                Me.RaiseExceptionIfNecessary()
                ' Slot 2, converted to Integer; a value outside Integer range or of an
                ' incompatible type makes CType throw.
                Return CType(Me.results(2), Integer)
            End Get
        End Property

        Public ReadOnly Property smsprice_en() As Integer
            Get
                Me.RaiseExceptionIfNecessary()
                ' Slot 3, converted in the same way as the slot before it.
                Return CType(Me.results(3), Integer)
            End Get
        End Property

        Public ReadOnly Property linenumbers() As Long()
            Get
                Me.RaiseExceptionIfNecessary()
                ' Slot 4; with a results array of, for example, four elements, this read throws
                ' IndexOutOfRangeException even though the other four properties work.
                Return CType(Me.results(4), Long())
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")> _
    Public Class AddContactCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary()
                ' A single Integer from slot 0; as in GetStatusCompletedEventArgs, a Nothing
                ' element reads as 0.
                Return CType(Me.results(0), Integer)
            End Get
        End Property
    End Class

End Namespace
