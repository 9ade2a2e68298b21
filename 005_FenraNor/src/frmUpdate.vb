Imports System.Threading
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.RemoteAccess.Service
Imports FenraNor.DataTrack.Forms
Imports FenraNor.DataTrack.Management.CurrentSession
Imports FenraNor.ColorScheme
Public Class frmUpdate
    Public DownloadURL As String

    Public WithEvents Download As FenraNor.DataTrack.Components.Download

    Public tempThread As Threading.Thread

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.Size = New Size(416, 234)

        PaintAll()

        SetIcon(Me)
        dtFunctions.SetFormLocation(Me)

        AddHandler btnDownload.Click, AddressOf btnDownload_Click
    End Sub

    Public Sub PaintAll()
        Me.BackColor = Color_BackColor

        pnlHeader.BackColor = Color_MainColor
        pnlScan.BackColor = Color_BackColor
        pnlUpdatesFound.BackColor = Color_BackColor
        pnlError.BackColor = Color_BackColor
        pnlNoUpdates.BackColor = Color_BackColor
        pnlDownload.BackColor = Color_BackColor
        pnlCompleted.BackColor = Color_BackColor
    End Sub

    Public Sub CheckForUpdates()

        Try

            System.Threading.Thread.Sleep(1000)

            Dim VersionResult As String = FenraNorService.Products_getVersion("<product-id>")

            If New Version(VersionResult) > New Version(Application.ProductVersion) Then

                DownloadURL = FenraNorService.Products_getDownloadURL("<product-id>")

                Me.Invoke(New ShowPanelHandler(AddressOf ShowPanel), New Object() {pnlUpdatesFound, btnDownload})
            Else
                Me.Invoke(New ShowPanelHandler(AddressOf ShowPanel), New Object() {pnlNoUpdates, btnClose})

            End If
        Catch Ex As InvalidOperationException When Not IsHandleCreated OrElse IsDisposed OrElse Disposing
            ' The window was closed while the check ran.
        Catch Ex As System.Exception
            Try
                Me.Invoke(New ShowPanelHandler(AddressOf ShowPanel), New Object() {pnlError, Nothing})
            Catch ex2 As InvalidOperationException When Not IsHandleCreated OrElse IsDisposed OrElse Disposing
            End Try
        End Try
    End Sub

    Private Delegate Sub ShowPanelHandler(ByVal pnl As Control, ByVal acceptBtn As IButtonControl)

    Private Sub ShowPanel(ByVal pnl As Control, ByVal acceptBtn As IButtonControl)
        pnl.Location = pnlScan.Location
        pnl.BringToFront()
        If Not (acceptBtn Is Nothing) Then
            Me.AcceptButton = acceptBtn
        End If

        ctrlProgress.Animated = False
    End Sub

    Private Sub frmUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pnlScan.Visible = True

        ctrlProgress.Animated = True

        Dim scanThread As New Threading.Thread(AddressOf CheckForUpdates)
        scanThread.Start()
    End Sub

    Private Sub frmUpdate_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        PaintAll()
    End Sub

    Private Sub pnlHeader_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlHeader.Paint

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If Not (tempThread Is Nothing) Then
            tempThread.Abort()
            tempThread = Nothing
        End If
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnCancel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel2.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub Download_OnDownload(ByVal PercentComplete As Double, ByVal BytesRead As Integer, ByVal TotalBytes As Integer) Handles Download.OnDownload
        ' The download raises its events on its own thread; the window is changed on its own.
        If Me.InvokeRequired Then Me.BeginInvoke(New FenraNor.DataTrack.Components.Download.OnDownloadEventHandler(AddressOf Download_OnDownload), PercentComplete, BytesRead, TotalBytes) : Return
        progMain.Value = CInt(PercentComplete)

        lblStat.Text = System.Math.Round(BytesRead / 1000, 1) & " KB downloaded of " & System.Math.Round(TotalBytes / 1000, 1) & " KB"
    End Sub

    Private Sub btnCancel3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel3.Click
        If Not (tempThread Is Nothing) Then
            tempThread.Abort()
            tempThread = Nothing
        End If
        Me.Close()
    End Sub

    Private Sub Download_OnError() Handles Download.OnError
        If Me.InvokeRequired Then Me.BeginInvoke(New FenraNor.DataTrack.Components.Download.OnErrorEventHandler(AddressOf Download_OnError)) : Return
        pnlError.BringToFront()
        pnlError.Location = pnlScan.Location
        Me.AcceptButton = btnOK
    End Sub

    Private Sub Download_OnComplete() Handles Download.OnComplete
        If Me.InvokeRequired Then Me.BeginInvoke(New FenraNor.DataTrack.Components.Download.OnCompleteEventHandler(AddressOf Download_OnComplete)) : Return
        pnlCompleted.Location = pnlScan.Location
        pnlCompleted.BringToFront()
        Me.AcceptButton = Me.btnInstall
    End Sub

    Private Sub btnInstall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInstall.Click
        Me.Hide()
        Process.Start(Download.Destination)

        'Check to see if we've got an active copy of the frmMain loaded.. this will be the case if we're loading the frmUpdate using "Check for Updates" in this session
        'By hiding here we prevent the user from interacting with the frmMain window whilst it is still running
        'If no instance of the frmMain is present, we know that we're currently in the autoUpdate session, so just exit the application
        If modForms.frmMain Is Nothing Then
            Application.Exit()
            End
        Else
            modForms.frmMain.Close()
        End If

    End Sub

    Private Sub btnCancel4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel4.Click
        Me.Close()
    End Sub

    Private Sub frmUpdate_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Not (modForms.frmMain Is Nothing) Then
            modForms.frmMain.mnuCheckForUpdates.Enabled = True
        End If

        ' If we are in automated update mode, Application.Run(frmUpdate) will not exit after formclosing event by default
        ' Force application to exit properly, by destroying all contexts of the Application
        If CurrentModeIsUpdate Then
            ' Application.Exit raises Closing again for the open forms (on Mono too): only once.
            CurrentModeIsUpdate = False
            Application.Exit()
            End
        End If
    End Sub

    Private Sub btnInformation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInformation.Click

    End Sub
    ''' <summary>Downloads the update found into the temporary folder on a thread of its own; OnDownload/OnComplete/OnError show the progress.</summary>
    Private Sub btnDownload_Click(ByVal sender As Object, ByVal e As EventArgs)
        pnlDownload.Location = pnlScan.Location
        pnlDownload.BringToFront()
        Me.AcceptButton = Nothing
        Download = New FenraNor.DataTrack.Components.Download(DownloadURL, System.IO.Path.Combine(System.IO.Path.GetTempPath(), System.IO.Path.GetFileName(New Uri(DownloadURL).LocalPath)))
        tempThread = New Threading.Thread(AddressOf Download.DownLoadFile)
        tempThread.Start()
    End Sub

End Class
