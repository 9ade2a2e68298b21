Imports System.Threading
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports FenraNor.DataTrack.Organization
Imports FenraNor.DataTrack.Components

Namespace DataTrack.Server
''' <summary>
''' Wraps a TcpListener on its own thread. Events from connected clients are raised again here, so
''' callers handle one object instead of one per connection.
''' </summary>
Public Class TCPserver

    Public Event OnClientDataReceived(ByVal Client As Client, ByVal Data As String)
    Public Event OnClientConnected(ByVal Client As Client)
    Public Event OnClientDisconnected(ByVal Client As Client)

    Private xThread As Thread
    Private xTcpListener As TcpListener
    Private xClients As New Hashtable
    Private xSockets As New Hashtable
    Private xIP As IPAddress

    Public Sub New()

        Try

            ' Uses the first address for this host name. If the lookup throws, IP stays Nothing
            ' and the server can still listen, because the listener binds by port only.
            Dim objHost As IPHostEntry
            objHost = Dns.GetHostByName(Dns.GetHostName())
            xIP = objHost.AddressList(0)

        Catch ex As Exception

        End Try

    End Sub

    Sub Server_Start()

        xThread = New Thread(AddressOf Me.DoListen)
        xThread.Start()

    End Sub

    Sub Server_Stop()

        xTcpListener.Stop()

        xThread.Abort()
        xThread = Nothing

        Dim arSockets As ArrayList
        SyncLock xClients.SyncRoot
            arSockets = New ArrayList(xSockets.Values)
        End SyncLock
        For Each objSocket As TcpClient In arSockets
            objSocket.Close()
        Next

    End Sub

    Private Sub DoListen()

        Try

            ' The port is read only when listening starts. A changed port setting takes effect
            ' only after the server is stopped and started again.
            xTcpListener = New TcpListener(Collection.Settings_AuxiliarTCPipPort)
            xTcpListener.Start()

            Do

                ' AcceptTcpClient blocks until a connection arrives. Stopping the listener makes
                ' it throw, and the empty Catch ends the loop quietly.
                Dim objSocket As TcpClient = xTcpListener.AcceptTcpClient
                Dim objClient As New Client(objSocket)
                AddHandler objClient.OnClientConnected, AddressOf client_OnClientConnected
                AddHandler objClient.OnClientDataReceived, AddressOf client_OnClientDataReceived
                AddHandler objClient.OnClientDisconnected, AddressOf client_OnClientDisconnected
                SyncLock xClients.SyncRoot
                    Clients.Add(objClient.ID, objClient)
                    xSockets.Add(objClient.ID, objSocket)
                End SyncLock
                ' Reading starts only now, so the first data or a quick disconnect finds the handlers.
                objClient.StartReading()

                ' Client raises its own OnClientConnected inside its constructor, before any
                ' handler is attached. The connection is announced here instead.
                Try
                    RaiseEvent OnClientConnected(objClient)
                Catch ex As Exception
                End Try

            Loop

        Catch ex As Exception

        End Try


    End Sub

    Public ReadOnly Property IP() As IPAddress

        Get

            Return xIP

        End Get

    End Property

    ''' <summary>
    ''' Keyed by each client's GUID string. Every key is unique, so Add never fails on a duplicate.
    ''' </summary>
    Public ReadOnly Property Clients() As Hashtable

        Get

            Return xClients

        End Get

    End Property


    Private Sub client_OnClientConnected(ByVal Client As Client)

        RaiseEvent OnClientConnected(Client)

    End Sub

    Private Sub client_OnClientDataReceived(ByVal Client As Client, ByVal Data As String)

        RaiseEvent OnClientDataReceived(Client, Data)

    End Sub

    Private Sub client_OnClientDisconnected(ByVal Client As Client)

        ' The window's handler takes the client out of Clients, on the window's thread.
        SyncLock xClients.SyncRoot
            xSockets.Remove(Client.ID)
        End SyncLock
        RaiseEvent OnClientDisconnected(Client)

    End Sub

End Class
End Namespace


Namespace DataTrack.Server
Public Class Client

    Public Event OnClientDataReceived(ByVal Client As Client, ByVal Data As String)
    Public Event OnClientConnected(ByVal Client As Client)
    Public Event OnClientDisconnected(ByVal Client As Client)

    Private mgID As Guid = Guid.NewGuid
    ''' <summary>
    ''' A single buffer is reused for every read on this connection.
    ''' </summary>
    Private marData(1024) As Byte
    Private mobjClient As TcpClient

    Public Sub New(ByVal client As TcpClient)

        mobjClient = client
        RaiseEvent OnClientConnected(Me)

    End Sub

    Public Sub StartReading()

        ' Events after this point come from the asynchronous read callback, so handlers run on a
        ' pool thread, not on the UI thread.
        mobjClient.GetStream.BeginRead(marData, 0, 1024, AddressOf Me.DoStreamReceive, Nothing)

    End Sub

    Public ReadOnly Property ID() As String

        Get

            Return mgID.ToString

        End Get

    End Property

    Private Sub DoStreamReceive(ByVal ar As IAsyncResult)

        Dim bytesRead As Integer

        Try

            Dim objMonitor As IO.Stream = mobjClient.GetStream
            ' Completes an asynchronous read from the stream
            System.Threading.Monitor.Enter(objMonitor)
            Try
                bytesRead = mobjClient.GetStream.EndRead(ar)
            Finally
                System.Threading.Monitor.Exit(objMonitor)
            End Try

            If bytesRead < 1 Then
                ' If read 0 the socket was closed
                mobjClient.Close()
                RaiseEvent OnClientDisconnected(Me)
                Exit Sub
            End If

            Try

                ' Each event holds whatever one read returned, up to 1024 bytes. One message may
                ' be split across several events, or several messages may arrive in one. In ASCII
                ' decoding, bytes above 127 become '?'.
                RaiseEvent OnClientDataReceived(Me, Encoding.ASCII.GetString(marData, 0, bytesRead))

            Catch ex As Exception

                ' An exception from a data handler is treated as a disconnect, and no further
                ' reads are started.
                mobjClient.Close()
                RaiseEvent OnClientDisconnected(Me)
                Exit Sub

            End Try

            Try

                'Maybe the callBack function made the socket to close.
                Dim objMonitor2 As IO.Stream = mobjClient.GetStream
                System.Threading.Monitor.Enter(objMonitor2)
                Try
                    ' The next read starts only after the handler returns. This keeps data events
                    ' for one client in order and one at a time.
                    mobjClient.GetStream.BeginRead(marData, 0, 1024, AddressOf Me.DoStreamReceive, Nothing)
                Finally
                    System.Threading.Monitor.Exit(objMonitor2)
                End Try

            Catch ex As Exception

                mobjClient.Close()
                RaiseEvent OnClientDisconnected(Me)
                Exit Sub

            End Try

        Catch ex As Exception

            mobjClient.Close()
            RaiseEvent OnClientDisconnected(Me)

        End Try


    End Sub
    Public Sub Send(ByVal Data As String)

        Dim sdatasend() As Byte

        sdatasend = Encoding.ASCII.GetBytes(Data)

        Dim obj As IO.Stream = mobjClient.GetStream
        System.Threading.Monitor.Enter(obj)
        Try
            ' Returns without waiting for the write to finish. Text is sent as ASCII.
            mobjClient.GetStream.BeginWrite(sdatasend, 0, sdatasend.Length, Nothing, Nothing)
        Finally
            System.Threading.Monitor.Exit(obj)
        End Try

    End Sub

    Public Sub Send(ByVal Data() As Byte, ByVal offset As Integer, ByVal count As Integer)

        Dim obj As IO.Stream = mobjClient.GetStream
        System.Threading.Monitor.Enter(obj)
        Try
            mobjClient.GetStream.BeginWrite(Data, offset, count, Nothing, Nothing)
        Finally
            System.Threading.Monitor.Exit(obj)
        End Try

    End Sub

End Class
End Namespace
