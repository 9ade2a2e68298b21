' Stand-in for the web server that hosts the DataTrack Web Client (Components.WebServer.Server with
' New(port, virtualPath, physicalPath), Start and Stop, used by the Server's RemotingServer). Debian's
' Mono web server does not start on Mono 6.8, so this small host runs the ASP.NET pages through
' System.Web.Hosting and takes the requests from an HttpListener.
Imports System.IO
Imports System.Net
Imports System.Threading
Imports System.Web
Imports System.Web.Hosting

Namespace DataTrack.Components.WebServer

    Public Class Server
        Private xPort As Integer
        Private xVirtualPath As String
        Private xPhysicalPath As String
        Private xListener As HttpListener
        Private xHost As Host

        Public Sub New(ByVal Port As Integer, ByVal VirtualPath As String, ByVal PhysicalPath As String)
            xPort = Port
            xVirtualPath = VirtualPath
            ' The callers write the folder with Windows separators.
            xPhysicalPath = Path.GetFullPath(PhysicalPath.Replace("\"c, Path.DirectorySeparatorChar))
        End Sub

        Public Sub Start()
            xHost = CreateHost()
            xListener = New HttpListener
            xListener.Prefixes.Add("http://*:" & xPort & "/")
            xListener.Start()
            Dim t As New Thread(AddressOf Listen)
            t.IsBackground = True
            t.Start(xListener)
        End Sub

        Public Sub [Stop]()
            If Not xListener Is Nothing Then xListener.Close()
            xListener = Nothing
        End Sub

        Private Function CreateHost() As Host
            Return CType(ApplicationHost.CreateApplicationHost(GetType(Host), xVirtualPath, xPhysicalPath), Host)
        End Function

        Private Sub Listen(ByVal state As Object)
            Dim listener As HttpListener = CType(state, HttpListener)
            Do While listener.IsListening
                Try
                    ThreadPool.QueueUserWorkItem(AddressOf Serve, listener.GetContext())
                Catch ex As Exception
                    Exit Do
                End Try
            Loop
        End Sub

        Private Sub Serve(ByVal state As Object)
            Dim ctx As HttpListenerContext = CType(state, HttpListenerContext)
            Try
                Dim req As New RequestData
                req.Verb = ctx.Request.HttpMethod
                req.Path = ctx.Request.Url.AbsolutePath
                ' The folder's default document.
                If req.Path = xVirtualPath OrElse req.Path & "/" = xVirtualPath Then req.Path = xVirtualPath.TrimEnd("/"c) & "/Home.aspx"
                req.Query = ctx.Request.Url.Query.TrimStart("?"c)
                req.Headers = New ArrayList
                For Each name As String In ctx.Request.Headers.AllKeys
                    req.Headers.Add(New String() {name, ctx.Request.Headers(name)})
                Next
                Dim body As New MemoryStream
                If ctx.Request.HasEntityBody Then ctx.Request.InputStream.CopyTo(body)
                req.Body = body.ToArray()
                req.RemoteAddress = ctx.Request.RemoteEndPoint.Address.ToString()
                req.LocalPort = xPort

                Dim resp As ResponseData
                Try
                    resp = xHost.Process(req)
                Catch ex As AppDomainUnloadedException
                    ' A change in the site's bin/ or web.config unloads the ASP.NET domain.
                    xHost = CreateHost()
                    resp = xHost.Process(req)
                End Try

                ctx.Response.StatusCode = resp.Status
                If Not resp.StatusText Is Nothing Then ctx.Response.StatusDescription = resp.StatusText
                For Each h As String() In resp.Headers
                    Select Case h(0).ToLower
                        Case "content-length", "transfer-encoding", "connection", "keep-alive", "server", "date"
                        Case "content-type" : ctx.Response.ContentType = h(1)
                        Case "location" : ctx.Response.RedirectLocation = h(1)
                        Case Else : ctx.Response.AppendHeader(h(0), h(1))
                    End Select
                Next
                ctx.Response.ContentLength64 = resp.Body.Length
                ctx.Response.OutputStream.Write(resp.Body, 0, resp.Body.Length)
            Catch ex As Exception
                Try : ctx.Response.StatusCode = 500 : Catch : End Try
            Finally
                Try : ctx.Response.Close() : Catch : End Try
            End Try
        End Sub
    End Class

    <Serializable()> Public Class RequestData
        Public Verb, Path, Query, RemoteAddress As String
        Public Headers As ArrayList
        Public Body As Byte()
        Public LocalPort As Integer
    End Class

    <Serializable()> Public Class ResponseData
        Public Status As Integer = 200
        Public StatusText As String
        Public Headers As New ArrayList
        Public Body As Byte()
    End Class

    ''' <summary>Lives in the ASP.NET application domain and runs one request at a time per call.</summary>
    Public Class Host
        Inherits MarshalByRefObject

        Public Overrides Function InitializeLifetimeService() As Object
            Return Nothing
        End Function

        Public Function Process(ByVal req As RequestData) As ResponseData
            Dim wr As New WorkerRequest(req)
            ' A thread of this domain's own: on a thread that came in from the listener's domain, Response.End
            ' (Server.Transfer, Response.Redirect) sometimes failed to stop the page, which then rendered twice.
            Dim t As New Thread(Sub() HttpRuntime.ProcessRequest(wr))
            t.Start()
            wr.Done.WaitOne(120000)
            wr.Response.Body = wr.Output.ToArray()
            Return wr.Response
        End Function
    End Class

    Friend Class WorkerRequest
        Inherits SimpleWorkerRequest

        Private Req As RequestData
        Friend Response As New ResponseData
        Friend Output As New MemoryStream
        Friend Done As New ManualResetEvent(False)

        Public Sub New(ByVal req As RequestData)
            MyBase.New(req.Path.TrimStart("/"c), req.Query, TextWriter.Null)
            Me.Req = req
        End Sub

        Private Function Header(ByVal name As String) As String
            For Each h As String() In Req.Headers
                If String.Compare(h(0), name, True) = 0 Then Return h(1)
            Next
            Return Nothing
        End Function

        Public Overrides Function GetHttpVerbName() As String
            Return Req.Verb
        End Function
        Public Overrides Function GetUriPath() As String
            Return Req.Path
        End Function
        Public Overrides Function GetFilePath() As String
            Return Req.Path
        End Function
        Public Overrides Function GetPathInfo() As String
            Return ""
        End Function
        Public Overrides Function GetFilePathTranslated() As String
            Return MapPath(Req.Path)
        End Function
        Public Overrides Function MapPath(ByVal virtualPath As String) As String
            Dim rel As String = virtualPath
            Dim app As String = HttpRuntime.AppDomainAppVirtualPath
            If rel.StartsWith(app) Then rel = rel.Substring(app.Length)
            Return Path.Combine(HttpRuntime.AppDomainAppPath, rel.TrimStart("/"c).Replace("/"c, Path.DirectorySeparatorChar))
        End Function
        Public Overrides Function GetQueryString() As String
            Return Req.Query
        End Function
        Public Overrides Function GetQueryStringRawBytes() As Byte()
            Return Text.Encoding.UTF8.GetBytes(Req.Query)
        End Function
        Public Overrides Function GetRawUrl() As String
            If Req.Query.Length > 0 Then Return Req.Path & "?" & Req.Query
            Return Req.Path
        End Function
        Public Overrides Function GetHttpVersion() As String
            Return "HTTP/1.1"
        End Function
        Public Overrides Function GetRemoteAddress() As String
            Return Req.RemoteAddress
        End Function
        Public Overrides Function GetLocalPort() As Integer
            Return Req.LocalPort
        End Function
        Public Overrides Function GetKnownRequestHeader(ByVal index As Integer) As String
            Return Header(GetKnownRequestHeaderName(index))
        End Function
        Public Overrides Function GetUnknownRequestHeader(ByVal name As String) As String
            Return Header(name)
        End Function
        Public Overrides Function GetUnknownRequestHeaders() As String()()
            Dim list As New ArrayList
            For Each h As String() In Req.Headers
                If GetKnownRequestHeaderIndex(h(0)) < 0 Then list.Add(h)
            Next
            Return CType(list.ToArray(GetType(String())), String()())
        End Function
        Public Overrides Function GetPreloadedEntityBody() As Byte()
            Return Req.Body
        End Function
        Public Overrides Function IsEntireEntityBodyIsPreloaded() As Boolean
            Return True
        End Function
        Public Overrides Function GetTotalEntityBodyLength() As Integer
            Return Req.Body.Length
        End Function
        Public Overrides Function ReadEntityBody(ByVal buffer() As Byte, ByVal size As Integer) As Integer
            Return 0
        End Function
        Public Overrides Sub SendStatus(ByVal statusCode As Integer, ByVal statusDescription As String)
            Response.Status = statusCode
            Response.StatusText = statusDescription
        End Sub
        Public Overrides Sub SendKnownResponseHeader(ByVal index As Integer, ByVal value As String)
            Response.Headers.Add(New String() {GetKnownResponseHeaderName(index), value})
        End Sub
        Public Overrides Sub SendUnknownResponseHeader(ByVal name As String, ByVal value As String)
            Response.Headers.Add(New String() {name, value})
        End Sub
        Public Overrides Sub SendResponseFromMemory(ByVal data() As Byte, ByVal length As Integer)
            Output.Write(data, 0, length)
        End Sub
        Public Overrides Sub SendResponseFromMemory(ByVal data As IntPtr, ByVal length As Integer)
            Dim b(length - 1) As Byte
            Runtime.InteropServices.Marshal.Copy(data, b, 0, length)
            Output.Write(b, 0, length)
        End Sub
        Public Overrides Sub SendResponseFromFile(ByVal filename As String, ByVal offset As Long, ByVal length As Long)
            Dim b As Byte() = File.ReadAllBytes(filename)
            If length < 0 Then length = b.Length - offset
            Output.Write(b, CInt(offset), CInt(length))
        End Sub
        Public Overrides Sub SendResponseFromFile(ByVal handle As IntPtr, ByVal offset As Long, ByVal length As Long)
            Using fs As New FileStream(New Microsoft.Win32.SafeHandles.SafeFileHandle(handle, False), FileAccess.Read)
                Dim b(CInt(length) - 1) As Byte
                fs.Seek(offset, SeekOrigin.Begin)
                fs.Read(b, 0, b.Length)
                Output.Write(b, 0, b.Length)
            End Using
        End Sub
        Public Overrides Sub FlushResponse(ByVal finalFlush As Boolean)
        End Sub
        Public Overrides Sub EndOfRequest()
            Done.Set()
        End Sub
    End Class

End Namespace
