Imports FenraNor.Components.WebServer
Imports FenraNor.DataTrack.Organization.modOrganization
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels.Http
Imports System.Runtime.Remoting.Channels

Namespace DataTrack.Server
''' <summary>
''' Hosts the DataTrack remoting service on an HTTP channel and, when it can, a separate local web
''' server for the web client; ServerStarted reflects whether the last start or stop completed.
''' </summary>
Public Class RemotingServer

    'Variables
    Private xServerStarted As Boolean
    ''' <summary>
    ''' Kept so StopServer can unregister the same channel that StartServer registered.
    ''' </summary>
    Private httpChannel As HttpServerChannel
    ''' <summary>
    ''' Serves files from the "Web Client" folder under the startup path on its own port; stays
    ''' Nothing if its constructor throws.
    ''' </summary>
    Private httpWebServer As Components.WebServer.Server
    ''' <summary>
    ''' Shared, so every RemotingServer instance in the process skips the service registration once
    ''' any of them has done it.
    ''' </summary>
    Private Shared xServiceRegistered As Boolean

    'Properties
    Public ReadOnly Property ServerStarted() As Boolean
        Get
            Return xServerStarted
        End Get
    End Property

    'Methods
    Public Sub New()
        xServerStarted = False
    End Sub
    ''' <summary>
    ''' Failures with either port show a Yes/No prompt; Yes opens the TCP settings dialog, and OK
    ''' there restarts the server recursively with the new settings.
    ''' </summary>
    Public Sub StartServer()
        Try
            'Create a new HttpServerChannel to listen on the default port
            '(port as specified in application settings)
            httpChannel = New HttpServerChannel(Collection.Settings_DefaultTCPipPort)

            'Register the channel with the channel services
            ChannelServices.RegisterChannel(httpChannel)
            ' Clients reach the well-known object under this application name followed by
            ' "DataTrack.soap" on the channel port.
            If RemotingConfiguration.ApplicationName <> "FenraNor" Then RemotingConfiguration.ApplicationName = "FenraNor"

            'Register this service type (once: it stays registered after a stop, and a second
            'registration of the URI throws).
            If Not xServiceRegistered Then RemotingConfiguration.RegisterWellKnownServiceType(GetType(ServerComponent), "DataTrack.soap", WellKnownObjectMode.SingleCall)
            xServiceRegistered = True

            'Attempt to host the web client from the local web server
            Try : httpWebServer = New Components.WebServer.Server(Collection.Settings_WebClientTCPipPort, "/", Application.StartupPath & "\Web Client") : httpWebServer.Start()
            Catch ex As Exception
                ' A failure here affects only the web client, because the remoting channel and
                ' service are already registered at this point.
                Select Case MessageBox.Show("A TCP/IP conflict occurred while attempting to start the DataTrack Web Client component of this DataTrack Server.  This error could have resulted from the current Web Client port (" & Collection.Settings_WebClientTCPipPort & ") being in use by another application.  To modify the advanced TCP/IP configuration settings for this server, click 'Configure Server Options' on the server window, then click 'Advanced' under the 'Connection Settings' group box.  The error returned was:" & ControlChars.NewLine & ControlChars.NewLine & "Error 0002: " & ex.Message & ControlChars.NewLine & ControlChars.NewLine & "Would you like to repair this?", "Web Client TCP/IP Configuration Conflict", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                    Case Windows.Forms.DialogResult.Yes
                        Dim configWindow As frmConfigTcp = New frmConfigTcp
                        configWindow.ShowNotification = False
                        Dim result As DialogResult = configWindow.ShowDialog
                        If result = DialogResult.OK Then
                            ChangeNotSaved()
                            ' Unregisters the current channel and stops the web server before the
                            ' nested StartServer binds the newly configured ports.
                            StopServer()
                            StartServer()
                            Return
                        End If
                    ' Declining leaves the web client unhosted, yet the remoting server still
                    ' counts as started below.
                    Case Windows.Forms.DialogResult.No
                End Select
            End Try

            ' Also reached after a web client failure that was declined or whose dialog was
            ' cancelled.
            xServerStarted = True
        Catch ex As Exception
            xServerStarted = False
            ' Covers failures creating or registering the channel and registering the service
            ' type.
            Select Case MessageBox.Show("A TCP/IP conflict occurred while attempting to start the DataTrack Server.  This error could have resulted from the default TCP/IP port (" & Collection.Settings_DefaultTCPipPort & ") being in use by another application.  To modify the advanced TCP/IP configuration settings for this server, click 'Configure Server Options' on the server window, then click 'Advanced' under the 'Connection Settings' group box.  The error returned was:" & ControlChars.NewLine & ControlChars.NewLine & "Error 0001: " & ex.Message & ControlChars.NewLine & ControlChars.NewLine & "Would you like to repair this?", "Server TCP/IP Configuration Conflict", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                Case Windows.Forms.DialogResult.Yes
                    Dim configWindow As frmConfigTcp = New frmConfigTcp
                    configWindow.ShowNotification = False
                    Dim result As DialogResult = configWindow.ShowDialog
                    If result = DialogResult.OK Then
                        ChangeNotSaved()
                        ' If the channel never registered, StopServer's outer Catch swallows the
                        ' unregister error and xServerStarted stays False.
                        StopServer()
                        StartServer()
                    End If
                Case Windows.Forms.DialogResult.No
            End Select
        End Try
    End Sub
    Public Sub StopServer()
        Try
            'Unregister channel from ChannelServices before exiting
            ChannelServices.UnregisterChannel(httpChannel)

            'Try to halt the web client hosting process
            Try : If Not httpWebServer Is Nothing Then httpWebServer.Stop()
            Catch ex As Exception
            End Try

            ' Only reached if unregistering the channel succeeded; a web server stop failure does
            ' not prevent it.
            xServerStarted = False
        Catch : End Try
    End Sub

End Class
End Namespace
