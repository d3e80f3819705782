' A host program using SMSDLL: sends one SMS, then prints its ID (or the error text), its
' delivery status and the inbox. App.config points the gateway clients at their addresses.
' Usage: SMSDLL.Example.exe service user password line recipient text
Module Program
    Sub Main(ByVal args() As String)
        Dim sms As New SMS_DLL.SMS_Sender_lib With {.SMS_Service = CInt(args(0)), .SMS_Number = args(3)}
        sms.SMS_Connect(args(1), args(2))
        Dim err As Integer
        Dim id As Double = sms.SMS_Send(args(4), args(5), err)
        If id = 0 Then
            Console.WriteLine("Not sent: " & sms.SMS_Error(err))
            Return
        End If
        Console.WriteLine("Message ID: " & id)
        Dim statuses() As Integer = sms.SMS_Status({id}, err)
        Console.WriteLine("Delivery status: " & If(statuses Is Nothing, "not available", String.Join(", ", statuses)))
        Dim ids() As Double = Nothing, mobiles() As String = Nothing, messages() As String = Nothing, dates() As Date = Nothing
        sms.SMS_Recive_Net(ids, mobiles, messages, dates)
        Console.WriteLine("Inbox:")
        For i As Integer = 0 To messages.Length - 1
            Console.WriteLine("  " & dates(i) & "  from " & mobiles(i) & ": " & messages(i))
        Next
    End Sub
End Module
