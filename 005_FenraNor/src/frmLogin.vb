Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Components.Services
Imports FenraNor.DataTrack.RemoteAccess.Service
Imports FenraNor.DataTrack.Forms.modForms
Imports FenraNor.DataTrack.Management.CurrentSession.modCurrentSession
Imports FenraNor.DataTrack.Settings.ModSettings
Imports FenraNor.DataTrack.RemoteAccess
Imports FenraNor.ColorScheme.modColorScheme
Imports System.ComponentModel
Imports FenraNor.DataTrack
Imports System.Threading.Thread

Public Class frmLogin

    ''' <summary>
    ''' Everything below InitializeComponent puts the form in its idle state. The caption
    ''' "&amp;Close" on btnCancel doubles as a state flag: PreConnection switches it to
    ''' "&amp;Cancel" while a connection attempt runs, and RenderMainForm, RenderFrmLogin and
    ''' btnCancel_Click branch on that text.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        PaintForm()
        Me.Size = New Size(500, 369)
        Me.Text = Application.ProductName
        lblAppName.Text = Application.ProductName
        btnCancel.Text = "&Close"
        btnLogin.Enabled = True
        pnlHide.Visible = False
        pnlLogin.Enabled = True
        txtUserName.Select()
        txtPassword.PasswordChar = "•"
        Call SetIcon(Me)
        dtFunctions.SetFormLocation(Me)
    End Sub

#Region " Connection Stuff "

    '*****************************************************************************
    '*
    '* Subject:	    Connect the user to the database.
    '* Description:  This sub connects and allows the user to remotely access
    '*               data contained within the program.
    '*               WE'LL HOPEFULLY CHANGE THIS SO THAT THE APP IS NOT HOSTED
    '*               CENTRALLY.
    '*
    '*****************************************************************************
    Public FirstStart As Boolean = True
    ''' <summary>
    ''' Connect runs on a worker thread, so each UI update goes through these delegates and
    ''' Me.Invoke to run on the form's own thread.
    ''' </summary>
    Public Delegate Sub del_PreConnection()
    Public Delegate Sub del_RenderMainForm()
    Public Delegate Sub del_RenderFrmLogin(ByVal ErrorMessage As String, ByVal ConnectionError As TheConnectionError)
    ''' <summary>
    ''' Set by PreConnection and cleared by the Cancel button. Connect, RenderMainForm and
    ''' RenderFrmLogin test it for Nothing, so a cancelled attempt neither opens the main form nor
    ''' shows an error balloon.
    ''' </summary>
    Public threadConnection As Threading.Thread

    ''' <summary>
    ''' Runs on threadConnection. It builds the SOAP service, checks the server version, then checks
    ''' the user's credentials and permission. Next it opens the auxiliary TCP connection and
    ''' records the logon, and finally hands control back to the UI thread through RenderMainForm or
    ''' RenderFrmLogin.
    ''' </summary>
    Public Sub Connect()
        ' Only the first attempt pauses 250 ms. FirstStart is cleared at the very end, so an
        ' attempt that leaves through one of the Exit Sub paths keeps the pause for the next try.
        If FirstStart = True Then
            Threading.Thread.Sleep(250)
        End If

        Try
            ModService.Service = New ServerComponentService()
            ModService.Service.Url = "http://" & dtFunctions.FormatHost(Host) & ":" & Port & "/DataTrack.soap"
            If Not ModService.Service.IsConnected Then
                Me.Invoke(New del_RenderFrmLogin(AddressOf Me.RenderFrmLogin), New Object() {"The DataTrack was unable to connect to the remote server.  To rectify this, try changing your connection settings.", TheConnectionError.ConnectionError})
                Exit Sub
            End If
        Catch ex As Exception
            If Not threadConnection Is Nothing Then
                Me.Invoke(New del_RenderFrmLogin(AddressOf Me.RenderFrmLogin), New Object() {"The DataTrack was unable to connect to the remote server.  To rectify this, try changing your connection settings.", TheConnectionError.ConnectionError})
            End If
            Exit Sub
        End Try

        Try
            If Not threadConnection Is Nothing Then
                Dim strResponse As TheRequestResponse = Server_CheckVersion()
                ' Login goes on only when the server answers True. Any other response is turned
                ' into a message by ErrorGenerator and flagged as InvalidUserNamePassword, so the
                ' balloon points at the password box.
                Select Case strResponse
                    Case TheRequestResponse.[True]
                        ' A result of Nothing means the credentials were rejected. A returned user
                        ' still needs the client-interface permission before it becomes
                        ' CurrentUser.
                        Dim objTestUser As User = User_GetUser(txtUserName.Text, txtPassword.Text)
                        If Not objTestUser Is Nothing Then
                            If objTestUser.User_SecurityRestrictions.Allow_clientInterface = True Then
                                CurrentUser = objTestUser
                                Try
                                    CurrentClient = New DataTrack.Components.TCPConnection
                                    ' This second connection uses AuxPort, not the SOAP Port. A
                                    ' failure here reports a connection error even though the
                                    ' credentials were accepted.
                                    CurrentClient.Connect(Host, AuxPort)
                                    DataTrack.Management.CurrentSession.modCurrentSession.LogOnInformation = New DataTrack.Components.LogOnInformation
                                    DataTrack.Management.CurrentSession.modCurrentSession.LogOnInformation.Log_TimeLoggedOn = Now()
                                    ' The logon name is the upper-cased host, a backslash and the
                                    ' user name. For example, host "srv01" and user "admin" give
                                    ' "SRV01\admin".
                                    DataTrack.Management.CurrentSession.modCurrentSession.LogOnInformation.Log_User = Host.ToUpper() & "\" & objTestUser.User_Name
                                Catch ex As Exception
                                    Me.Invoke(New del_RenderFrmLogin(AddressOf Me.RenderFrmLogin), New Object() {"The DataTrack was unable to connect to the remote server.  To rectify this, try changing your connection settings.", TheConnectionError.ConnectionError})
                                    Exit Sub
                                End Try
                                ' The field is checked again before switching forms, so a Cancel
                                ' pressed during the TCP connect stops the main form from opening.
                                If Not threadConnection Is Nothing Then
                                    CurrentHost = Host
                                    Me.Invoke(New del_RenderMainForm(AddressOf Me.RenderMainForm))
                                End If
                            Else
                                If Not threadConnection Is Nothing Then Me.Invoke(New del_RenderFrmLogin(AddressOf Me.RenderFrmLogin), New Object() {"You do not have permission to access the client interface.  Please use a different username and password.", TheConnectionError.InvalidUserNamePassword})
                            End If
                        Else
                            If Not threadConnection Is Nothing Then Me.Invoke(New del_RenderFrmLogin(AddressOf Me.RenderFrmLogin), New Object() {"Incorrect username or password.  Please try again.", TheConnectionError.InvalidUserNamePassword})
                        End If
                    Case Else
                        If Not threadConnection Is Nothing Then Me.Invoke(New del_RenderFrmLogin(AddressOf Me.RenderFrmLogin), New Object() {dtFunctions.ErrorGenerator(strResponse), TheConnectionError.InvalidUserNamePassword})
                End Select
            End If
        Catch ex As Exception
            ' The form may have been closed while the worker ran. Checking IsHandleCreated and
            ' IsDisposed stops Invoke from being called on a form that can no longer take it.
            If Not threadConnection Is Nothing AndAlso IsHandleCreated AndAlso Not IsDisposed Then Me.Invoke(New del_RenderFrmLogin(AddressOf Me.RenderFrmLogin), New Object() {"The DataTrack was unable to connect to the remote server.  To rectify this, try changing your connection settings.", TheConnectionError.ConnectionError})
        End Try
        FirstStart = False

    End Sub

#End Region

#Region " Threaded Renderings "

    ''' <summary>
    ''' &amp;H16 is the Windows WM_ENDSESSION message, sent when the user's session is ending.
    ''' </summary>
    Private Shared WM_ENDSESSION As Integer = &H16
    Public Shared WM_SystemIsEndingSession As Boolean = False

    ''' <summary>
    ''' When the session ends, closing frmMain lets it run its own shutdown. If frmMain is Nothing,
    ''' the process is exited directly. Any exception during this also ends the process.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_ENDSESSION Then
            Try
                If Not DataTrack.Forms.modForms.frmMain Is Nothing Then
                    DataTrack.Forms.modForms.frmMain.Close()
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
    ''' The main form is shown only if the attempt is still current, meaning threadConnection is set
    ''' and the Cancel caption shows a login is in progress.
    ''' </summary>
    Public Sub RenderMainForm()
        If Not threadConnection Is Nothing Then
            If btnCancel.Text = "&Cancel" Then
                With DataTrack.Forms.modForms.frmMain
                    .pnlUser.Text = CurrentUser.User_Name
                    .mnuLogOff.Caption = "Log Off " & CurrentUser.User_Name
                    .Location = New Point(0, 0)
                    ' Fills the primary screen's working area, which leaves out the taskbar.
                    .Size = New Size(Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)

                    .mnuCtxtShowHideDT.Enabled = True
                    .mnuCtxtExit.Enabled = True
                End With
                ' DialogResult OK tells frmLogin_Closing not to end the application once this
                ' login form is no longer needed.
                Me.DialogResult = DialogResult.OK
                Me.Hide()
                pnlHide.Visible = False
                ctrlProgress.Animated = False
                btnCancel.Text = "&Close"
                btnConnectionSettings.Enabled = True
                DataTrack.Forms.modForms.frmMain.DisableFeaturesExtended(True, True)
                'This is for the initial system load. Obviously, you cannot syncronize when you aren't connected,
                'nor can you request a mirror package.  This loads those elements of the interface that request
                'client packages will do nothing until you syncronize.
                DataTrack.Forms.modForms.frmMain.Show()
                ' DoEvents lets frmMain paint before GetInitialSystem starts its loading.
                Application.DoEvents()
                DataTrack.Forms.modForms.frmMain.GetInitialSystem()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after a failed or cancelled attempt. It shows a balloon only when
    ''' there is a message and the attempt was not cancelled, then puts the controls back in their
    ''' idle state.
    ''' </summary>
    Public Sub RenderFrmLogin(ByVal ErrorMessage As String, ByVal ConnectionError As TheConnectionError)

        pnlHide.Visible = False
        ctrlProgress.Animated = False

        ' Cancelling passes Nothing, so a user-cancelled attempt returns to idle without a
        ' balloon.
        If ErrorMessage <> Nothing Then
            If Not threadConnection Is Nothing Then
                If btnCancel.Text = "&Cancel" Then
                    'NOTE: The client gave up on the server because the server took
                    'too long to get back to it or because either the host or the
                    'ports were incorrect.  If they have given it enough time,
                    'then have them fix their incorrect connection settings.
                    Select Case ConnectionError
                        ' Connection failures anchor the balloon to the settings button, which
                        ' points the user at host and port.
                        Case TheConnectionError.ConnectionError 'Client timed-out.
                            DraderelBalloon.Show(ErrorMessage, Application.ProductName, BalloonTooltipIcon.Warning, _
                                              btnConnectionSettings, BalloonAlignment.RightMiddle, True, False, 15)
                        Case TheConnectionError.InvalidUserNamePassword 'Invalid password or username.
                            DraderelBalloon.Show(ErrorMessage, Application.ProductName, BalloonTooltipIcon.Warning, _
                                              txtPassword, BalloonAlignment.RightMiddle, True, False, 15)
                        Case TheConnectionError.None 'The user cancelled it.
                            DraderelBalloon.Show(ErrorMessage, Application.ProductName, BalloonTooltipIcon.Warning, _
                                              txtPassword, BalloonAlignment.RightMiddle, True, True, 15)
                    End Select
                End If
            End If
        End If
        'When error encountered.
        'Notes: Since everytime an error occurs, the cancel button is visible,
        'we can use the logic that if the Cancel button is visible, do the
        'following:
        btnCancel.Text = "&Close"
        pnlLogin.Enabled = True
        btnLogin.Enabled = True
        btnConnectionSettings.Enabled = True
        lblStat.Visible = False
        ' Selecting the user name is ready for the next try.
        txtUserName.SelectAll()
    End Sub

#End Region

#Region " Buttons "


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The caption decides the action. While an attempt runs, the button cancels it; when idle,
        ' it closes the application.
        Select Case btnCancel.Text
            Case "&Cancel"
                ' Clearing the field does not stop the worker thread. It only makes the worker's
                ' later callbacks skip their effects.
                threadConnection = Nothing
                Me.Invoke(New del_RenderFrmLogin(AddressOf Me.RenderFrmLogin), New Object() {Nothing, TheConnectionError.None})
            Case "&Close"
                ' When Close runs, DialogResult is not OK, so frmLogin_Closing saves the settings
                ' and ends the process.
                Me.Close()
                Application.Exit()
                End
        End Select
    End Sub

    Public Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        ' Checking Enabled keeps a repeated click or the auto-logon call from starting a second
        ' worker while one is running.
        If Me.btnLogin.Enabled Then
            btnLogin.Enabled = False
            Application.DoEvents()
            ' The caller is already on the UI thread, so Invoke runs PreConnection at once.
            Me.Invoke(New del_PreConnection(AddressOf Me.PreConnection))
        End If
    End Sub

#End Region

    'This actually calls the connection, renders a few things
    'visible and selects what the controls should do.
    Public Sub PreConnection()
        ' Setting this caption is what marks an attempt as in progress for every check of
        ' "&Cancel".
        btnCancel.Text = "&Cancel"
        Cursor.Current = Cursors.AppStarting
        ' pnlHide is placed and sized to cover pnlLogin exactly, so the progress overlay hides the
        ' input fields.
        pnlHide.Location = pnlLogin.Location
        pnlHide.Size = pnlLogin.Size
        ctrlProgress.Animated = True
        pnlHide.Visible = True
        btnLogin.Enabled = False
        pnlLogin.Enabled = False
        lblStat.Visible = True
        btnConnectionSettings.Enabled = False
        ' A new thread is made for each attempt. The field now points at it, which re-arms the
        ' checks in Connect and the render methods.
        threadConnection = New System.Threading.Thread(AddressOf Connect)
        threadConnection.Start()
        Cursor.Current = Cursors.AppStarting
    End Sub

    'Paints the form.
    Public Sub PaintForm()
        ' Colours come from the shared colour scheme. This runs on every Paint, so scheme changes
        ' show at the next repaint.
        pnlSide.BackColor = Color_SubColor
        pnlSep.BackColor = Color_SubColor
        lblStat.ForeColor = Color_LabelText
        Me.BackColor = Color_FormBackColor
        pnlHeader.BackColor = Color_MainColor
        pnlSepTop.BackColor = Color_MainColor
    End Sub

    Private Sub btnSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnectionSettings.Click
        ' The button is disabled during an attempt, so settings can only be changed while the form
        ' is idle.
        If Me.btnConnectionSettings.Enabled Then
            Cursor.Current = Cursors.WaitCursor
            Dim frmConnectionSettings As New frmConnectionSettings
            frmConnectionSettings.ShowDialog()
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The local is always True. It serves as the match value for the case that starts
        ' automatic logon.
        Dim AutoLogOn As Boolean = True
        PaintForm()
        ' Stored default credentials fill the fields before auto-logon reads them in Connect.
        txtUserName.Text = DefaultUserName
        txtPassword.Text = DefaultPassword
        Application.DoEvents()
        Select Case EnableAutoLogOn
            Case False
                'Do nothing...
            Case AutoLogOn
                ' Auto-logon shows the progress overlay straight away and then follows the same
                ' path as a manual click.
                FirstStart = True
                ctrlProgress.Animated = True
                pnlHide.Visible = True
                Application.DoEvents()
                btnLogin_Click(Me, New EventArgs)
        End Select
    End Sub

    Private Sub frmLogin_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

    Private Sub frmLogin_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' OK is set only by RenderMainForm after a successful login. In that case closing simply
        ' lets the form go while the application keeps running.
        Select Case Me.DialogResult
            Case DialogResult.OK
                'Do nothing...
            Case Else
                Try
                    Me.Hide()
                    ' The tray icon belongs to frmMain. It is hidden and disposed here so it does
                    ' not stay in the notification area after the process ends.
                    If Not DataTrack.Forms.modForms.frmMain.notificationIcon Is Nothing Then
                        'Delete the Notification Icon
                        DataTrack.Forms.modForms.frmMain.notificationIcon.Visible = False
                        DataTrack.Forms.modForms.frmMain.notificationIcon.Dispose()
                    End If
                    'Saves the Connection Settings
                    SaveSettings()
                    End
                Catch ex As Exception
                    End
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Runs on every activation, adding frmLogin_Closing as a Closing handler alongside the one
    ''' declared by its Handles clause.
    ''' </summary>
    Private Sub frmLogin_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        AddHandler Me.Closing, AddressOf Me.frmLogin_Closing
    End Sub

End Class
