Imports System.Net
Imports System.Net.Sockets
Imports Xunit

<Collection("Gateway")>
Public Class ProxyTests
    ''' <summary>
    ''' A loopback gateway address never goes through a proxy, so service 2 runs in a domain of its
    ''' own whose gateway address is a name that does not resolve: only the proxy can reach it.
    ''' </summary>
    <Fact>
    Public Sub GatewayCallsGoThroughTheProxyThatProxySetNames()
        ' Port 0 lets the system pick a free port, which is read back from LocalEndpoint and
        ' handed to the other domain.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        ' The listener task is started before the domain connects, so an accept is already waiting
        ' when the library sends its request.
        Dim requestLine As Task(Of String) = Task.Run(Function() ServeOneRequest(listener))
        ' The new domain gets a copy of the current setup and so reads the same config. It also
        ' gets its own fresh copy of the library's shared module state, so the changed gateway
        ' address never reaches tests in the default domain.
        Dim domain As AppDomain = AppDomain.CreateDomain("proxy", Nothing, AppDomain.CurrentDomain.SetupInformation)
        domain.SetData("proxyPort", CType(listener.LocalEndpoint, IPEndPoint).Port)
        ' DoCallBack takes a delegate with no arguments, so the port goes in and the result comes
        ' out through SetData and GetData.
        domain.DoCallBack(AddressOf ConnectThroughProxy)
        Assert.True(CBool(domain.GetData("connected")))
        AppDomain.Unload(domain)
        listener.Stop()
        ' A request sent to a proxy carries the absolute URI in its request line, and Result waits
        ' for the listener task to finish.
        Assert.StartsWith("POST http://gateway.invalid:18790/Lorranex.asmx ", requestLine.Result)
    End Sub

    Private Shared Sub ConnectThroughProxy()
        ' The setting must be replaced before SMS_Connect creates service 2's client, or the
        ' client would keep the old address.
        GatewayFixture.UseSettings("SMS_DLL_ir_sms1000_sms", "http://gateway.invalid:18790/Lorranex.asmx")
        Dim sms As New SMS_DLL.SMS_Sender_lib With {.SMS_Service = 2}
        sms.Proxy_Set("127.0.0.1", CInt(AppDomain.CurrentDomain.GetData("proxyPort")))
        AppDomain.CurrentDomain.SetData("connected", sms.SMS_Connect("demo", "demo123"))
    End Sub

    ''' <summary>Answers one proxied request by handing it to the gateway replacement; returns its request line.</summary>
    Private Shared Function ServeOneRequest(ByVal listener As TcpListener) As String
        Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
            Dim head As String = ""
            ' The head is read one byte at a time up to the blank line, so no body bytes are
            ' consumed early. ChrW maps each byte to a character, which suits ASCII headers.
            Do Until head.EndsWith(vbCrLf & vbCrLf)
                head &= ChrW(stream.ReadByte())
            Loop
            Dim lines() As String = head.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
            ' Header names are lowercased so the lookups below ignore case. The value is
            ' everything after the first colon, so a value that contains colons stays whole.
            Dim headers As Dictionary(Of String, String) = lines.Skip(1).ToDictionary(Function(l) l.Split(":"c)(0).ToLowerInvariant(), Function(l) l.Substring(l.IndexOf(":"c) + 1).Trim())
            ' A client that sent Expect waits for this interim reply before sending its body. 25
            ' is the byte length of the status line plus its two CRLFs.
            If headers.ContainsKey("expect") Then stream.Write(Text.Encoding.ASCII.GetBytes("HTTP/1.1 100 Continue" & vbCrLf & vbCrLf), 0, 25)
            Dim body(CInt(headers("content-length")) - 1) As Byte
            Dim read As Integer = 0
            ' Read may return fewer bytes than asked for, so it is called until the whole
            ' Content-Length has arrived.
            Do While read < body.Length
                read += stream.Read(body, read, body.Length - read)
            Loop
            Dim forward As New WebClient()
            forward.Headers("Content-Type") = headers("content-type")
            forward.Headers("SOAPAction") = headers("soapaction")
            Dim reply() As Byte = forward.UploadData("http://127.0.0.1:18790" & New Uri(lines(0).Split(" "c)(1)).PathAndQuery, body)
            ' Content-Length together with Connection: close tells the library where the reply
            ' ends.
            Dim status() As Byte = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Type: text/xml; charset=utf-8" & vbCrLf & "Content-Length: " & reply.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
            stream.Write(status, 0, status.Length)
            stream.Write(reply, 0, reply.Length)
            Return lines(0)
        End Using
    End Function
End Class
