' A panel of link labels that paints its four middle panels and itself from the shared color
' scheme and turns link clicks into actions on the main form kept in modForms. Most navigation
' links only set that form's CurrentMode. The settings and registration links open modal dialogs,
' and the server link starts or stops the server depending on its own caption. The help and web
' client links hand a file path or URL to the shell. Several handlers show the wait cursor while
' they work and restore the default cursor at the end.
Option Strict On
Imports FenraNor.DataTrack.Forms.modForms
Imports FenraNor.DataTrack.Organization.modOrganization
Imports FenraNor.DataTrack.Registration.Registration
Imports FenraNor.ColorScheme
Imports System.IO

Public Class pnlMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        PaintForm()
    End Sub

#Region "Paint"

    ''' <summary>
    ''' Called from the constructor, on Load and on every Paint, so the colors are reapplied from
    ''' whatever the scheme values hold at that moment.
    ''' </summary>
    Public Sub PaintForm()
        pnlMidConfig.BackColor = Color_MiddlePanel
        pnlMidServer.BackColor = Color_MiddlePanel
        pnlMidConnections.BackColor = Color_MiddlePanel
        pnlMidAbout.BackColor = Color_MiddlePanel
        Me.BackColor = Color_MainColor
    End Sub
    Private Sub pnlMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PaintForm()
    End Sub
    Private Sub pnlMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

#End Region

#Region "Navigation"

    Private Sub lblViewConnectedClients_LinkClicked(ByVal sender As Object) Handles lblViewConnectedClients.LinkClicked
        ' Only the mode is set here; changing what is shown is left to the main form.
        DataTrack.Forms.modForms.frmMain.CurrentMode = TheMainFormCurrentMode.ViewConnectedClients
    End Sub

    Private Sub lblViewServerLog_LinkClicked(ByVal sender As Object) Handles lblViewServerLog.LinkClicked
        DataTrack.Forms.modForms.frmMain.CurrentMode = TheMainFormCurrentMode.ViewServerLog
    End Sub

    Private Sub lblConfigSettings_LinkClicked(ByVal sender As Object) Handles lblConfigSettings.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        Dim Dialog As New frmOptions
        Dialog.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
        ' explicitly.
        Dialog.Dispose()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblConfigFolders_LinkClicked(ByVal sender As Object) Handles lblConfigFolders.LinkClicked
        DataTrack.Forms.modForms.frmMain.CurrentMode = TheMainFormCurrentMode.ConfigureFolders
    End Sub

    Private Sub lblConfigUsers_LinkClicked(ByVal sender As Object) Handles lblConfigUsers.LinkClicked
        DataTrack.Forms.modForms.frmMain.CurrentMode = TheMainFormCurrentMode.ConfigureUsers
    End Sub

    Private Sub lblStartServer_LinkClicked(ByVal sender As Object) Handles lblStartServer.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        ' The caption decides the action: any text other than exactly "Start Server" stops the
        ' server, so the caption must be kept in step with the server's real state.
        Select Case lblStartServer.LinkText
            Case "Start Server"
                DataTrack.Forms.modForms.frmMain.Server_Start()
            Case Else
                DataTrack.Forms.modForms.frmMain.Server_Stop()
        End Select
        Cursor.Current = Cursors.Default
    End Sub

#End Region

#Region "Tasks"

    Private Sub lblProductRegistration_LinkClicked(ByVal sender As Object) Handles lblProductRegistration.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        ' When not registered, the balloon (shown for 8000 ms) appears only if the dialog returns
        ' OK and a second GetRegistered check passes. When already registered, the dialog is shown
        ' and its result ignored.
        If GetRegistered() = False Then
            Dim Dialog As New frmRegister
            Select Case Dialog.ShowDialog()
                Case DialogResult.OK
                    If GetRegistered() = True Then
                        DataTrack.Forms.modForms.frmMain.notificationIcon.ShowBalloon(NotifyIcon.EBalloonIcon.Info, "Your software is successfully registered.", "Product Registration", 8000)
                    End If
            End Select
        Else
            Dim Dialog As New frmRegister
            Dialog.ShowDialog()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblHelpAndSupport_LinkClicked(ByVal sender As Object) Handles lblHelpAndSupport.LinkClicked
        Cursor.Current = Cursors.WaitCursor

        Try
            ' The help shortcut is expected in the startup folder. A missing file and a failing
            ' Process.Start both end in the same warning.
            Dim FilePath As String = Application.StartupPath & "\FenraNor DataTrack Help Center.lnk"
            If File.Exists(FilePath) Then
                Process.Start(FilePath)
            Else
                MessageBox.Show("The FenraNor DataTrack Help Center does not appear to be installed.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            MessageBox.Show("The FenraNor DataTrack Help Center does not appear to be installed.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblWebClient_LinkClicked(ByVal Sender As Object) Handles lblWebClient.LinkClicked

        Cursor.Current = Cursors.WaitCursor

        Try

            Dim HostName As String = System.Net.Dns.GetHostName()
            ' Only the first address from the lookup is used. An empty list makes AddressList(0)
            ' throw, which the catch reports with the generic message.
            Dim IPAddress As String = System.Net.Dns.GetHostByName(HostName).AddressList(0).ToString

            Dim FinalURL As String = "http://" & IPAddress
            Dim PortNumber As Integer = Collection.Settings_WebClientTCPipPort

            If PortNumber <> 80 Then
                FinalURL = FinalURL & ":" & CStr(Collection.Settings_WebClientTCPipPort)
            End If

            System.Diagnostics.Process.Start(FinalURL)

        Catch ex As Exception
            MessageBox.Show("An unspecified error occurred while attempting to dynamically retrieve the Web Client.", Application.ProductName, MessageBoxButtons.OK)
        End Try

        Cursor.Current = Cursors.Default
    End Sub

#End Region

End Class
