' Stands in for the five outside SMS gateways: a console program that serves this folder's
' .asmx pages on 127.0.0.1 through ASP.NET's hosting API, one request at a time.
' Usage: mono stubs/bin/GatewayStub.exe [port]   (default port 18790)
Imports System.IO
Imports System.Net
Imports System.Web
Imports System.Web.Hosting

Module Program
    Sub Main(ByVal args() As String)
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 18790)
        Dim root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ".."))
        Dim pages As Host = CType(ApplicationHost.CreateApplicationHost(GetType(Host), "/", root), Host)
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("Gateway replacement listening on http://127.0.0.1:" & port & "/")
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim request As HttpListenerRequest = context.Request
            Dim body As New MemoryStream()
            request.InputStream.CopyTo(body)
            Dim reply As Reply = pages.Process(request.HttpMethod, request.Url.AbsolutePath.TrimStart("/"c), request.Url.Query.TrimStart("?"c),
                                               request.ContentType, request.Headers("SOAPAction"), body.ToArray())
            context.Response.StatusCode = reply.Status
            If reply.ContentType IsNot Nothing Then context.Response.ContentType = reply.ContentType
            context.Response.OutputStream.Write(reply.Body, 0, reply.Body.Length)
            context.Response.Close()
        Loop
    End Sub
End Module

<Serializable()>
Public Class Reply
    Public Status As Integer = 200
    Public ContentType As String
    Public Body As Byte()
End Class

''' <summary>
''' Lives in the ASP.NET application domain and runs one request through HttpRuntime.
''' </summary>
Public Class Host
    Inherits MarshalByRefObject

    Public Function Process(ByVal verb As String, ByVal page As String, ByVal query As String, ByVal contentType As String, ByVal soapAction As String, ByVal body As Byte()) As Reply
        Dim worker As New WorkerRequest(verb, page, query, contentType, soapAction, body)
        HttpRuntime.ProcessRequest(worker)
        worker.Done.WaitOne()
        Return worker.Reply
    End Function
End Class

Public Class WorkerRequest
    Inherits SimpleWorkerRequest

    Private ReadOnly verb, contentType, soapAction As String
    Private ReadOnly body As Byte()
    Private ReadOnly output As New MemoryStream()
    Public ReadOnly Reply As New Reply()
    Public ReadOnly Done As New Threading.ManualResetEvent(False)

    Public Sub New(ByVal verb As String, ByVal page As String, ByVal query As String, ByVal contentType As String, ByVal soapAction As String, ByVal body As Byte())
        MyBase.New(page, query, TextWriter.Null)
        Me.verb = verb : Me.contentType = contentType : Me.soapAction = soapAction : Me.body = body
    End Sub

    Public Overrides Function GetHttpVerbName() As String
        Return verb
    End Function

    Public Overrides Function GetKnownRequestHeader(ByVal index As Integer) As String
        If index = HeaderContentType Then Return contentType
        If index = HeaderContentLength Then Return CStr(body.Length)
        Return MyBase.GetKnownRequestHeader(index)
    End Function

    Public Overrides Function GetUnknownRequestHeaders() As String()()
        If soapAction Is Nothing Then Return New String()() {}
        Return New String()() {New String() {"SOAPAction", soapAction}}
    End Function

    Public Overrides Function GetPreloadedEntityBody() As Byte()
        Return body
    End Function

    Public Overrides Sub SendStatus(ByVal statusCode As Integer, ByVal statusDescription As String)
        Reply.Status = statusCode
    End Sub

    Public Overrides Sub SendKnownResponseHeader(ByVal index As Integer, ByVal value As String)
        If index = HeaderContentType Then Reply.ContentType = value
    End Sub

    Public Overrides Sub SendResponseFromMemory(ByVal data() As Byte, ByVal length As Integer)
        output.Write(data, 0, length)
    End Sub

    Public Overrides Sub EndOfRequest()
        Reply.Body = output.ToArray()
        Done.Set()
    End Sub
End Class
