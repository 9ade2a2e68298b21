Imports System.Threading
Imports FenraNor.DataTrack.Components
Imports Xunit

Public Class LibraryTests

    <Fact>
    Public Sub Encode_RoundTripsAnOrganizationSizedXml()
        Dim sb As New Text.StringBuilder("<?xml version=""1.0""?><Organization>")
        For i As Integer = 1 To 2000
            sb.Append("<WorkOrder Id=""" & (i + 50) & """><Title>Printer &amp; toner, room " & i & "</Title></WorkOrder>")
        Next
        sb.Append("</Organization>")
        Dim xml As String = sb.ToString

        Dim encoded As String = dtFunctions.Encode(xml, "YOUR_ASSEMBLY_SECURITY_KEY")
        Assert.NotEqual(xml, encoded)
        Assert.DoesNotContain("?", encoded)
        Assert.Equal(xml, dtFunctions.Encode(encoded, "YOUR_ASSEMBLY_SECURITY_KEY"))
        Assert.Null(dtFunctions.Encode(xml, "ANOTHER_KEY"))
    End Sub

    <Fact>
    Public Sub Encryption_DecryptsWithTheSameKeyOnly()
        Dim secret As String = Encryption.Encrypt("p@ssw0rd", "KEY-ONE")
        Assert.NotEqual("p@ssw0rd", secret)
        Assert.Equal("p@ssw0rd", Encryption.Decrypt(secret, "KEY-ONE"))
        Assert.NotEqual("p@ssw0rd", Encryption.Decrypt(secret, "KEY-TWO"))
    End Sub

    <Fact>
    Public Sub Download_SavesAChunkedResponse()
        Dim Url As String = "http://127.0.0.1:" & WebClientTests.FreePort() & "/Setup.exe"
        Dim Listener As New Net.HttpListener
        Listener.Prefixes.Add(Url.Replace("Setup.exe", ""))
        Listener.Start()
        Dim Body As Byte() = Text.Encoding.ASCII.GetBytes("MZ setup bytes")
        Dim Serve As New Thread(Sub()
                                    Dim c As Net.HttpListenerContext = Listener.GetContext()
                                    c.Response.SendChunked = True
                                    c.Response.OutputStream.Write(Body, 0, Body.Length)
                                    c.Response.Close()
                                End Sub)
        Serve.Start()
        Dim Target As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString & ".exe")
        Dim d As New Download(Url, Target)
        d.DownLoadFile()
        Listener.Stop()
        Assert.True(d.DownloadComplete)
        Assert.Equal(Body, IO.File.ReadAllBytes(Target))
    End Sub

    ' In a process of its own: the channel's remoting application name can be set once a process.
    <Fact>
    Public Sub Communication_MessageReachesTheStartedChannel()
        OwnProcess.Run(GetType(LibraryTests), "MessageRoundTrip")
    End Sub

    Private Shared Sub MessageRoundTrip()
        Dim server As New Communication.Communication(True)
        Assert.True(server.CommunciationStarted)
        Dim received As String = Nothing
        Dim signal As New ManualResetEvent(False)
        AddHandler server.MessageReceived, Sub(m As String)
                                               received = m
                                               signal.Set()
                                           End Sub
        Call New Communication.Message("open work order 51").SendMessage()
        Assert.True(signal.WaitOne(10000))
        Assert.Equal("open work order 51", received)
    End Sub

End Class
