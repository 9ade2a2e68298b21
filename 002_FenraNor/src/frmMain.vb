' The main window of the server. On Load it sets up the tray icon, checks registration, ensures an
' administrator user exists and fills the folder tree. When first Shown, LoadProcedure fills the
' lists, may start the server, and launches a once-a-second background loop. That loop autosaves,
' sends queued collection changes to every TCP client, prunes shadow copies, log rows and the
' recycle bin, and rechecks registration. Server_Start and Server_Stop pair the remoting server
' with the TCP server and mirror their state in the status labels. Exit sets AssemblyExiting,
' which ends the loop, then saves everything on worker threads before ending the process.
Imports System.IO
Imports FenraNor.DataTrack.Forms
Imports System.Threading
Imports FenraNor.DataTrack.Server
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Registration
Imports FenraNor.DataTrack.Organization
Imports System.Management

Public Class frmMain

    ''' <summary>
    ''' Builds the window hidden and sized to the primary screen's working area. The lock panel
    ''' follows the startup-security setting, and with the tray-at-startup setting the window stays
    ''' hidden with the Minimized flag set.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        Me.Visible = False
        InitializeComponent()
        ' The window is laid out in its designer font and sized to the screen below: no font
        ' scaling on load (where Tahoma is missing, e.g. Mono, it widened the window and its tab
        ' pages' contents off the screen).
        Me.AutoScale = False

        ' Runs before the PaintForm calls below, which read ColorScheme's colours.
        ColorScheme.DetermineTheme()
        Try
            ' An exception while reading the setting is swallowed, so construction goes on and the
            ' lock panel keeps whatever state the designer gave it.
            Select Case Collection.Settings_StartupSecurity
                Case False
                    RenderLockPanel(False)
                Case True
                    RenderLockPanel(True)
            End Select
        Catch ex As Exception
        End Try
        ' The tab control gets a fixed size while the form itself fills the primary screen's
        ' working area on the next line.
        MainTabControl.Size = New Size(505, 568)
        Me.Size = New Size(Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)
        PaintForm()
        pnlMain.PaintForm()

        pnlPath.Text = Application.ProductName & " Build " & GetMinorBuildNumber()
        Text = Application.ProductName
        ' Going through the property setter selects the folders tab and bolds its link. It is more
        ' than storing the value.
        CurrentMode = TheMainFormCurrentMode.ConfigureFolders
        modMain.SetIcon(Me)
        SetFormLocation(Me)
        ' A tray start leaves the window hidden, off the taskbar and minimized with Minimized
        ' True. The background loop then labels the tray menu "Show Server", and mnuShow_Click's
        ' minimized branch restores the window.
        If Collection.Settings_MinimizeToTrayStartup Then
            Hide()
            Me.ShowInTaskbar = False
            Minimized = True
            Me.WindowState = FormWindowState.Minimized
        End If

    End Sub

    ''' <summary>
    ''' Nothing means no remoting server exists. Server_Stop sets it back to Nothing only once the
    ''' server reports it has stopped.
    ''' </summary>
    Public Server_Main As RemotingServer

    ''' <summary>
    ''' Declared WithEvents so the TCPServer_On... handlers below, bound by Handles clauses, receive
    ''' its events.
    ''' </summary>
    Public WithEvents TCPServer As New TCPserver
    ''' <summary>
    ''' BackGroundThreadCount is the tick within one loop cycle (0 to 6).
    ''' BackGroundThreadCountRegistration counts completed cycles between registration checks.
    ''' </summary>
    Public BackGroundThreadCount As Integer = 0
    Public BackGroundThreadCountRegistration As Integer = 0
    ''' <summary>
    ''' True while the window is hidden to the tray or started minimized. The background loop turns
    ''' it into the tray menu's Show/Hide text.
    ''' </summary>
    Public Minimized As Boolean = False

    Private xCurrentMode As TheMainFormCurrentMode
    ''' <summary>
    ''' Windows sends WM_ENDSESSION (0x16) when the user session ends; WndProc watches for it.
    ''' </summary>
    Private Shared WM_ENDSESSION As Integer = &H16
    Public Shared WM_SystemIsEndingSession As Boolean = False

    ''' <summary>
    ''' A successful start also starts the TCP server (Server_Stop stops it); the one background
    ''' loop is LoadProcedure's. A later start of a stopped server that was not released only
    ''' restarts the remoting server.
    ''' </summary>
    Public Sub Server_Start()
        Try
            ' First start: create the remoting server and start it. The TCP server is started only
            ' on this path, and only if the remoting server came up.
            If Server_Main Is Nothing Then
                Server_Main = New RemotingServer()
                Server_Main.StartServer()
                If Server_Main.ServerStarted Then
                    TCPServer.Server_Start()
                    pnlConnection.Text = "Server Online"
                    pnlMain.lblStartServer.LinkText = "Stop Server"
                Else
                    pnlMain.lblStartServer.LinkText = "Start Server"
                    pnlConnection.Text = "Server Offline"
                End If
            Else
                ' An existing server is restarted only when it is not running, so calling this
                ' while online changes nothing.
                If Not Server_Main.ServerStarted Then
                    Server_Main.StartServer()
                    If Server_Main.ServerStarted Then
                        pnlConnection.Text = "Server Online"
                        pnlMain.lblStartServer.LinkText = "Stop Server"
                    Else
                        pnlConnection.Text = "Server Offline"
                        pnlMain.lblStartServer.LinkText = "Start Server"
                    End If
                End If
            End If
        Catch ex As Exception
            ' On an exception the status labels keep their previous text.
            MessageBox.Show(ex.Message, "DataTrack Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub Server_Stop()
        ' With no remoting server there is nothing to stop, and the TCP server is left alone.
        If Server_Main Is Nothing Then Exit Sub
        Server_Main.StopServer()
        ' The state is checked again after StopServer. If the server still reports started, the
        ' object is kept and the labels say online. Only a real stop releases it and also stops
        ' the TCP server.
        Select Case Server_Main.ServerStarted
            Case False
                Server_Main = Nothing
                ' A failure while stopping the TCP server is ignored so the labels below still
                ' switch to offline.
                Try : TCPServer.Server_Stop() : Catch ex As Exception : End Try
                pnlConnection.Text = "Server Offline"
                pnlMain.lblStartServer.LinkText = "Start Server"
            Case True
                pnlConnection.Text = "Server Online"
                pnlMain.lblStartServer.LinkText = "Stop Server"
        End Select
    End Sub

    ''' <summary>
    ''' Runs until AssemblyExiting is set. Any exception reaching the outer Catch ends the loop for
    ''' good. The counter rises by one after each one-second sleep and tasks run on ticks 2 to 6.
    ''' Tick 6 resets it to 0, and the next sleep brings it to 1. So the first cycle takes 7 s,
    ''' later ones 6 s, and a registration check comes every 150 cycles, about 900 s.
    ''' </summary>
    Public Sub BackGroundThread()
        Try
            Do While 1
                If Not AssemblyExiting Then
                    Select Case Me.BackGroundThreadCount
                        Case 2
                            '   1) Auto Save
                            AutoSave()
                        Case 3
                            '   2) Modifications
                            Dim MKey As String
                            Dim SKey As String

                            ' Changes queued by the service wait while the queue is sent and cleared.
                            SyncLock CollectionModifications.SyncRoot
                            Try
                                ' Enumerates a copy of the keys, so a client removed from
                                ' TCPServer.Clients during the sends cannot break the enumeration.
                                For Each MKey In New ArrayList(modForms.frmMain.TCPServer.Clients.Keys)
                                    Try
                                        If modForms.frmMain.TCPServer.Clients.Item(MKey) IsNot Nothing Then
                                            Dim Client As Client = DirectCast(Me.TCPServer.Clients(MKey), Client)
                                            ' Every queued change string goes to every client. A
                                            ' failed send skips only that one string for that one
                                            ' client.
                                            For Each SKey In CollectionModifications
                                                Try
                                                    Client.Send(SKey)
                                                Catch Ex As Exception
                                                End Try
                                            Next
                                        End If
                                    Catch Ex As Exception

                                    End Try
                                Next
                            Catch Ex As Exception
                            End Try
                            ' The queue is cleared even if sends failed, so each change is offered
                            ' to clients only once.
                            CollectionModifications.Clear()
                            End SyncLock
                        Case 4
                            '   3) Shadow Copies
                            With New Thread(AddressOf ManageShadowCopies)
                                .Start()
                            End With
                        Case 5
                            '   4) Archive Log
                            With New Thread(AddressOf ManageLogs)
                                .Start()
                            End With
                        Case 6
                            '   5) Registration
                            Me.BackGroundThreadCount = 0
                            Me.BackGroundThreadCountRegistration = Me.BackGroundThreadCountRegistration + 1
                            ' Checked after the reset above, so 150 means 150 completed cycles.
                            If BackGroundThreadCountRegistration = 150 Then
                                CheckRegistration()
                                BackGroundThreadCountRegistration = 0
                            End If
                    End Select
                    ' The tray menu text is rewritten every tick from this thread. mnuShow_Click
                    ' decides what to do from this text.
                    Select Case Me.Minimized
                        Case False
                            mnuShow.Text = "Hide Server"
                        Case True
                            mnuShow.Text = "Show Server"
                    End Select
                    Thread.Sleep(1000)
                    Me.BackGroundThreadCount = Me.BackGroundThreadCount + 1
                Else
                    Exit Sub
                End If
            Loop
        Catch Ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Saves only after 10 s without changes. For example, with the last change 5 s ago the status
    ''' reads "Processing...", and at 11 s a Save thread starts if CollectionSaved is still False.
    ''' Once saved, the status reads "Collection Saved".
    ''' </summary>
    Public Sub AutoSave()
        If Not AssemblyExiting Then
            If CollectionLastModified.AddSeconds(10) < Now Then
                If Not CollectionSaved Then
                    pnlStat.Text = "Saving Collection..."
                    With New Thread(AddressOf Save)
                        .Start()
                    End With
                Else
                    pnlStat.Text = "Collection Saved"
                End If
            Else
                pnlStat.Text = "Processing..."
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps at most Settings_MaxShadowCopies copies per work-order ID. Each ID is handled the
    ''' first time it is met. Its copies are gathered with Insert(0), so the ones latest in
    ''' Collection.ShadowCopies come first and are the ones kept. Example: five copies with a limit
    ''' of 3 are listed 5th, 4th, 3rd, 2nd, 1st, so the 2nd and 1st are removed. With a limit of 0,
    ''' every copy of that ID goes.
    ''' </summary>
    Public Sub ManageShadowCopies()
        Dim ShadowKey As ShadowCopy
        Dim ShadowCopies As New ArrayList
        Dim ShadowCopiesWoID As New ArrayList
        For Each ShadowKey In Collection.ShadowCopies
            If ShadowCopiesWoID.IndexOf(ShadowKey.ShadowCopy_WoID) = -1 Then
                ShadowCopiesWoID.Add(ShadowKey.ShadowCopy_WoID)
                Dim ListOfWOIDSC As New ArrayList
                For Each ShadowKey2 As ShadowCopy In Collection.ShadowCopies
                    If ShadowKey2.ShadowCopy_WoID = ShadowKey.ShadowCopy_WoID Then
                        ListOfWOIDSC.Insert(0, ShadowKey2)
                    End If
                Next
                If ListOfWOIDSC.Count > Collection.Settings_MaxShadowCopies Then
                    For Index As Integer = 0 To ListOfWOIDSC.Count - 1
                        If Index >= Collection.Settings_MaxShadowCopies Then ShadowCopies.Add(ListOfWOIDSC(Index))
                    Next
                End If
            End If
        Next
        ' Removal waits until the scan ends, because Collection.ShadowCopies is being enumerated
        ' above.
        For Each ShadowKey3 As ShadowCopy In ShadowCopies
            Collection.ShadowCopies.Remove(ShadowKey3)
        Next
    End Sub

    Public Sub ManageLogs()
        ' Only runs once 10 seconds have passed with no change to the collection. The recycle
        ' bin is pruned only when this gate passes. The background loop starts it on a thread of
        ' its own; the log's rows are removed on the window's thread, where entries are added.
        If InvokeRequired Then BeginInvoke(New MethodInvoker(AddressOf ManageLogs)) : Exit Sub
        If CollectionLastModified.AddSeconds(10) < Now Then
            Dim ItemCount As Integer = lstLog.Items.Count
            If ItemCount > Collection.Settings_MaxLogEntries Then
                ' Example: 120 entries with a limit of 100 give RemoveCount 20, so the rows at
                ' indices 100 to 119 are removed. New entries are inserted at the top, so
                ' those are the oldest.
                Dim RemoveCount As Integer = lstLog.Items.Count - Collection.Settings_MaxLogEntries
                Dim LogList As New ArrayList
                ' Rows are collected first and removed afterwards, because removing inside an
                ' index loop would shift the remaining indices.
                For i As Integer = lstLog.Items.Count - 1 To 0 Step -1
                    If i >= ItemCount - RemoveCount Then LogList.Add(lstLog.Items(i))
                Next
                For Each Log As ListViewItem In LogList
                    lstLog.Items.Remove(Log)
                Next
            Else
                ' Under the limit, the list is only refreshed.
                RefreshListView(lstLog)
            End If
            ManageRecycleBin()
        End If
    End Sub

    ''' <summary>
    ''' Skipped entirely when the bin is cleared on quit. Otherwise it uses the same 10 s quiet
    ''' gate. If no recycle-bin folder is found, nothing happens.
    ''' </summary>
    Public Sub ManageRecycleBin()
        If Not Collection.Settings_RecycleBinClearOnQuit Then
            If CollectionLastModified.AddSeconds(10) < Now Then
                Dim r As Folder = FolderManagement.Locate(TheFolderType.RecycleBin, Collection.Folders.Folders)
                If r IsNot Nothing Then
                    Dim ItemCount As Integer = r.FolderItems.Count
                    If ItemCount > Collection.Settings_RecycleBinMaxValue Then
                        Dim RemoveCount As Integer = r.FolderItems.Count - Collection.Settings_RecycleBinMaxValue
                        Dim WoIDList As New ArrayList
                        ' Marks the lowest indices for removal. Example: 55 items with a limit of
                        ' 50 give RemoveCount 5, so items 0 to 4 go. They are removed after the
                        ' loop so the indices stay valid while collecting.
                        For i As Integer = r.FolderItems.Count - 1 To 0 Step -1
                            If i < RemoveCount Then WoIDList.Add(r.FolderItems(i))
                        Next
                        For Each WoID As WorkOrder In WoIDList
                            r.FolderItems.Remove(WoID)
                        Next
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the disconnect line to each connected client and skips empty entries. Exit's ExitProc2
    ''' calls this before the server is stopped.
    ''' </summary>
    Public Sub EnableDisconnect()
        For Each MKey As Object In Me.TCPServer.Clients.Keys
            Dim Client As Client = DirectCast(Me.TCPServer.Clients(MKey), Client)
            If Client IsNot Nothing Then
                Client.Send("Disconnect|System Disconnected")
            End If
        Next
    End Sub

    ''' <summary>
    ''' True hides the menu panel, disables its links and raises the lock panel. False reverses that
    ''' and sends the lock panel, status bar and tabs to the back. DoEvents repaints at once. Only
    ''' the False branch sets pnlMain.Enabled; HideForm is what clears it.
    ''' </summary>
    Public Sub RenderLockPanel(ByVal EnableLockPanel As Boolean)
        Select Case EnableLockPanel
            Case False
                pnlMain.Show()
                pnlMain.lblStartServer.Enabled = True
                pnlMain.lblConfigFolders.Enabled = True
                pnlMain.lblConfigUsers.Enabled = True
                pnlMain.lblConfigSettings.Enabled = True
                pnlMain.lblViewConnectedClients.Enabled = True
                pnlMain.lblViewServerLog.Enabled = True
                pnlMain.Enabled = True
                pnlLock.Visible = False
                pnlLock.SendToBack()
                pnlStatusBar.SendToBack()
                MainTabControl.SendToBack()
                Application.DoEvents()
            Case True
                pnlMain.Hide()
                pnlMain.lblStartServer.Enabled = False
                pnlMain.lblConfigFolders.Enabled = False
                pnlMain.lblConfigUsers.Enabled = False
                pnlMain.lblConfigSettings.Enabled = False
                pnlMain.lblViewConnectedClients.Enabled = False
                pnlMain.lblViewServerLog.Enabled = False
                pnlLock.Visible = True
                pnlLock.BringToFront()
                Application.DoEvents()
        End Select
    End Sub

    ''' <summary>
    ''' Also runs on every Paint event of the form, so the tab pages keep the scheme's middle-panel
    ''' colour.
    ''' </summary>
    Public Sub PaintForm()
        BackColor = ColorScheme.Color_MiddlePanel
        tbClients.BackColor = ColorScheme.Color_MiddlePanel
        tbFolders.BackColor = ColorScheme.Color_MiddlePanel
        tbLog.BackColor = ColorScheme.Color_MiddlePanel
        tbUsers.BackColor = ColorScheme.Color_MiddlePanel
    End Sub

    ''' <summary>
    ''' Modal registration dialog. The application exits unless the dialog returns OK and
    ''' Registration then reports the product registered.
    ''' </summary>
    Public Sub GenerateRegistrationForm()
        With New frmRegister
            Dim Result As DialogResult = .ShowDialog()
            If Result = Windows.Forms.DialogResult.OK Then
                If Not Registration.GetRegistered Then
                    Visible = False
                    [Exit]()
                End If
            Else
                Visible = False
                [Exit]()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Lets CheckRegistration, called from the background loop, run GenerateRegistrationForm on the
    ''' window's thread through Invoke.
    ''' </summary>
    Delegate Sub del_GenerateRegistrationForm()

    ''' <summary>
    ''' Does nothing when registered. Within the grace period it shows a balloon with the days left.
    ''' Past due, it shows the registration dialog through Invoke, which blocks the caller until the
    ''' dialog closes. Errors are swallowed, so a failed check never stops the loop.
    ''' </summary>
    Public Sub CheckRegistration()
        Try
            If Not Registration.GetRegistered Then
                Select Case Registration.IsPassedRegistrationPassedDue
                    Case False
                        notificationIcon.ShowBalloon(NotifyIcon.EBalloonIcon.Info, "You have approximately " & CStr(Registration.GetDaysLeftToRegister) & " day(s) until you will be required to register.", "Product Registration", 15000)
                    Case True
                        Me.Invoke(New del_GenerateRegistrationForm(AddressOf GenerateRegistrationForm))
                End Select
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Property CurrentMode() As TheMainFormCurrentMode
        Get
            Return xCurrentMode
        End Get
        Set(ByVal Value As TheMainFormCurrentMode)
            xCurrentMode = Value
            ' Selects the tab for the mode and shows its link in bold Tahoma, resetting the other
            ' three links to Microsoft Sans Serif 8.25. A value outside the four cases is only
            ' stored.
            Cursor.Current = Cursors.WaitCursor
            Dim DefaultFont As New Font("Microsoft Sans Serif", 8.25)
            Select Case Value
                Case TheMainFormCurrentMode.ConfigureFolders
                    MainTabControl.SelectedTab = tbFolders
                    pnlMain.lblConfigFolders.Font = New Font("Tahoma", 8.25, FontStyle.Bold, GraphicsUnit.Point)
                    pnlMain.lblConfigUsers.Font = DefaultFont
                    pnlMain.lblViewConnectedClients.Font = DefaultFont
                    pnlMain.lblViewServerLog.Font = DefaultFont
                Case TheMainFormCurrentMode.ConfigureUsers
                    MainTabControl.SelectedTab = tbUsers
                    pnlMain.lblConfigFolders.Font = DefaultFont
                    pnlMain.lblConfigUsers.Font = New Font("Tahoma", 8.25, FontStyle.Bold, GraphicsUnit.Point)
                    pnlMain.lblViewConnectedClients.Font = DefaultFont
                    pnlMain.lblViewServerLog.Font = DefaultFont
                Case TheMainFormCurrentMode.ViewConnectedClients
                    MainTabControl.SelectedTab = tbClients
                    pnlMain.lblConfigFolders.Font = DefaultFont
                    pnlMain.lblConfigUsers.Font = DefaultFont
                    pnlMain.lblViewConnectedClients.Font = New Font("Tahoma", 8.25, FontStyle.Bold, GraphicsUnit.Point)
                    pnlMain.lblViewServerLog.Font = DefaultFont
                Case TheMainFormCurrentMode.ViewServerLog
                    MainTabControl.SelectedTab = tbLog
                    pnlMain.lblConfigFolders.Font = DefaultFont
                    pnlMain.lblConfigUsers.Font = DefaultFont
                    pnlMain.lblViewConnectedClients.Font = DefaultFont
                    pnlMain.lblViewServerLog.Font = New Font("Tahoma", 8.25, FontStyle.Bold, GraphicsUnit.Point)
            End Select
            Cursor.Current = Cursors.Default
        End Set
    End Property

    ''' <summary>
    ''' Needs a ProductVersion with at least four dot-separated parts, since it reads parts 2 and 3.
    ''' </summary>
    Public Function GetMinorBuildNumber()
        Dim BuildVersion As String = Application.ProductVersion
        Dim Splits() As String = BuildVersion.Split(".")
        Return Splits(2) & "." & Splits(3)
    End Function

    Public Sub InitializationProcedure()
        ' Ensures the collection has at least one user: with none, an Administrator account is
        ' added through UserManagement.
        If Collection.Users.Count = 0 Then
            Dim AU As New User
            AU.User_Name = "Administrator"
            AU.User_Type = TheUserType.Administrator
            UserManagement.AddUser(AU)
        End If
        mnuHideWhenMinimized.Checked = Collection.Settings_HideToTrayWhenMinimized
        RetrieveFolders()
        ' On the window's own thread once it is shown: LoadProcedure fills controls and shows dialogs.
        AddHandler Me.Shown, AddressOf LoadProcedure
    End Sub

    ''' <summary>
    ''' On Error Resume Next makes each failing step be skipped while the rest still run. For
    ''' example, Nodes(0) on an empty folder tree does not stop the background thread from starting.
    ''' </summary>
    Public Sub LoadProcedure()
        On Error Resume Next
        UserManagement.Populate(TheUserType.AllUsers, lstDraderelUsers)
        RetrieveLogEntries()

        ' Setting index 3 raises lstType_SelectedIndexChanged, which fills the user list again
        ' with Populate(3, ...).
        lstType.SelectedIndex = 3
        ' The path replaces the build text in pnlPath only when the collection file exists.
        If CollectionPath <> Nothing Then
            Dim FileReference As New FileInfo(CollectionPath.ToString)
            If FileReference.Exists Then pnlPath.Text = FileReference.FullName
        End If

        pnlStatistics.Text = Collection.Folders.GetContentsCount & " Work Order(s)"
        If Collection.Settings_StartServerStartup Then Server_Start()

        pnlFolders.lstFolders.SelectedNode = pnlFolders.lstFolders.Nodes(0)
        pnlFolders.lstFolders.Nodes(0).Expand()

        ' The only place the background loop is started, and it runs once, on the first Shown.
        With New Thread(AddressOf BackGroundThread)
            .Start()
        End With
        ' With the tip setting on, the tip dialog is shown modally before this handler returns.
        Select Case Collection.Settings_TipOfTheDay
            Case True
                Dim frmTipOfTheDay As New frmTipOfTheDay
                frmTipOfTheDay.Tips = AssemblyTips
                frmTipOfTheDay.ShowDialog()
                ' Its check box is the tip-of-the-day setting.
                If Not frmTipOfTheDay.ShowAtStartup Then Collection.Settings_TipOfTheDay = False : ChangeNotSaved()
        End Select

    End Sub

    ''' <summary>
    ''' With no Log.dtl in the startup folder the list is left as it is. Each row is numbered by its
    ''' 1-based position in the file and inserted at the top, so three entries show as rows 3, 2, 1,
    ''' newest first. If the data does not deserialize, the list ends up empty.
    ''' </summary>
    Public Sub RetrieveLogEntries()
        If File.Exists(Application.StartupPath & "\Log.dtl") Then
            Dim tr As TextReader = New StreamReader(Application.StartupPath & "\Log.dtl")
            Dim Data As String = tr.ReadToEnd
            tr.Close()

            ' BeginUpdate/EndUpdate keep the list from repainting after every inserted row.
            lstLog.BeginUpdate()
            lstLog.Items.Clear()

            Dim Log As Log = DirectCast(GetDeserializedClass(Data, GetType(Log)), Log)
            If Log IsNot Nothing Then
                For Each LogEntryKey As LogEntry In Log.LogEntries
                    If LogEntryKey IsNot Nothing Then
                        Dim lvi As New ListViewItem
                        lvi.Text = CStr(Log.LogEntries.IndexOf(LogEntryKey) + 1)
                        lvi.SubItems.Add(LogEntryKey.Operation)
                        lvi.SubItems.Add(LogEntryKey.User)
                        lvi.SubItems.Add(CStr(LogEntryKey.DateTime))
                        lvi.Tag = LogEntryKey
                        lstLog.Items.Insert(0, lvi)
                    End If
                Next
            End If
            RefreshListView(lstLog)
            lstLog.EndUpdate()

        End If
    End Sub

    Public Sub RetrieveFolders()
        FolderManagement.PopulateList(pnlFolders.lstFolders.Nodes, Collection.Folders, False, True)
    End Sub

    ''' <summary>
    ''' At session end the main form is closed, and its Closing handler runs Exit. If there is no
    ''' main form, the application exits and End stops the process. Any exception ends it at once.
    ''' The message still reaches the base WndProc.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = WM_ENDSESSION Then
            Try
                If modForms.frmMain IsNot Nothing Then
                    modForms.frmMain.Close()
                Else
                    Application.Exit()
                    End
                End If
            Catch ex As Exception
                End
            End Try
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' With LockServer on, the password box is cleared and the lock panel is raised over a disabled
    ''' menu panel, so the shown window opens locked. The still-running balloon appears while
    ''' ShowCloseNotification is true, right after SetShowCloseNotification is called.
    ''' </summary>
    Public Sub HideForm()
        Hide()
        Minimized = True
        If Collection.Settings_LockServer Then
            pnlMain.Enabled = False
            pnlLock.Visible = True
            pnlLock.txtPassword.Clear()
            pnlLock.BringToFront()
        End If
        Application.DoEvents()
        If Registration.ShowCloseNotification Then
            Registration.SetShowCloseNotification()
            notificationIcon.ShowBalloon(NotifyIcon.EBalloonIcon.Info, "The " & Application.ProductName & " is still running.  To exit the application, right-click here.", "Server still running", 15000)
        End If
    End Sub

    ''' <summary>
    ''' Every close of the window goes through Exit. The close itself is not cancelled here.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        [Exit]()
    End Sub

#Region " Event: frmMain_Load "
    ''' <summary>
    ''' The tray icon reuses the window's icon and context menu. Registration is checked before
    ''' initialization, so an expired, unregistered copy can exit before the lists are filled.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        notificationIcon.Visible = True
        notificationIcon.Icon = Me.Icon
        notificationIcon.ContextMenu = mnuContext
        notificationIcon.Text = Application.ProductName
        CheckRegistration()
        InitializationProcedure()
    End Sub
#End Region

    ''' <summary>
    ''' Each time the window is hidden with LockServer on, the lock panel is brought up.
    ''' </summary>
    Private Sub frmMain_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Not Visible Then
            If Collection.Settings_LockServer Then
                RenderLockPanel(True)
            End If
        End If
        Application.DoEvents()
    End Sub

    Private Sub frmMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

    Private Sub lstType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstType.SelectedIndexChanged
        ' The selected index is passed straight to Populate as the user type.
        UserManagement.Populate(lstType.SelectedIndex, lstDraderelUsers)
    End Sub

    ''' <summary>
    ''' Message and disconnect buttons are enabled whenever at least one client row is selected.
    ''' </summary>
    Private Sub lstClients_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstClients.SelectedIndexChanged
        Select Case lstClients.SelectedItems.Count
            Case 0
                btnClientDisconnect.Enabled = False
                btnClientMessage.Enabled = False
            Case Else
                btnClientDisconnect.Enabled = True
                btnClientMessage.Enabled = True
        End Select
    End Sub

    Private Sub btnClientMessage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClientMessage.Click
        If btnClientMessage.Enabled Then
            If lstClients.SelectedItems.Count > 0 Then
                Cursor.Current = Cursors.WaitCursor
                Dim MessageForm As New frmServerMessage
                ' Each selected row's text is the client ID passed to the message dialog.
                For Each lvi As ListViewItem In lstClients.SelectedItems
                    MessageForm.SelectedClients.Add(lvi.Text)
                Next
                MessageForm.ShowDialog()
                Cursor.Current = Cursors.Default
            End If
        End If
    End Sub

    Private Sub btnClientDisconnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClientDisconnect.Click
        Select Case MessageBox.Show("Are you sure you'd like to disconnect the selected client(s)?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Case Windows.Forms.DialogResult.Yes
                ' Walks a copy of the selection, because lvi.Remove changes SelectedItems. A row
                ' whose ID has no client entry is left in place.
                For Each lvi As ListViewItem In New ArrayList(lstClients.SelectedItems)
                    Dim Client As Client = DirectCast(Me.TCPServer.Clients(lvi.Text), Client)
                    If Client IsNot Nothing Then
                        Client.Send("Disconnect|System Disconnected")
                        lvi.Remove()
                    End If
                Next
        End Select
    End Sub

    Private Sub btnUserNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUserNew.Click
        Cursor.Current = Cursors.WaitCursor
        With New frmUserAddEdit(0)
            ' Preselects the user type from the filter list: 0 and 3 check Standard, 1
            ' Administrator, 2 Technician.
            Select Case lstType.SelectedIndex
                Case 0
                    .chkUserStandard.Checked = True
                Case 1
                    .chkUserAdministrator.Checked = True
                Case 2
                    .chkUserTechnician.Checked = True
                Case 3
                    .chkUserStandard.Checked = True
            End Select
            .ShowDialog()
        End With
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnUserEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUserEdit.Click
        Cursor.Current = Cursors.WaitCursor
        If lstDraderelUsers.SelectedItems.Count = 1 Then
            Cursor.Current = Cursors.WaitCursor
            ' The row's Tag is the User_ID set by AddUserToListBox.
            With New frmUserAddEdit(CInt(lstDraderelUsers.SelectedItem.Tag))
                .ShowDialog()
            End With
            Cursor.Current = Cursors.Default
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnUserDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUserDelete.Click
        Cursor.Current = Cursors.WaitCursor
        If btnUserDelete.Enabled Then
            If lstDraderelUsers.SelectedItems.Count = 1 Then
                Select Case MessageBox.Show("Are you sure you'd like to delete the selected user?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                    Case Windows.Forms.DialogResult.Yes
                        ' The row is removed and the change marked unsaved only when DeleteUser
                        ' reports success. Otherwise an error is shown.
                        If UserManagement.DeleteUser(CInt(lstDraderelUsers.SelectedItem.Tag)) Then
                            lstDraderelUsers.Items.Remove(lstDraderelUsers.SelectedItem)
                            ChangeNotSaved()
                        Else
                            MessageBox.Show("An error occurred while attempting to delete the selected user.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                        End If
                End Select
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnLogClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogClear.Click
        Select Case MessageBox.Show("Are you sure you'd like to clear the current log?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Case Windows.Forms.DialogResult.Yes
                Cursor.Current = Cursors.WaitCursor
                Application.DoEvents()
                ' Only the rows shown in the list are cleared here.
                lstLog.Items.Clear()
                Cursor.Current = Cursors.Default
            Case Windows.Forms.DialogResult.No
        End Select
    End Sub

    Private Sub btnLogExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogExport.Click
        Dim SaveDialog As New SaveFileDialog
        SaveDialog.Filter = "HTML Files | *.html"
        SaveDialog.FileName = "DataTrack Server Log"
        Select Case SaveDialog.ShowDialog
            Case Windows.Forms.DialogResult.OK
                Application.DoEvents()
                With New frmGenerating
                    ' The generating dialog is given the chosen path and shown modally.
                    .GeneratePath = SaveDialog.FileName
                    .ShowDialog()
                End With
            Case Windows.Forms.DialogResult.Cancel

        End Select
    End Sub

    Private Sub mnuShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShow.Click
        ' Acts on the label text set by the background loop. A minimized window is restored
        ' full-screen at the top-left corner. Setting ShowInTaskbar re-creates a window that
        ' exists (a start in the tray); Mono stacks its re-created panels in reverse, the lock
        ' panel under the tabs, until it is shown anew: hence Hide before Show.
        Select Case mnuShow.Text
            Case "Hide Server"
                HideForm()
            Case "Show Server"
                Select Case Me.WindowState
                    Case FormWindowState.Minimized
                        Me.ShowInTaskbar = True
                        Hide() : Show()
                        Me.WindowState = FormWindowState.Normal
                        Minimized = False
                        Location = New Point(0, 0)
                        WindowState = FormWindowState.Normal
                        Size = New Size(Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)
                        Application.DoEvents()
                    Case Else
                        ' When the window state is not minimized, the Minimized flag decides:
                        ' visible is hidden to the tray, while tray-hidden is shown again.
                        Select Case Minimized
                            Case False
                                HideForm()
                            Case True
                                Me.ShowInTaskbar = True
                                Hide() : Show()
                                Me.WindowState = FormWindowState.Normal
                                Minimized = False
                                Application.DoEvents()
                        End Select
                End Select
        End Select
    End Sub

    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCtxtExit.Click
        [Exit]()
    End Sub

    ''' <summary>
    ''' Sets AssemblyExiting first, which ends the background loop and stops AutoSave. The shared
    ''' progress dialog is stored in modForms so two threads can use it: ExitProc shows it modally
    ''' while ExitProc2 does the work and updates its text.
    ''' </summary>
    Public Sub [Exit]()
        AssemblyExiting = True
        Hide()
        notificationIcon.Visible = False
        Application.DoEvents()
        modForms.frmGenerating = New frmGenerating
        modForms.frmGenerating.Text = "Compiling WOFS"
        modForms.frmGenerating.lblStat.Text = "Compiling Work Order File System"
        modForms.frmGenerating.btnCancel.Enabled = False
        modForms.frmGenerating.GenerationType = TheGenerationType.Other
        Dim Thread_Exit As New Thread(AddressOf ExitProc)
        Thread_Exit.Start()
        Application.DoEvents()
        Dim Thread_Exit2 As New Thread(AddressOf ExitProc2)
        Thread_Exit2.Start()
    End Sub

    Public Sub ExitProc()
        modForms.frmGenerating.ShowDialog()
    End Sub

    Public Sub ExitProc2()
        ' Each step has its own Try, so a failure never skips the later steps. The order is:
        ' disconnect clients, stop the servers, save the collection if unsaved, save archives,
        ' then save log entries.
        Try
            modForms.frmGenerating.Text = "Disconnecting Clients..."
            modForms.frmGenerating.lblStat.Text = "Disconnecting Clients..."
            Application.DoEvents()
            EnableDisconnect()
        Catch Ex As Exception
        End Try
        Try
            Server_Stop()
        Catch Ex As Exception
        End Try
        Try
            If Not CollectionSaved Then
                Save()
                modForms.frmGenerating.Text = "Compiling Archives..."
                modForms.frmGenerating.lblStat.Text = "Compiling Archives..."
                Application.DoEvents()
            End If
        Catch Ex As Exception
        End Try
        Try
            ArchiveManagement.SaveAll()
            modForms.frmGenerating.Text = "Saving Log Entries..."
            modForms.frmGenerating.lblStat.Text = "Saving Log Entries..."
            Application.DoEvents()
            SaveLogEntries()
        Catch Ex As Exception
        End Try
        Try
            modForms.frmGenerating.Text = "Shutting Down Server..."
            modForms.frmGenerating.lblStat.Text = "Shutting Down Server..."
            Application.DoEvents()
        Catch Ex As Exception
        End Try
        With New Thread(AddressOf ExitThread)
            .Start()
        End With
    End Sub

    ''' <summary>
    ''' Spins until CollectionSaved is true, waits one second, then exits the application and ends
    ''' the process.
    ''' </summary>
    Public Sub ExitThread()
        Do
            If CollectionSaved Then Exit Do
        Loop
        Thread.Sleep(1000)
        Application.Exit()
        End
    End Sub

    Public Sub AddUserToListBox(ByVal User As User)
        Try
            Dim lbi As New DraderelListBoxItem
            ' Row text holds the name and type separated by "|". The Tag holds User_ID, used by
            ' edit, delete and EditUserToListBox. Errors are ignored.
            lbi.Text = User.User_Name & "|" & "Type of User: " & User.User_Type.ToString
            lbi.Tag = User.User_ID
            lstDraderelUsers.Items.Add(lbi)
        Catch Ex As Exception
        End Try
    End Sub

    Public Sub EditUserToListBox(ByVal User As User)
        ' Updates the text of every row whose Tag equals the user's ID, then repaints the list.
        For Each lbi As DraderelListBoxItem In lstDraderelUsers.Items
            If lbi.Tag = User.User_ID Then
                lbi.Text = User.User_Name & "|" & "Type of User: " & User.User_Type.ToString
            End If
        Next
        lstDraderelUsers.Refresh()
    End Sub

    Private Sub notificationIcon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles notificationIcon.DoubleClick
        ' Runs the same Show/Hide toggle as the tray menu, then brings the window forward by its
        ' title.
        mnuShow_Click(Me, New EventArgs)
        AppActivate(Me.Text)
    End Sub

    Private Sub TCPServer_OnClientConnected(ByVal Client As Client) Handles TCPServer.OnClientConnected
        ' Tells a newly connected client its ID as "ClientGUID|<ID>".
        Client.Send("ClientGUID|" & Client.ID)
    End Sub

    Private Sub TCPServer_OnClientDataReceived(ByVal Client As Client, ByVal Data As String) Handles TCPServer.OnClientDataReceived
        ' Only lines whose first field is "Message" are handled. The whole line is forwarded
        ' unchanged to the first client whose ID equals the third field. Example: "Message|A|B|hi"
        ' goes to client B. If no client matches, or there are fewer than three fields, the sender
        ' gets "MessageError|" followed by the original line.
        Dim Splits() As String = Data.Split("|")
        Select Case Splits(0)
            Case "Message"
                If Splits.Length > 2 Then
                    For Each MKey As String In modForms.frmMain.TCPServer.Clients.Keys
                        If modForms.frmMain.TCPServer.Clients.Item(MKey) IsNot Nothing Then
                            Dim TClient As Client = DirectCast(TCPServer.Clients(MKey), Client)
                            If TClient.ID = Splits(2) Then
                                TClient.Send(Data)
                                Exit Sub
                            End If
                        End If
                    Next
                End If
                Client.Send("MessageError|" & Data)
        End Select
    End Sub

    Delegate Sub del_TCPServer_OnClientDisconnected(ByVal Client As Client)

    Private Sub TCPServer_OnClientDisconnected(ByVal Client As Client) Handles TCPServer.OnClientDisconnected
        ' Removes both the row and the TCPServer.Clients entry for that client ID, on the window's thread.
        If InvokeRequired Then BeginInvoke(New del_TCPServer_OnClientDisconnected(AddressOf TCPServer_OnClientDisconnected), Client) : Exit Sub
        ' Walks a copy of the rows, because Remove changes lstClients.Items.
        For Each lvi As ListViewItem In New ArrayList(lstClients.Items)
            If lvi.Text = Client.ID Then
                lvi.Remove()
            End If
        Next
        TCPServer.Clients.Remove(Client.ID)
    End Sub

    Private Sub lstDraderelUsers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDraderelUsers.SelectedIndexChanged
        ' Edit and Delete are enabled only for exactly one selected user. With two or more
        ' selected, both buttons keep their previous state.
        Select Case lstDraderelUsers.SelectedItems.Count
            Case 1
                btnUserEdit.Enabled = True
                btnUserDelete.Enabled = True
            Case 0
                btnUserEdit.Enabled = False
                btnUserDelete.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Same as the Edit button: opens the editor for the single selected user.
    ''' </summary>
    Private Sub lstDraderelUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDraderelUsers.DoubleClick
        Cursor.Current = Cursors.WaitCursor
        If lstDraderelUsers.SelectedItems.Count = 1 Then
            Cursor.Current = Cursors.WaitCursor
            With New frmUserAddEdit(CInt(lstDraderelUsers.SelectedItem.Tag))
                .ShowDialog()
            End With
            Cursor.Current = Cursors.Default
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub frmMain_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' A maximized window hides the status bar's sizing grip. A minimized one goes to the tray
        ' when that setting is on. Any other state shows the grip.
        If Me.WindowState = FormWindowState.Maximized Then
            pnlStatusBar.SizingGrip = False
        ElseIf WindowState = FormWindowState.Minimized Then
            Select Case Collection.Settings_HideToTrayWhenMinimized
                Case True
                    Me.HideForm()
            End Select
        Else
            pnlStatusBar.SizingGrip = True
        End If
    End Sub

    Private Sub mnuHideWhenMinimized_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHideWhenMinimized.Click
        ' Toggles the hide-to-tray setting, keeps the menu check in step with it, and marks the
        ' collection unsaved.
        Collection.Settings_HideToTrayWhenMinimized = Not Collection.Settings_HideToTrayWhenMinimized
        mnuHideWhenMinimized.Checked = Collection.Settings_HideToTrayWhenMinimized
        ChangeNotSaved()
    End Sub

    Private Sub frmMain_MaximizedBoundsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MaximizedBoundsChanged
    End Sub
End Class
