Imports System.Threading
Imports FenraNor.DataTrack.Components
Imports Xunit

Public Class LibraryTests

    <Fact>
    Public Sub Encryption_DecryptsWithTheSameKeyOnly()
        Dim secret As String = Encryption.Encrypt("p@ssw0rd", "KEY-ONE")
        Assert.NotEqual("p@ssw0rd", secret)
        Assert.Equal("p@ssw0rd", Encryption.Decrypt(secret, "KEY-ONE"))
        Assert.NotEqual("p@ssw0rd", Encryption.Decrypt(secret, "KEY-TWO"))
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
