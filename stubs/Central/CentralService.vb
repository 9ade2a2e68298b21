' Stand-in for the maker's central service (the SOAP service "FenraNor", namespace
' http://tempuri.org/FenraNor_Central_Server/Test) that the Desktop Client asks for updates and sends
' feedback to. Only the operations the client calls are answered: Products_getVersion and
' Products_getDownloadURL from its own data, "Central Service.xml" beside it (the current product
' version and the address of its download; written with this build's version on first start), and
' Products_SubmitRequestOrDefect, stored in "Central Feedback.xml". GET requests serve the files of
' the "Central Downloads" folder beside it (the download address points there). The client reaches it
' through its CentralServiceURL setting (default http://localhost:1990/Service.asmx).
'   mono "FenraNor Central Service.exe" [port]
Imports System.IO
Imports System.Net
Imports System.Threading
Imports System.Xml

Namespace Central

    Public Class CentralService
        Public Const Ns As String = "http://tempuri.org/FenraNor_Central_Server/Test"
        Private xListener As New HttpListener
        Private xFolder As String
        Private xPort As Integer

        Public Sub New(ByVal Port As Integer, ByVal Folder As String)
            xFolder = Folder
            xPort = Port
            ' The loopback address only.
            xListener.Prefixes.Add("http://localhost:" & Port & "/")
            xListener.Prefixes.Add("http://127.0.0.1:" & Port & "/")
        End Sub

        Public ReadOnly Property DataFile() As String
            Get
                Return Path.Combine(xFolder, "Central Service.xml")
            End Get
        End Property

        Public ReadOnly Property FeedbackFile() As String
            Get
                Return Path.Combine(xFolder, "Central Feedback.xml")
            End Get
        End Property

        Public Sub Start()
            If Not File.Exists(DataFile) Then
                Dim v As Version = GetType(CentralService).Assembly.GetName().Version
                Dim Data As New XmlDocument
                Data.LoadXml("<Central><Version>" & v.ToString() & "</Version><DownloadURL>http://localhost:" & xPort & "/DataTrack Setup.exe</DownloadURL></Central>")
                Data.Save(DataFile)
            End If
            xListener.Start()
            Dim t As New Thread(AddressOf Listen)
            t.IsBackground = True
            t.Start()
        End Sub

        Public Sub [Stop]()
            xListener.Close()
        End Sub

        Private Sub Listen()
            While xListener.IsListening
                Try
                    Dim c As HttpListenerContext = xListener.GetContext()
                    ThreadPool.QueueUserWorkItem(AddressOf Answer, c)
                Catch
                End Try
            End While
        End Sub

        Private Sub Answer(ByVal State As Object)
            Dim c As HttpListenerContext = CType(State, HttpListenerContext)
            Try
                If c.Request.HttpMethod = "GET" Then
                    Dim FilePath As String = Path.Combine(Path.Combine(xFolder, "Central Downloads"), Path.GetFileName(c.Request.Url.LocalPath))
                    If File.Exists(FilePath) Then
                        Send(c, 200, "application/octet-stream", File.ReadAllBytes(FilePath))
                    Else
                        Send(c, 404, "text/plain", Text.Encoding.UTF8.GetBytes("Not found"))
                    End If
                    Return
                End If
                Dim Request As New XmlDocument
                Request.Load(c.Request.InputStream)
                Dim Body As XmlNode = Request.DocumentElement.Item("Body", Request.DocumentElement.NamespaceURI).FirstChild
                Dim Result As String = Call_(Body.LocalName, Body)
                Send(c, 200, "text/xml; charset=utf-8", Text.Encoding.UTF8.GetBytes( _
                    "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" & _
                    "<" & Body.LocalName & "Response xmlns=""" & Ns & """><" & Body.LocalName & "Result>" & SecurityElement(Result) & "</" & Body.LocalName & "Result></" & _
                    Body.LocalName & "Response></soap:Body></soap:Envelope>"))
            Catch ex As Exception
                Send(c, 500, "text/xml; charset=utf-8", Text.Encoding.UTF8.GetBytes( _
                    "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body><soap:Fault>" & _
                    "<faultcode>soap:Server</faultcode><faultstring>" & SecurityElement(ex.Message) & "</faultstring></soap:Fault></soap:Body></soap:Envelope>"))
            End Try
        End Sub

        ''' <summary>Answers one operation from the service's own data.</summary>
        Private Function Call_(ByVal Operation As String, ByVal Body As XmlNode) As String
            Dim Data As New XmlDocument
            SyncLock Me
                Select Case Operation
                    Case "Products_getVersion"
                        Data.Load(DataFile)
                        Return Data.DocumentElement("Version").InnerText
                    Case "Products_getDownloadURL"
                        Data.Load(DataFile)
                        Return Data.DocumentElement("DownloadURL").InnerText
                    Case "Products_SubmitRequestOrDefect"
                        If File.Exists(FeedbackFile) Then Data.Load(FeedbackFile) Else Data.LoadXml("<Feedback/>")
                        Dim Entry As XmlElement = Data.CreateElement("Submittal")
                        Entry.SetAttribute("Received", DateTime.Now.ToString("s"))
                        For Each Name As String In New String() {"Type", "Summary", "Description", "OperatingSystem", "Email"}
                            Dim Param As XmlNode = Body.Item(Name, Ns)
                            Entry.AppendChild(Data.CreateElement(Name)).InnerText = If(Param Is Nothing, "", Param.InnerText)
                        Next
                        Data.DocumentElement.AppendChild(Entry)
                        Data.Save(FeedbackFile)
                        Return "true"
                End Select
            End SyncLock
            Throw New InvalidOperationException("The operation " & Operation & " is not offered.")
        End Function

        Private Shared Function SecurityElement(ByVal Value As String) As String
            Return System.Security.SecurityElement.Escape(Value)
        End Function

        Private Shared Sub Send(ByVal c As HttpListenerContext, ByVal Status As Integer, ByVal Type As String, ByVal Data As Byte())
            c.Response.StatusCode = Status
            c.Response.ContentType = Type
            c.Response.ContentLength64 = Data.Length
            c.Response.OutputStream.Write(Data, 0, Data.Length)
            c.Response.Close()
        End Sub

        Public Shared Sub Main(ByVal Args() As String)
            Dim Port As Integer = 1990
            If Args.Length > 0 Then Port = CInt(Args(0))
            Dim Service As New CentralService(Port, AppDomain.CurrentDomain.BaseDirectory)
            Service.Start()
            Console.WriteLine("Central service on http://localhost:" & Port & "/Service.asmx; data in " & Service.DataFile & ", feedback in " & Service.FeedbackFile)
            Thread.Sleep(Timeout.Infinite)
        End Sub
    End Class
End Namespace
