' STAND-IN, not part of the program: a small host that serves the stand-in SOAP service
' (stubs/Servico) on 127.0.0.1, in place of a web server, since Debian's xsp4 does not start on
' this Mono. It hosts ASP.NET on the folder stubs/site and hands it each request that an
' HttpListener takes, one at a time.
' Use: mono stubs/site/bin/Anfitriao.exe [port, 8089 if none]

Public Class Anfitriao
    Inherits MarshalByRefObject

    Public Shared Sub Main(ByVal args() As String)
        Dim strPorta As String = If(args.Length > 0, args(0), "8089")
        Dim strSite As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ".."))
        Dim oAnfitriao As Anfitriao = CType(ApplicationHost.CreateApplicationHost(GetType(Anfitriao), "/", strSite), Anfitriao)
        oAnfitriao.Servir(strPorta)
    End Sub

    ''' <summary>Runs in ASP.NET's own domain: takes each request and waits for its answer.</summary>
    Public Sub Servir(ByVal strPorta As String)
        Dim oEscuta As New HttpListener
        oEscuta.Prefixes.Add("http://127.0.0.1:" & strPorta & "/")
        oEscuta.Start()
        Console.WriteLine("http://127.0.0.1:" & strPorta & "/ServLogisticaDortano.asmx")
        Do
            Dim oPedido As New Pedido(oEscuta.GetContext())
            HttpRuntime.ProcessRequest(oPedido)
            oPedido.Fim.WaitOne()
        Loop
    End Sub

    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing
    End Function

End Class

''' <summary>One HTTP request as ASP.NET reads it, and its answer written back to the listener.</summary>
Friend Class Pedido
    Inherits SimpleWorkerRequest

    Private ReadOnly oContexto As HttpListenerContext
    Private ReadOnly bCorpo As Byte()
    Private ReadOnly oResposta As New MemoryStream
    Public ReadOnly Fim As New ManualResetEvent(False)

    Public Sub New(ByVal oContexto As HttpListenerContext)
        MyBase.New(oContexto.Request.Url.AbsolutePath.TrimStart("/"c), oContexto.Request.Url.Query.TrimStart("?"c), Nothing)
        Me.oContexto = oContexto
        Dim oCorpo As New MemoryStream
        oContexto.Request.InputStream.CopyTo(oCorpo)
        bCorpo = oCorpo.ToArray()
    End Sub

    Public Overrides Function GetHttpVerbName() As String
        Return oContexto.Request.HttpMethod
    End Function

    Public Overrides Function GetKnownRequestHeader(ByVal index As Integer) As String
        Return oContexto.Request.Headers(GetKnownRequestHeaderName(index))
    End Function

    Public Overrides Function GetUnknownRequestHeader(ByVal name As String) As String
        Return oContexto.Request.Headers(name)
    End Function

    Public Overrides Function GetUnknownRequestHeaders() As String()()
        Return (From strNome In oContexto.Request.Headers.AllKeys Where GetKnownRequestHeaderIndex(strNome) < 0
                Select New String() {strNome, oContexto.Request.Headers(strNome)}).ToArray()
    End Function

    Public Overrides Function GetPreloadedEntityBody() As Byte()
        Return bCorpo
    End Function

    Public Overrides Function GetPreloadedEntityBodyLength() As Integer
        Return bCorpo.Length
    End Function

    Public Overrides Function GetTotalEntityBodyLength() As Integer
        Return bCorpo.Length
    End Function

    Public Overrides Function IsEntireEntityBodyIsPreloaded() As Boolean
        Return True
    End Function

    Public Overrides Sub SendStatus(ByVal statusCode As Integer, ByVal statusDescription As String)
        oContexto.Response.StatusCode = statusCode
    End Sub

    Public Overrides Sub SendKnownResponseHeader(ByVal index As Integer, ByVal value As String)
        SendUnknownResponseHeader(GetKnownResponseHeaderName(index), value)
    End Sub

    Public Overrides Sub SendUnknownResponseHeader(ByVal name As String, ByVal value As String)
        If name = "Content-Type" Then
            oContexto.Response.ContentType = value
        ElseIf Not {"Content-Length", "Transfer-Encoding", "Connection", "Keep-Alive"}.Contains(name) Then
            oContexto.Response.AddHeader(name, value)
        End If
    End Sub

    Public Overrides Sub SendResponseFromMemory(ByVal data() As Byte, ByVal length As Integer)
        oResposta.Write(data, 0, length)
    End Sub

    ''' <summary>Mono ends some answers, its error pages among them, with a final flush alone.</summary>
    Public Overrides Sub FlushResponse(ByVal finalFlush As Boolean)
        If finalFlush Then EndOfRequest()
    End Sub

    Public Overrides Sub EndOfRequest()
        If Fim.WaitOne(0) Then Exit Sub
        oContexto.Response.ContentLength64 = oResposta.Length
        oContexto.Response.OutputStream.Write(oResposta.ToArray(), 0, CInt(oResposta.Length))
        oContexto.Response.Close()
        Fim.Set()
    End Sub

End Class
