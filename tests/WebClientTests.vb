Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>The Web Client's pages as the Server's web host serves them from bin/Web Client.</summary>
Public Class WebClientTests

    Private Shared ReadOnly Site As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "bin", "Web Client"))

    Friend Shared Function FreePort() As Integer
        Dim l As New Sockets.TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return port
    End Function

    ''' <summary>A browser with cookies: GET a page, or post its form back with some fields set.</summary>
    Friend Class Browser
        Public Cookies As New CookieContainer
        Public Root As String
        Public Page As String = ""
        Public Sub New(ByVal Port As Integer)
            Root = "http://127.0.0.1:" & Port & "/"
        End Sub
        Public Function [Get](ByVal Url As String) As String
            Return Send(Url, Nothing)
        End Function
        ''' <summary>Posts the current page's hidden fields plus the named fields (matched by the end of their names).</summary>
        Public Function Post(ByVal Url As String, ByVal ParamArray Fields() As String) As String
            Dim body As New Text.StringBuilder
            For Each m As Match In Regex.Matches(Page, "<input type=""hidden"" name=""([^""]+)"" id=""[^""]*"" value=""([^""]*)""")
                body.Append(m.Groups(1).Value & "=" & Uri.EscapeDataString(m.Groups(2).Value) & "&")
            Next
            For i As Integer = 0 To Fields.Length - 1 Step 2
                Dim name As String = Regex.Match(Page, "name=""([^""]*" & Regex.Escape(Fields(i)) & ")""").Groups(1).Value
                body.Append(Uri.EscapeDataString(name) & "=" & Uri.EscapeDataString(Fields(i + 1)) & "&")
            Next
            Return Send(Url, body.ToString)
        End Function
        Private Function Send(ByVal Url As String, ByVal Body As String) As String
            Dim req As HttpWebRequest = CType(WebRequest.Create(Root & Url), HttpWebRequest)
            req.CookieContainer = Cookies
            If Not Body Is Nothing Then
                req.Method = "POST"
                req.ContentType = "application/x-www-form-urlencoded"
                Dim b As Byte() = Text.Encoding.UTF8.GetBytes(Body)
                req.GetRequestStream().Write(b, 0, b.Length)
            End If
            Using resp As WebResponse = req.GetResponse(), r As New StreamReader(resp.GetResponseStream())
                Page = r.ReadToEnd()
            End Using
            Return Page
        End Function
    End Class

    Friend Shared Function StartHost(ByVal Port As Integer) As FenraNor.DataTrack.Components.WebServer.Server
        Dim host As New FenraNor.DataTrack.Components.WebServer.Server(Port, "/", Site)
        host.Start()
        Return host
    End Function

    <Fact>
    Public Sub OpenTheClient_RootShowsTheLoginForm()
        Dim port As Integer = FreePort()
        Dim host = StartHost(port)
        Try
            Dim page As String = New Browser(port).Get("")
            Assert.Contains("Log in to DataTrack", page)
            Assert.Matches("name=""[^""]*txtUsername""", page)
            Assert.Matches("type=""password"" name=""[^""]*txtPassword""", page)
        Finally
            host.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub LogIn_WithoutAName_ShowsTheFillOutAllFieldsMessage()
        Dim port As Integer = FreePort()
        Dim host = StartHost(port)
        Try
            Dim b As New Browser(port)
            b.Get("Home.aspx")
            Dim page As String = b.Post("Home.aspx", "txtUsername", "", "txtPassword", "x", "btnLogin", "Log In")
            Assert.Contains("You must specify all fields to continue.", page)
            Assert.Contains("Images/imgError.gif", page)
        Finally
            host.Stop()
        End Try
    End Sub

End Class
