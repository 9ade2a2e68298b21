' Starts the client and holds the process-wide pieces that its windows share. Main shows a splash,
' records a first run and starts a low-priority background thread. It then either handles a
' command-line argument and exits, or loads settings and runs setup and login as message loops.
' The forms live in module fields reached through properties, so any code can find the main and
' login windows. The background loop polls every half second: it repaints windows after a system
' colour change, passes title and status updates to the main window's thread, and counts passes to
' trigger a periodic registration check.
Imports System.Threading.Thread
Imports FenraNor.DataTrack.Registration
Imports FenraNor.ColorScheme.modColorScheme
Imports System.Runtime.InteropServices
Imports System.Threading

Namespace DataTrack.Forms
    Module modForms

        Friend Const AssemblyDateReleased As String = "8/19/03"
        Friend Const AssemblyGUID As String = "3db656cb-5586-4af2-898f-7bb75b190e9a"
        Friend Const AssemblyKey As String = "ASSEMBLY_KEY_PLACEHOLDER"
        Friend Const AssemblyRegistrationKey As String = "REGISTRATION_KEY_PLACEHOLDER"
        Friend Const AssemblyRegistrationKeyExtension1Week As String = "EXTENSION_1WEEK_KEY_PLACEHOLDER"
        Friend Const AssemblyRegistrationKeyExtension2Week As String = "EXTENSION_2WEEK_KEY_PLACEHOLDER"
        ''' <summary>
        ''' Each tip is one segment of this text, with segments separated by the "|" character.
        ''' </summary>
        Friend Const AssemblyTips As String = "You can quickly view a certain work order’s modification history as well as track its changes by viewing its properties.  To view the properties for a work order, select it in the list view, right-click, and then click ‘Properties.’|To restore an inadvertently-deleted work order, use the ‘Work Order Restore’ feature.  To access ‘Work Order Restore,’ click ‘Tools’ from the menu, then select ‘Work Order Restore.’|To quickly navigate through the various folders, click ‘Folders’ from the toolbar.  In the left pane, a tree view of folders representing the folder hierarchy is shown, allowing you to swiftly gain access to any folder.|The DataTrack Desktop Client includes a comprehensive set of search tools, allowing you to quickly find any data you require.  To search for a certain work order, click ‘Search’ from the toolbar.  Specify any criteria you require, then click ‘Search.’|You can tell the priority of a work order by its icon color.  Red-colored work orders are high priority, blue-colored work orders are medium priority, and green-colored work orders are low priority.|You can view who’s logged on to the DataTrack Server as well as send messages to them by using the ‘Current Connections’ utility.  To access the ‘Current Connections’ utility, click ‘Tools’ from the menu, then select ‘View Current Connections,’ or press F9 on your keyboard.|You can quickly move work orders from one folder to another by using drag and drop.  Simply click and drag a selected work order, or multiple work orders, into a folder in either the tree view or the list view.|Much like the functionality included in Microsoft Windows, the DataTrack Desktop Client supports cutting, copying, and pasting of work orders.  To quickly create a copy of a work order, or multiple work orders, select the work order(s) from the list view.  While selected, click ‘Edit’ from the menu, select ‘Copy,’ then select ‘Edit’ again, and ‘Paste.’|To quickly print the contents of the current folder, click ‘File’ then ‘Print,’ or select ‘Print a Report’ from the left task pane.|The DataTrack System sports a comprehensive set of user security restrictions and permissions, dictating what a user can and cannot do while logged in.  To view the restrictions and permissions imposed upon your user account, click ‘Tools’ from the menu, then ‘View Session Restrictions.’|You can swiftly launch the DataTrack Web Client from within the DataTrack Desktop Client by clicking ‘Tools’ from the menu, then selecting ‘Launch DataTrack Web Client.’|Use the ‘Favorites’ menu to add shortcuts to work orders accessed frequently.  To add a work order shortcut to the ‘Favorites’ menu, open the work order by double-clicking it.  Once open, click ‘Favorites’ from the menu, then select ‘Add to Favorites.’  Now, the work order will be readily accessible through this convenient menu.|You can view a user’s work order history quickly and easily with the Desktop Client.  To do this, navigate to the ‘Users’ folder by clicking ‘Go’ from the menu, then open a user by double-clicking him/her.  Once the user has been opened, click ‘View User Job History’ from the left task pane to view his/her job history.|Assuming you’ve been granted the proper permissions, you can quickly change the security restrictions of many users at once with the Desktop Client.  To do this, navigate to the ‘Users’ folder, then select the users whose restrictions you wish to change.  Once selected, right-click, then select ‘Change Selected Users(s) Restrictions.’|Use the ‘Favorites’ menu to add shortcuts to searches you perform frequently.  To add a search shortcut to the ‘Favorites’ menu, click ‘Search’ from the toolbar, then enter your search criteria.  Once entered, click ‘Favorites’ from the menu, then select ‘Add Search to Favorites.’|It’s possible to view detailed information regarding a certain folder by viewing its properties.  To view the properties of a certain folder, right-click it in either the tree or list view, then select ‘Properties’.|To send a message to a coworker using the DataTrack, simply access the ‘Current Connections’ utility, accessible in the ‘Tools’ menu.  In the ‘Current Connections’ window, select the client to which you’d like to send a message, then click ‘Message.’"

        Private xFrmMain As frmMain
        Private xFrmLogin As frmLogin
        Private xFrmAuthentication As frmAuthentication
        Private xFrmWorkOrderRestore As frmWorkOrderRestore
        Private xFrmRegister As frmRegister
        Private xfrmTipOfTheDay As frmTipOfTheDay

        ''' <summary>
        ''' Created when the module is first used, so Main can show it at once.
        ''' </summary>
        Private xFrmSplash As New frmSplash

        ''' <summary>
        ''' The thread object is created with the module and started once in Main; a Thread cannot
        ''' be started a second time.
        ''' </summary>
        Public BackgroundProcess As New System.Threading.Thread(AddressOf BackgroundThread)
        Private Delegate Sub del_StandardDelegate()

        ''' <summary>
        ''' Counts background passes; it returns to 0 at 1800.
        ''' </summary>
        Private xBackgroundThreadCount As Integer = 0

        <DllImport("kernel32.dll", EntryPoint:="SetProcessWorkingSetSize")> _
       Public Function SetProcessWorkingSetSize(ByVal Proc As IntPtr, _
        ByVal Min As Integer, _
        ByVal Max As Integer) _
       As Integer
        End Function
        ''' <summary>
        ''' &amp;HFFFFFFFF is -1 as an Integer. Passing -1 for both the minimum and the maximum asks
        ''' Windows to trim the process working set as far as it can. The API returns nonzero on
        ''' success.
        ''' </summary>
        Public Function SaveMemory() As Integer
            Return SetProcessWorkingSetSize(System.Diagnostics.Process.GetCurrentProcess().Handle, &HFFFFFFFF, &HFFFFFFFF)
        End Function

        ''' <summary>
        ''' Windows versions below 5.1 get the legacy icon file. Version 5.0 matches, while 5.1 and
        ''' later keep the form's own icon. The icon is replaced only when the form already has one
        ''' and the file exists. Any error is ignored.
        ''' </summary>
        Public Function SetIcon(ByVal Form As System.Windows.Forms.Form)
            Try
                If Environment.OSVersion.Version.Major < 5 Or (Environment.OSVersion.Version.Major = 5 And Environment.OSVersion.Version.Minor < 1) Then
                    Dim strIconPath As String = Application.StartupPath & "\Legacy Icon.ico"
                    If Not Form.Icon Is Nothing Then
                        If System.IO.File.Exists(strIconPath) Then
                            Form.Icon = New System.Drawing.Icon(strIconPath)
                        End If
                    End If
                End If
            Catch ex As Exception

            End Try
        End Function

        <STAThread()> Public Sub Main(ByVal args() As String)
            xFrmSplash.Show()
            ' Lets the splash paint before the slower loading work that follows.
            System.Windows.Forms.Application.DoEvents()

            ' Handling Application.ThreadException replaces the default error dialog. With the
            ' empty handler below, UI-thread exceptions are dropped and the message loop keeps
            ' running.
            AddHandler Application.ThreadException, AddressOf OnThreadException

            ' The first-run flag is cleared and the registration date recorded only once, on the
            ' first start.
            If Registration.Registration.GetFirstRun = True Then
                Registration.Registration.SetFirstRun(False)
                Registration.Registration.SetRegistrationDate()
            End If

            ' Started before the arguments are read, so the loop runs in every startup mode. As a
            ' background thread it does not keep the process alive once the windows are closed.
            BackgroundProcess.IsBackground = True
            BackgroundProcess.Priority = ThreadPriority.Lowest
            BackgroundProcess.Start()

            ' With any argument, no login happens, and the process ends after the argument is
            ' handled. An argument that is neither "update" nor an existing file ending in ".dtw"
            ' just exits.
            If args.Length > 0 Then
                xFrmSplash.Hide()
                ' ToLower makes the match case-insensitive, so "UPDATE" also selects update mode.
                If args(0).ToLower = "update" Then
                    FenraNor.DataTrack.Management.CurrentSession.modCurrentSession.CurrentModeIsUpdate = True

                    Dim TheUpdateForm As New FenraNor.frmUpdate
                    TheUpdateForm.ShowDialog()
                Else
                    If IO.File.Exists(args(0)) Then
                        ' The extension comparison is case-sensitive, so a file ending in ".DTW"
                        ' is not opened.
                        If System.IO.Path.GetExtension(args(0)) = ".dtw" Then
                            Dim TheOfflineExtensionProgramForm As New frmOfflineExtension(args(0))
                            Application.Run(TheOfflineExtensionProgramForm)
                        End If
                    End If
                End If
                End
            Else
                ' These go through the properties, which set the module fields, so
                ' Application.Run(xFrmLogin) below runs this same login instance.
                frmLogin = New frmLogin
                frmMain = New frmMain

                ' Settings must be loaded before SetupCompleted is read, or the stored value would
                ' not be seen.
                FenraNor.DataTrack.Settings.ModSettings.LoadSettings()

                xFrmSplash.Hide()

                ' Setup runs its own message loop first. Once it is completed, login runs the
                ' message loop that the main window goes on using; a cancelled setup ends the program.
                If FenraNor.DataTrack.Settings.ModSettings.SetupCompleted = False Then
                    Dim TheSetupForm As New frmSetup
                    Application.Run(TheSetupForm)
                    If FenraNor.DataTrack.Settings.ModSettings.SetupCompleted = False Then End
                    Application.Run(xFrmLogin)
                Else
                    Application.Run(xFrmLogin)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Plain accessors over the module fields; they hold no locks and are read from the
        ''' background thread too.
        ''' </summary>
        Public Property frmMain() As frmMain
            Get
                Return xFrmMain
            End Get
            Set(ByVal Value As frmMain)
                xFrmMain = Value
            End Set
        End Property

        Public Property frmLogin() As frmLogin
            Get
                Return xFrmLogin
            End Get
            Set(ByVal Value As frmLogin)
                xFrmLogin = Value
            End Set
        End Property

        Public Property frmAuthentication() As frmAuthentication
            Get
                Return xFrmAuthentication
            End Get
            Set(ByVal Value As frmAuthentication)
                xFrmAuthentication = Value
            End Set
        End Property

        Public Property frmWorkOrderRestore() As frmWorkOrderRestore
            Get
                Return xFrmWorkOrderRestore
            End Get
            Set(ByVal Value As frmWorkOrderRestore)
                xFrmWorkOrderRestore = Value
            End Set
        End Property

        Public Property frmRegister() As frmRegister
            Get
                Return xFrmRegister
            End Get
            Set(ByVal Value As frmRegister)
                xFrmRegister = Value
            End Set
        End Property

        Public Property frmTipOfTheDay() As frmTipOfTheDay
            Get
                Return xfrmTipOfTheDay
            End Get
            Set(ByVal Value As frmTipOfTheDay)
                xfrmTipOfTheDay = Value
            End Set
        End Property

        ''' <summary>
        ''' Written by the background loop on each pass and reachable from anywhere through this
        ''' public property.
        ''' </summary>
        Public Property BackGroundThreadCount() As Integer
            Get
                Return xBackgroundThreadCount
            End Get
            Set(ByVal Value As Integer)
                xBackgroundThreadCount = Value
            End Set
        End Property

        ''' <summary>
        ''' Never returns, and pauses 500 ms after each pass. Each pass checks the theme, updates
        ''' the main window, and bumps the pass counter.
        ''' </summary>
        Public Sub BackgroundThread()
            Do

                ' Runs when the system highlight colour differs from the stored value, which
                ' catches a theme change made while the client runs.
                If Color_CurrentARGB <> SystemColors.Highlight.ToArgb Then
                    DetermineTheme()
                    RefreshForms()
                End If

                ' The window is updated on its own thread, once it has a handle.
                If Not frmMain Is Nothing AndAlso frmMain.IsHandleCreated Then
                    ' The window can close between the handle check and the call. An
                    ' InvalidOperationException is caught only when the handle is gone or the form
                    ' is disposing or disposed, and any other exception is not caught here.
                    Try
                        ' Invoke waits until the UI thread has run the update, so each pass
                        ' finishes its window work before counting.
                        frmMain.Invoke(New MethodInvoker(Sub()
                            ' The title follows the current mode; a mode not listed here leaves
                            ' the title as it was.
                            Select Case frmMain.CurrentManagementMode
                                Case TheCurrentManagementMode.Mode_Standard
                                    frmMain.Text = Application.ProductName
                                Case TheCurrentManagementMode.Mode_Search
                                    frmMain.Text = Application.ProductName & " - " & "Search"
                                Case TheCurrentManagementMode.Mode_Folders
                                    frmMain.Text = Application.ProductName & " - " & "Folders"
                            End Select

                            frmMain.DetermineObjectCount()
                            frmMain.ctrlMain.ctrlDirectory.SeparatorText = "Current Folder: " & frmMain.CurrentFolderHeader.Folder_Path
                        End Sub))
                    Catch ex As InvalidOperationException When Not frmMain.IsHandleCreated OrElse frmMain.IsDisposed OrElse frmMain.Disposing
                    End Try
                End If

                BackGroundThreadCount += 1

                ' 1800 passes of at least 500 ms each come to about 900 seconds, so registration
                ' is checked roughly every 15 minutes.
                If BackGroundThreadCount = 1800 Then
                    BackGroundThreadCount = 0
                    Registration.Registration.CheckRegistration()
                End If

                System.Threading.Thread.Sleep(500)

            Loop
        End Sub

        ''' <summary>Repaints every open window (after a change of the colour scheme), each on the thread that owns it.</summary>
        Public Sub RefreshForms()
            For Each OpenForm As Form In Application.OpenForms
                ' BeginInvoke posts the repaint to each form's own thread without waiting. It
                ' needs a window handle, hence the check.
                If OpenForm.IsHandleCreated Then OpenForm.BeginInvoke(New MethodInvoker(AddressOf OpenForm.Refresh))
            Next
        End Sub

        ''' <summary>
        ''' Its empty body means nothing about the exception is shown or logged.
        ''' </summary>
        Public Sub OnThreadException(ByVal sender As System.Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        End Sub

    End Module
End Namespace
