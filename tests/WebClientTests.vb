Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Organization
Imports Xunit

''' <summary>The Web Client's pages as the Server's web host serves them from bin/Web Client.</summary>
Public Class WebClientTests

    Friend Shared ReadOnly Site As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "bin", "Web Client"))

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

    Friend Shared Function StartHost(ByVal Port As Integer, ByVal Folder As String) As FenraNor.DataTrack.Components.WebServer.Server
        Dim host As New FenraNor.DataTrack.Components.WebServer.Server(Port, "/", Folder)
        host.Start()
        Return host
    End Function

    <Fact>
    Public Sub LogIn_WithoutAName_ShowsTheFillOutAllFieldsMessage()
        Dim port As Integer = FreePort()
        Dim host = StartHost(port, Site)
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

''' <summary>The Web Client's jobs against the real ServerComponent on a loopback port.</summary>
<Collection("Server")>
Public Class WebClientServerTests
    Implements IDisposable

    Private Shared SoapPort As Integer
    Private Shared SiteCopy As String
    Private Host As FenraNor.DataTrack.Components.WebServer.Server
    Private B As WebClientTests.Browser

    Public Sub New()
        If SoapPort = 0 Then
            SoapPort = New Uri(TestServer.Url()).Port
            ' The site's proxy points at port 1988; a page of the test's own, in a copy of the site, points it here.
            SiteCopy = Path.Combine(Path.GetTempPath(), "webclient-" & Guid.NewGuid.ToString("N"))
            For Each f As String In Directory.GetFiles(WebClientTests.Site, "*", SearchOption.AllDirectories)
                Dim target As String = SiteCopy & f.Substring(WebClientTests.Site.Length)
                Directory.CreateDirectory(Path.GetDirectoryName(target))
                File.Copy(f, target)
            Next
            File.WriteAllText(Path.Combine(SiteCopy, "TestServer.aspx"), "<%@ Page Language=""C#"" %><% object s = typeof(FenraNor.Home).Assembly.GetType(""FenraNor.dtMain"").GetField(""CurrentService"", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Static).GetValue(null); s.GetType().GetProperty(""Url"").SetValue(s, Request.QueryString[""url""], null); %>set")
        End If
        modOrganization.Collection = modOrganization.Load(Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".dt"))
        Dim u As New User
        u.User_Name = "ann" : u.User_Password = "pw-ann"
        UserManagement.AddUser(u)
        ' The server logs each submitted work order in its window.
        FenraNor.DataTrack.Forms.modForms.frmMain = New FenraNor.frmMain
        Assert.NotEqual(IntPtr.Zero, FenraNor.DataTrack.Forms.modForms.frmMain.Handle)
        Dim port As Integer = WebClientTests.FreePort()
        Host = WebClientTests.StartHost(port, SiteCopy)
        B = New WebClientTests.Browser(port)
        B.Get("TestServer.aspx?url=" & Uri.EscapeDataString("http://127.0.0.1:" & SoapPort & "/DataTrack.soap"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Host.Stop()
    End Sub

    Private Function LogIn(ByVal Password As String) As String
        B.Get("Home.aspx")
        Return B.Post("Home.aspx", "txtUsername", "ann", "txtPassword", Password, "btnLogin", "Log In")
    End Function

    <Fact>
    Public Sub LogIn_ShowsSubmit()
        Dim page As String = LogIn("pw-ann")
        Assert.Contains("Submit a Work Order</td>", page)
        Assert.Contains("id=""lblSubmit"" class=""clsLinkBold""", page)
    End Sub

    <Fact>
    Public Sub LogIn_WithAWrongPassword_ShowsTheMessage()
        Assert.Contains("Incorrect username or password.", LogIn("nope"))
        B.Get("TestServer.aspx?url=" & Uri.EscapeDataString("http://127.0.0.1:1/DataTrack.soap"))
        Assert.Contains("An unspecified error has occurred.", LogIn("pw-ann"))
    End Sub

    <Fact>
    Public Sub Submit_ShowsInHistoryAndOpens()
        LogIn("pw-ann")
        Dim page As String = B.Post("Home.aspx?CurrentPage=0", "txtSummary", "Printer jams", "txtDescription", "Tray 2 & 3", "btnSubmit", "Submit")
        Assert.Contains("You have successfully submitted this work order.", page)
        page = B.Get("Home.aspx?CurrentPage=1")
        Assert.Contains("<td>Printer jams</td><td>51</td>", page)
        Assert.Contains("itemSelect(51)", page)
        page = B.Get("pageTitle.aspx?WoId=51")
        Assert.Contains("<title id=""pageTitleElement"">Work Order #51</title>", page)
        Assert.Contains("Tray 2 & 3", page)
        B.Get("TestServer.aspx?url=" & Uri.EscapeDataString("http://127.0.0.1:1/DataTrack.soap"))
        Assert.Contains("An unspecified error has occurred.", B.Get("Home.aspx?CurrentPage=1"))
    End Sub

    <Fact>
    Public Sub ChangePassword_IsAcceptedByTheServer()
        LogIn("pw-ann")
        B.Get("ChangePassword.aspx")
        Dim page As String = B.Post("ChangePassword.aspx", "txtOld", "pw-ann", "txtNew", "new-pw", "txtNew2", "new-pw", "btnOK", "OK")
        Assert.Contains("The password was changed successfully!", page)
        Assert.Equal("new-pw", UserManagement.GetUser("ann").User_Password)
    End Sub

    <Fact>
    Public Sub Settings_SavesTheContactDetails()
        LogIn("pw-ann")
        B.Get("Home.aspx?CurrentPage=2")
        Dim page As String = B.Post("Home.aspx?CurrentPage=2", "txtFirstName", "Ann", "txtPhone", "555 0101", "btnSave", "Save")
        Assert.Contains("Your user settings were successfully saved.", page)
        Assert.Equal("Ann", UserManagement.GetUser("ann").User_FirstName)
    End Sub

End Class
