' Keeps the state of the signed-in session in module-level properties: server properties, user,
' logon information, host, the last notification tokens, the TCP-connected flag and the management
' mode. It also reacts to traffic on the current TCPConnection. Each incoming packet is a
' pipe-delimited string whose first token names a command. The handler either re-posts itself to
' frmMain's thread or calls into frmMain with Invoke, so list views and dialogs are touched from
' the form's own thread. Assigning CurrentClient is what attaches the DataReceived and
' Disconnected handlers below.
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Forms
Imports FenraNor.DataTrack.Forms.modForms
Imports FenraNor.DataTrack.RemoteAccess
Imports FenraNor.DataTrack.RemoteAccess.Service
Imports FenraNor.DataTrack.Settings

Namespace DataTrack.Management.CurrentSession
Module modCurrentSession
    ''' <summary>
    ''' Declared WithEvents, so assigning a new connection through CurrentClient moves both Handles
    ''' clauses to it, and assigning Nothing detaches them.
    ''' </summary>
    Private WithEvents xCurrentClient As TCPConnection
    Public Delegate Sub del_ShowMessage(ByVal [From] As String, ByVal [To] As String, ByVal SenderGUID As String, ByVal ReceiverGUID As String, ByVal Message As String)
    ''' <summary>
    ''' One delegate instance is built once and reused by the "Message" case to reach ShowMessage
    ''' through frmMain.Invoke.
    ''' </summary>
    Private var_ShowMessage As New del_ShowMessage(AddressOf ShowMessage)
    ''' <summary>
    ''' Matches the DataReceived handler's signature, so the handler can queue a call to itself with
    ''' BeginInvoke.
    ''' </summary>
    Private Delegate Sub del_DataReceived(ByVal sender As FenraNor.DataTrack.Components.TCPConnection, ByVal Data As String, ByVal BytesReceived As Long)

    Private xCurrentServerProperties As ServerProperties
    Public Property CurrentServerProperties() As ServerProperties
        Get
            Return xCurrentServerProperties
        End Get
        Set(ByVal Value As ServerProperties)
            xCurrentServerProperties = Value
        End Set
    End Property

    Private xCurrentUser As User
    Public Property CurrentUser() As User
        Get
            Return xCurrentUser
        End Get
        Set(ByVal Value As User)
            xCurrentUser = Value
        End Set
    End Property

    Public Property CurrentClient() As TCPConnection
        Get
            Return xCurrentClient
        End Get
        Set(ByVal Value As TCPConnection)
            xCurrentClient = Value
        End Set
    End Property

    ''' <summary>
    ''' Created eagerly, so LogOnInformation is never Nothing before the first assignment.
    ''' </summary>
    Private xLogOnInformation As New LogOnInformation
    Public Property LogOnInformation() As LogOnInformation
        Get
            Return xLogOnInformation
        End Get
        Set(ByVal Value As LogOnInformation)
            xLogOnInformation = Value
        End Set
    End Property

    Private xCurrentHost As String
    Public Property CurrentHost() As String
        Get
            Return xCurrentHost
        End Get
        Set(ByVal Value As String)
            xCurrentHost = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the whole token array of the last "Notification" or "Update" packet, so element 0 is
    ''' still the command name.
    ''' </summary>
    Private xCurrentNotification() As String
    Public Property CurrentNotification() As String()
        Get
            Return xCurrentNotification
        End Get
        Set(ByVal Value As String())
            xCurrentNotification = Value
        End Set
    End Property

    ''' <summary>
    ''' Set to True by the "ClientGUID" case, and only after Server_CreateClient returns.
    ''' </summary>
    Private xConnectedTCP As Boolean = False
    Public Property ConnectedTCP() As Boolean
        Get
            Return xConnectedTCP
        End Get
        Set(ByVal Value As Boolean)
            xConnectedTCP = Value
        End Set
    End Property

    Private xCurrentManagementMode As TheManagementMode = TheManagementMode.OnScreenBased
    Public Property CurrentManagementMode() As TheManagementMode
        Get
            Return xCurrentManagementMode
        End Get
        Set(ByVal Value As TheManagementMode)
            xCurrentManagementMode = Value
        End Set
    End Property

    Private xCurrentModeIsUpdate As Boolean = False
    Public Property CurrentModeIsUpdate() As Boolean
        Get
            Return xCurrentModeIsUpdate
        End Get
        Set(ByVal Value As Boolean)
            xCurrentModeIsUpdate = Value
        End Set
    End Property

    ''' <summary>
    ''' Opens a new frmMessage for each incoming message, set up for replying. The text is
    ''' read-only, the button reads Reply, and both GUIDs are kept on the form so a reply can be
    ''' addressed. The body is passed through dtFunctions.DecodeString before it is shown, and the
    ''' window starts minimized with its taskbar entry flashed.
    ''' </summary>
    Sub ShowMessage(ByVal From As String, ByVal [To] As String, ByVal SenderGUID As String, ByVal ReceiverGUID As String, ByVal Message As String)
        With New frmMessage
            .txtFrom.Text = From
            .txtTo.Text = [To]
            .Message_SenderGUID = SenderGUID
            .Message_ReceiverGUID = ReceiverGUID
            .txtMessage.Text = dtFunctions.DecodeString(Message)
            .txtMessage.ReadOnly = True
            .btnSend.Text = "&Reply"
            .WindowState = FormWindowState.Minimized
            .Text = "Message from " & .txtFrom.Text & " at " & Now
            .Show()
            frmMessage.FlashWindow(.Handle.ToInt32, True)
        End With
    End Sub

    Public Delegate Sub del_ShowNotification(ByVal Text As String, ByVal Title As String)
    ''' <summary>
    ''' The balloon is requested for 6000 ms with the Info icon.
    ''' </summary>
    Sub ShowNotification(ByVal Text As String, ByVal Title As String)
        modForms.frmMain.notificationIcon.ShowBalloon(NotifyIcon.EBalloonIcon.Info, Text, Title, 6000)
    End Sub

    ''' <summary>
    ''' The Add and Edit cases share this one delegate type, because both wrappers take the same
    ''' Object() work-order record.
    ''' </summary>
    Public Delegate Sub del_WorkOrderToListView(ByVal WorkOrder As Object())
    Sub AddWorkOrderToListView(ByVal WorkOrder As Object())
        modForms.frmMain.AddWorkOrderToListView(WorkOrder, True, False, True)
    End Sub
    Sub EditWorkOrderToListView(ByVal WorkOrder As Object())
        modForms.frmMain.EditWorkOrderToListView(WorkOrder)
    End Sub

    Public Delegate Sub del_ShowServerMessage(ByVal Message As String)
    ''' <summary>
    ''' ShowDialog is modal, so the caller (the Invoke in the "ServerMessage" case) does not return
    ''' until the note is closed.
    ''' </summary>
    Sub ShowServerMessage(ByVal Message As String)
        With New frmNote
            .txtNote.Text = dtFunctions.DecodeString(Message)
            .Text = "Server Notification"
            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' Splits the packet on '|' and dispatches on Tokens(0). Split always yields at least one
    ''' element, so Tokens(0) is safe, but every other index is guarded by a length check or a Try.
    ''' Commands that match no case are ignored.
    ''' </summary>
    Private Sub xCurrentClient_DataReceived(ByVal sender As FenraNor.DataTrack.Components.TCPConnection, ByVal Data As String, ByVal BytesReceived As Long) Handles xCurrentClient.DataReceived
        Dim Tokens() As String = Data.Split("|"c)
        ' BeginInvoke does not wait, so the receiving thread returns at once for these five
        ' commands. When the queued call runs, InvokeRequired is False and execution falls through
        ' to the Select. Other commands stay on the calling thread and use synchronous Invoke.
        If (Tokens(0) = "Add" OrElse Tokens(0) = "Edit" OrElse Tokens(0) = "Delete" OrElse Tokens(0) = "ServerMessage" OrElse Tokens(0) = "MessageError") AndAlso modForms.frmMain.InvokeRequired Then
            ' List changes, server notes and the error box are handled on the thread that owns frmMain.
            modForms.frmMain.BeginInvoke(New del_DataReceived(AddressOf xCurrentClient_DataReceived), New Object() {sender, Data, BytesReceived})
            Exit Sub
        End If
        Select Case Tokens(0)
            Case "ClientGUID"
                ' "ClientGUID|guid": the GUID is stored before Server_CreateClient runs. If that
                ' call throws, ConnectedTCP stays False.
                If Tokens.Length >= 2 Then
                    ModSettings.ClientProperties.Client_GUID = Tokens(1)
                    Server_CreateClient()
                    ConnectedTCP = True
                End If
            Case "Message"
                ' The layout is Message|SenderGUID|ReceiverGUID|Body|From|To, reordered into
                ' ShowMessage's (From, To, SenderGUID, ReceiverGUID, Message) order. For example,
                ' "Message|s1|r1|hi|Ann|Bob" shows From=Ann, To=Bob, Message=hi.
                If Tokens.Length >= 6 Then
                    modForms.frmMain.Invoke(var_ShowMessage, New Object() {Tokens(4), Tokens(5), Tokens(1), Tokens(2), Tokens(3)})
                End If
            Case "Notification"
                ' Runs only when client notifications are enabled in settings. Tokens(2) becomes
                ' the balloon text ("From: ...") and Tokens(1) becomes the title ("... has just
                ' logged on.").
                If ModSettings.ClientProperties.Client_EnableClientNotification = True AndAlso Tokens.Length >= 3 Then
                    xCurrentNotification = Tokens
                    modForms.frmMain.Invoke(New del_ShowNotification(AddressOf ShowNotification), New Object() {"From: " & Tokens(2), Tokens(1) & " has just logged on."})
                End If
            Case "Disconnect"
                ' A server-sent disconnect runs the same frmMain.Disconnect as a dropped
                ' connection, waiting for it on the form's thread.
                modForms.frmMain.Invoke(New MethodInvoker(AddressOf modForms.frmMain.Disconnect))
            Case "Update"
                ' The tokens are kept in CurrentNotification, and the balloon stays for 10000 ms.
                xCurrentNotification = Tokens
                modForms.frmMain.notificationIcon.ShowBalloon(NotifyIcon.EBalloonIcon.Info, "To download this update, click this balloon.", "New Updates Found", 10000)
            Case "Add" 'Add|WorkOrder_ID|Client_GUID|Folder_Path
                Try
                    ' Packets carrying this client's own GUID are skipped, so a client does not
                    ' re-apply its own change. The row is also added only when frmMain is showing
                    ' the same folder, with both paths normalised by FormatPath.
                    If Tokens(2) <> ModSettings.ClientProperties.Client_GUID Then
                        If dtFunctions.FormatPath(Tokens(3)) = dtFunctions.FormatPath(modForms.frmMain.CurrentFolderHeader.Folder_Path) Then

                            With modForms.frmMain.ctrlMain.lstMain
                                ' Rows whose Tag is a String carry the work-order ID in column 1.
                                ' If the ID is already listed, the packet is dropped, so duplicate
                                ' Add packets produce one row.
                                For Each item As ListViewItem In .Items
                                    If TypeOf item.Tag Is String Then
                                        Dim ItemWorkOrder_ID As String = item.SubItems(1).Text
                                        If ItemWorkOrder_ID = Tokens(1) Then
                                            Exit Sub
                                        End If
                                    End If
                                Next
                            End With

                            ' The full record is fetched from the service with the current user's
                            ' credentials. A non-numeric ID makes CInt throw, and the empty Catch
                            ' swallows this, as it does a short packet.
                            Dim WorkOrder As Object() = CType(modService.Service.WorkOrder_GetWorkOrderCollectionItem(CurrentUser.User_Name, CurrentUser.User_Password, CInt(Tokens(1))), Object())

                            modForms.frmMain.Invoke(New del_WorkOrderToListView(AddressOf AddWorkOrderToListView), New Object() {WorkOrder})

                        End If
                    End If
                Catch
                End Try
            Case "Edit" 'Edit|WorkOrder_ID|Client_GUID
                Try
                    If Tokens(2) <> ModSettings.ClientProperties.Client_GUID Then
                        ' Every listed row with a matching ID is re-fetched and replaced.
                        ' RefreshListView then runs whether or not a row matched.
                        For Each item As ListViewItem In modForms.frmMain.ctrlMain.lstMain.Items
                            If TypeOf item.Tag Is String Then
                                Dim ItemWorkOrder_ID As String = item.SubItems(1).Text
                                If ItemWorkOrder_ID = Tokens(1) Then
                                    Dim WorkOrder As Object() = CType(modService.Service.WorkOrder_GetWorkOrderCollectionItem(CurrentUser.User_Name, CurrentUser.User_Password, CInt(Tokens(1))), Object())
                                    modForms.frmMain.Invoke(New del_WorkOrderToListView(AddressOf EditWorkOrderToListView), New Object() {WorkOrder})
                                End If
                            End If
                        Next
                        dtFunctions.RefreshListView(modForms.frmMain.ctrlMain.lstMain)
                    End If
                Catch
                End Try
            Case "Delete" 'Delete|WorkOrder_ID|Client_GUID
                Try
                    If Tokens(2) <> ModSettings.ClientProperties.Client_GUID Then
                        For Each item As ListViewItem In modForms.frmMain.ctrlMain.lstMain.Items
                            If TypeOf item.Tag Is String Then
                                Dim ItemWorkOrder_ID As String = item.SubItems(1).Text
                                If ItemWorkOrder_ID = Tokens(1) Then
                                    ' Each matching row is removed on frmMain's thread through a
                                    ' MethodInvoker bound to that item's Remove.
                                    modForms.frmMain.Invoke(New MethodInvoker(AddressOf item.Remove))
                                End If
                            End If
                        Next
                        dtFunctions.RefreshListView(modForms.frmMain.ctrlMain.lstMain)
                    End If
                Catch
                End Try
            Case "ServerMessage"
                If Tokens.Length >= 2 Then
                    modForms.frmMain.Invoke(New del_ShowServerMessage(AddressOf ShowServerMessage), New Object() {Tokens(1)})
                End If
            Case "MessageError"
                ' Reached on frmMain's thread, because "MessageError" is one of the re-posted
                ' commands.
                MessageBox.Show("An error occurred while attempting")
        End Select
    End Sub

    Private Sub xCurrentClient_Disconnected(ByVal sender As FenraNor.DataTrack.Components.TCPConnection) Handles xCurrentClient.Disconnected
        ' Raised by the connection itself. The form's Disconnect runs synchronously on its own
        ' thread.
        modForms.frmMain.Invoke(New MethodInvoker(AddressOf modForms.frmMain.Disconnect))
    End Sub

    Function SecurityRestrictions(ByVal UserSecurityRestrictions As UserSecurityRestrictions) As Boolean
    End Function
End Module
End Namespace
