' Stands in for the outside SMS gateways' accounts and message store, shared by the five
' gateway replacements. Accounts come from accounts.txt (user,password,line number); messages
' live in memory for as long as the program runs. Program serves one request at a time.
Imports System.IO
Imports System.Text.RegularExpressions

Public Class Account
    Public User, Password, Line As String
End Class

Public Class Message
    Public Id As Long
    Public Owner As Account
    Public Sender, Recipient, Text As String
    Public Time As Date

    ''' <summary>The time as the gateways send it.</summary>
    Public ReadOnly Property Stamp As String
        Get
            Return Time.ToString("yyyy-MM-dd HH:mm:ss")
        End Get
    End Property
End Class

Public Module GatewayStore
    Public ReadOnly Accounts As New List(Of Account)
    Private ReadOnly Messages As New List(Of Message)
    Private LastId As Long = 1000

    Sub New()
        For Each row As String In File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "accounts.txt"))
            Dim cells() As String = row.Split(","c)
            If cells.Length = 3 Then Accounts.Add(New Account With {.User = cells(0), .Password = cells(1), .Line = cells(2)})
        Next
    End Sub

    ''' <summary>The account for this user and password, or Nothing.</summary>
    Public Function Login(ByVal user As String, ByVal password As String) As Account
        Return Accounts.Find(Function(a) a.User = user AndAlso a.Password = password)
    End Function

    ''' <summary>Keeps a message from the account's line and returns its new ID.</summary>
    Public Function Send(ByVal account As Account, ByVal recipient As String, ByVal text As String) As Long
        LastId += 1
        Messages.Add(New Message With {.Id = LastId, .Owner = account, .Sender = account.Line, .Recipient = recipient, .Text = text, .Time = Now})
        Return LastId
    End Function

    ''' <summary>
    ''' The status code of one message: delivered for a mobile number (09 and nine more digits) or
    ''' an account's line, notDelivered for any other recipient, unknown for an ID that this
    ''' account was never given.
    ''' </summary>
    Public Function Status(ByVal account As Account, ByVal id As Long, ByVal delivered As Integer, ByVal notDelivered As Integer, ByVal unknown As Integer) As Integer
        Dim sent As Message = Messages.Find(Function(m) m.Id = id AndAlso m.Owner Is account)
        If account Is Nothing OrElse sent Is Nothing Then Return unknown
        If Regex.IsMatch(sent.Recipient, "^09\d{9}$") OrElse Accounts.Exists(Function(a) a.Line = sent.Recipient) Then Return delivered
        Return notDelivered
    End Function

    ''' <summary>The messages sent to the account's line, oldest first; none without an account.</summary>
    Public Function Inbox(ByVal account As Account) As List(Of Message)
        Return Messages.FindAll(Function(m) account IsNot Nothing AndAlso m.Recipient = account.Line)
    End Function
End Module
