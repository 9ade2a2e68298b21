Imports System.Net.Sockets
Imports System.Text

Namespace DataTrack.Components

    ''' <summary>Proxy server used for the Server and Central connections (kept in Configuration Settings.xml; user name and password encrypted).</summary>
    <Serializable()> _
    Public Class ProxySettings
        Public Proxy_Address As String = ""
        Public Proxy_Port As Integer = 8080
        Public Proxy_Username As String = ""
        Public Proxy_Password As String = ""
    End Class

    ''' <summary>One log-on session of this client (log-on history).</summary>
    <Serializable()> _
    Public Class LogOnInformation
        Public Log_User As String = ""
        Public Log_TimeLoggedOn As Date
        Public Log_TimeLoggedOff As Date
    End Class

    ''' <summary>
    ''' The push channel to the Server's TCP server: ASCII text without framing, read in blocks of
    ''' up to 1024 bytes. The Server answers a new connection with "ClientGUID|id".
    ''' </summary>
    Public Class TCPConnection
        Public Event DataReceived(ByVal sender As TCPConnection, ByVal Data As String, ByVal BytesReceived As Long)
        Public Event Disconnected(ByVal sender As TCPConnection)

        Private xClient As TcpClient
        Private xBuffer(1024) As Byte
        Private xState As Integer

        ''' <summary>0 = closed, 1 = connected.</summary>
        Public ReadOnly Property State() As Integer
            Get
                Return xState
            End Get
        End Property

        Public Sub Connect(ByVal Host As String, ByVal Port As Integer)
            xClient = New TcpClient
            xClient.Connect(Host, Port)
            xState = 1
            xClient.GetStream.BeginRead(xBuffer, 0, 1024, AddressOf DoReceive, Nothing)
        End Sub

        Private Sub DoReceive(ByVal ar As IAsyncResult)
            Dim BytesRead As Integer
            Try
                BytesRead = xClient.GetStream.EndRead(ar)
            Catch
                BytesRead = 0
            End Try
            If BytesRead < 1 Then
                Close()
                Return
            End If
            RaiseEvent DataReceived(Me, Encoding.ASCII.GetString(xBuffer, 0, BytesRead), BytesRead)
            Try
                If xState = 1 Then xClient.GetStream.BeginRead(xBuffer, 0, 1024, AddressOf DoReceive, Nothing)
            Catch
                Close()
            End Try
        End Sub

        Public Sub Send(ByVal Data As String)
            Dim bytes() As Byte = Encoding.ASCII.GetBytes(Data)
            xClient.GetStream.Write(bytes, 0, bytes.Length)
        End Sub

        ''' <summary>Closes the channel; Disconnected is raised once when it was open.</summary>
        Public Sub Close()
            If xState = 0 Then Return
            xState = 0
            Try
                xClient.Close()
            Catch
            End Try
            RaiseEvent Disconnected(Me)
        End Sub
    End Class

End Namespace

''' <summary>History list of folders (Back / Forward).</summary>
Public Class DraderelArray
    Inherits ArrayList
End Class

''' <summary>Work orders cut or copied in the list, waiting for Paste.</summary>
Public Class ClipBoard
    Public ClipBoardType As TheClipBoardType
    Public WorkOrderItems As New ArrayList
    Public SourcePath As String
    Public DestinationPath As String

    Public Sub New(ByVal SourcePath As String)
        Me.SourcePath = SourcePath
    End Sub
End Class

''' <summary>Sorts the list by one column's text, numbers and dates by value.</summary>
Public Class ListViewColumnSorter
    Implements IComparer

    Public SortColumn As Integer
    Public Order As SortOrder = SortOrder.None

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim a As String = ColumnText(CType(x, ListViewItem)), b As String = ColumnText(CType(y, ListViewItem))
        Dim Result As Integer
        If IsNumeric(a) AndAlso IsNumeric(b) Then
            Result = CDbl(a).CompareTo(CDbl(b))
        ElseIf IsDate(a) AndAlso IsDate(b) Then
            Result = CDate(a).CompareTo(CDate(b))
        Else
            Result = String.Compare(a, b, True)
        End If
        Select Case Order
            Case SortOrder.Ascending : Return Result
            Case SortOrder.Descending : Return -Result
            Case Else : Return 0
        End Select
    End Function

    Private Function ColumnText(ByVal Item As ListViewItem) As String
        If SortColumn < Item.SubItems.Count Then Return Item.SubItems(SortColumn).Text
        Return ""
    End Function
End Class
