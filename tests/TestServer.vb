Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Http

''' <summary>
''' The Server's ServerComponent at DataTrack.soap on a free loopback port, as its RemotingServer publishes it:
''' once a process, since a second registration of the URI throws. Tests in the process share it.
''' </summary>
Public Module TestServer
    Private xUrl As String

    Public Function Url() As String
        If xUrl Is Nothing Then
            Dim Port As Integer = WebClientTests.FreePort()
            ChannelServices.RegisterChannel(New HttpServerChannel("tests", Port), False)
            RemotingConfiguration.RegisterWellKnownServiceType(GetType(FenraNor.DataTrack.Server.ServerComponent), "DataTrack.soap", WellKnownObjectMode.SingleCall)
            xUrl = "http://127.0.0.1:" & Port & "/DataTrack.soap"
        End If
        Return xUrl
    End Function
End Module
