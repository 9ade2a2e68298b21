Option Strict On

Partial Class pnlMain
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CtrlSeparator2 As ctrlSeparator
    Friend WithEvents pnlServer As DataTrackPanel
    Friend WithEvents pnlMidServer As System.Windows.Forms.Panel
    Friend WithEvents pnlConfig As DataTrackPanel
    Friend WithEvents pnlMidConfig As System.Windows.Forms.Panel
    Friend WithEvents ctrlHeaderConfig As ctrlPanelHeader
    Friend WithEvents pnlMidConnections As System.Windows.Forms.Panel
    Friend WithEvents lblStartServer As ctrlLinkLabel
    Friend WithEvents lblConfigSettings As ctrlLinkLabel
    Friend WithEvents lblConfigUsers As ctrlLinkLabel
    Friend WithEvents lblConfigFolders As ctrlLinkLabel
    Friend WithEvents lblViewServerLog As ctrlLinkLabel
    Friend WithEvents lblProductRegistration As ctrlLinkLabel
    Friend WithEvents lblViewConnectedClients As ctrlLinkLabel
    Friend WithEvents pnlMidAbout As System.Windows.Forms.Panel
    Friend WithEvents ctrlHeaderServer As ctrlPanelHeader
    Friend WithEvents lblHelpAndSupport As ctrlLinkLabel
    Friend WithEvents ctrlHeaderTasks As ctrlPanelHeader
    Friend WithEvents ctrlHeaderHelp As ctrlPanelHeader
    Friend WithEvents pnlTasks As DataTrackPanel
    Friend WithEvents pnlHelp As DataTrackPanel
    Friend WithEvents lblWebClient As ctrlLinkLabel
#End Region

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(pnlMain))
        Me.pnlServer = New DataTrackPanel
        Me.pnlMidServer = New System.Windows.Forms.Panel
        Me.lblStartServer = New ctrlLinkLabel
        Me.ctrlHeaderServer = New ctrlPanelHeader
        Me.pnlConfig = New DataTrackPanel
        Me.pnlMidConfig = New System.Windows.Forms.Panel
        Me.lblConfigSettings = New ctrlLinkLabel
        Me.CtrlSeparator2 = New ctrlSeparator
        Me.lblConfigUsers = New ctrlLinkLabel
        Me.lblConfigFolders = New ctrlLinkLabel
        Me.ctrlHeaderConfig = New ctrlPanelHeader
        Me.pnlTasks = New DataTrackPanel
        Me.pnlMidConnections = New System.Windows.Forms.Panel
        Me.lblProductRegistration = New ctrlLinkLabel
        Me.lblViewServerLog = New ctrlLinkLabel
        Me.lblViewConnectedClients = New ctrlLinkLabel
        Me.ctrlHeaderTasks = New ctrlPanelHeader
        Me.pnlHelp = New DataTrackPanel
        Me.pnlMidAbout = New System.Windows.Forms.Panel
        Me.lblHelpAndSupport = New ctrlLinkLabel
        Me.ctrlHeaderHelp = New ctrlPanelHeader
        Me.lblWebClient = New ctrlLinkLabel
        Me.pnlServer.SuspendLayout()
        Me.pnlMidServer.SuspendLayout()
        Me.pnlConfig.SuspendLayout()
        Me.pnlMidConfig.SuspendLayout()
        Me.pnlTasks.SuspendLayout()
        Me.pnlMidConnections.SuspendLayout()
        Me.pnlHelp.SuspendLayout()
        Me.pnlMidAbout.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlServer
        '
        Me.pnlServer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlServer.AutoPaintBorder = True
        Me.pnlServer.BackColor = System.Drawing.SystemColors.HighlightText
        Me.pnlServer.Controls.Add(Me.pnlMidServer)
        Me.pnlServer.Controls.Add(Me.ctrlHeaderServer)
        Me.pnlServer.DockPadding.All = 1
        Me.pnlServer.Location = New System.Drawing.Point(8, 10)
        Me.pnlServer.MaximumSize = 296
        Me.pnlServer.MinimizationMode = FenraNor.TheMinimizationMode.Expandable
        Me.pnlServer.MinimumSize = 32
        Me.pnlServer.Name = "pnlServer"
        Me.pnlServer.Size = New System.Drawing.Size(185, 80)
        Me.pnlServer.TabIndex = 335
        '
        'pnlMidServer
        '
        Me.pnlMidServer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMidServer.BackColor = System.Drawing.Color.White
        Me.pnlMidServer.Controls.Add(Me.lblStartServer)
        Me.pnlMidServer.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidServer.Name = "pnlMidServer"
        Me.pnlMidServer.Size = New System.Drawing.Size(183, 47)
        Me.pnlMidServer.TabIndex = 0
        '
        'lblStartServer
        '
        Me.lblStartServer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStartServer.BackColor = System.Drawing.Color.White
        Me.lblStartServer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartServer.LinkImage = CType(resources.GetObject("lblStartServer.LinkImage"), System.Drawing.Image)
        Me.lblStartServer.LinkText = "Start Server"
        Me.lblStartServer.Location = New System.Drawing.Point(4, 10)
        Me.lblStartServer.Name = "lblStartServer"
        Me.lblStartServer.Size = New System.Drawing.Size(176, 28)
        Me.lblStartServer.TabIndex = 237
        '
        'ctrlHeaderServer
        '
        Me.ctrlHeaderServer.BackColor = System.Drawing.Color.White
        Me.ctrlHeaderServer.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlHeaderServer.DockPadding.Left = 10
        Me.ctrlHeaderServer.Inverted = False
        Me.ctrlHeaderServer.Location = New System.Drawing.Point(1, 1)
        Me.ctrlHeaderServer.Name = "ctrlHeaderServer"
        Me.ctrlHeaderServer.ShowCloseBox = False
        Me.ctrlHeaderServer.Size = New System.Drawing.Size(183, 30)
        Me.ctrlHeaderServer.TabIndex = 1
        Me.ctrlHeaderServer.Title = "Server"
        '
        'pnlConfig
        '
        Me.pnlConfig.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlConfig.AutoPaintBorder = True
        Me.pnlConfig.BackColor = System.Drawing.SystemColors.HighlightText
        Me.pnlConfig.Controls.Add(Me.pnlMidConfig)
        Me.pnlConfig.Controls.Add(Me.ctrlHeaderConfig)
        Me.pnlConfig.DockPadding.All = 1
        Me.pnlConfig.Location = New System.Drawing.Point(8, 100)
        Me.pnlConfig.MaximumSize = 296
        Me.pnlConfig.MinimizationMode = FenraNor.TheMinimizationMode.Expandable
        Me.pnlConfig.MinimumSize = 32
        Me.pnlConfig.Name = "pnlConfig"
        Me.pnlConfig.Size = New System.Drawing.Size(185, 147)
        Me.pnlConfig.TabIndex = 342
        '
        'pnlMidConfig
        '
        Me.pnlMidConfig.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMidConfig.BackColor = System.Drawing.Color.White
        Me.pnlMidConfig.Controls.Add(Me.lblConfigSettings)
        Me.pnlMidConfig.Controls.Add(Me.CtrlSeparator2)
        Me.pnlMidConfig.Controls.Add(Me.lblConfigUsers)
        Me.pnlMidConfig.Controls.Add(Me.lblConfigFolders)
        Me.pnlMidConfig.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidConfig.Name = "pnlMidConfig"
        Me.pnlMidConfig.Size = New System.Drawing.Size(183, 114)
        Me.pnlMidConfig.TabIndex = 0
        '
        'lblConfigSettings
        '
        Me.lblConfigSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblConfigSettings.BackColor = System.Drawing.Color.White
        Me.lblConfigSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfigSettings.LinkImage = CType(resources.GetObject("lblConfigSettings.LinkImage"), System.Drawing.Image)
        Me.lblConfigSettings.LinkText = "Configure Server Options"
        Me.lblConfigSettings.Location = New System.Drawing.Point(5, 77)
        Me.lblConfigSettings.Name = "lblConfigSettings"
        Me.lblConfigSettings.Size = New System.Drawing.Size(176, 28)
        Me.lblConfigSettings.TabIndex = 242
        '
        'CtrlSeparator2
        '
        Me.CtrlSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator2.BackColor = System.Drawing.Color.White
        Me.CtrlSeparator2.Location = New System.Drawing.Point(7, 63)
        Me.CtrlSeparator2.Name = "CtrlSeparator2"
        Me.CtrlSeparator2.Size = New System.Drawing.Size(171, 16)
        Me.CtrlSeparator2.TabIndex = 241
        '
        'lblConfigUsers
        '
        Me.lblConfigUsers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblConfigUsers.BackColor = System.Drawing.Color.White
        Me.lblConfigUsers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfigUsers.LinkImage = CType(resources.GetObject("lblConfigUsers.LinkImage"), System.Drawing.Image)
        Me.lblConfigUsers.LinkText = "Configure Users"
        Me.lblConfigUsers.Location = New System.Drawing.Point(4, 37)
        Me.lblConfigUsers.Name = "lblConfigUsers"
        Me.lblConfigUsers.Size = New System.Drawing.Size(176, 28)
        Me.lblConfigUsers.TabIndex = 238
        '
        'lblConfigFolders
        '
        Me.lblConfigFolders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblConfigFolders.BackColor = System.Drawing.Color.White
        Me.lblConfigFolders.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfigFolders.LinkImage = CType(resources.GetObject("lblConfigFolders.LinkImage"), System.Drawing.Image)
        Me.lblConfigFolders.LinkText = "Configure Folders"
        Me.lblConfigFolders.Location = New System.Drawing.Point(4, 8)
        Me.lblConfigFolders.Name = "lblConfigFolders"
        Me.lblConfigFolders.Size = New System.Drawing.Size(176, 28)
        Me.lblConfigFolders.TabIndex = 237
        '
        'ctrlHeaderConfig
        '
        Me.ctrlHeaderConfig.BackColor = System.Drawing.Color.White
        Me.ctrlHeaderConfig.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlHeaderConfig.DockPadding.Left = 10
        Me.ctrlHeaderConfig.Inverted = False
        Me.ctrlHeaderConfig.Location = New System.Drawing.Point(1, 1)
        Me.ctrlHeaderConfig.Name = "ctrlHeaderConfig"
        Me.ctrlHeaderConfig.ShowCloseBox = False
        Me.ctrlHeaderConfig.Size = New System.Drawing.Size(183, 30)
        Me.ctrlHeaderConfig.TabIndex = 1
        Me.ctrlHeaderConfig.Title = "Configuration"
        '
        'pnlTasks
        '
        Me.pnlTasks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTasks.AutoPaintBorder = True
        Me.pnlTasks.BackColor = System.Drawing.SystemColors.HighlightText
        Me.pnlTasks.Controls.Add(Me.pnlMidConnections)
        Me.pnlTasks.Controls.Add(Me.ctrlHeaderTasks)
        Me.pnlTasks.DockPadding.All = 1
        Me.pnlTasks.Location = New System.Drawing.Point(8, 257)
        Me.pnlTasks.MaximumSize = 296
        Me.pnlTasks.MinimizationMode = FenraNor.TheMinimizationMode.Expandable
        Me.pnlTasks.MinimumSize = 32
        Me.pnlTasks.Name = "pnlTasks"
        Me.pnlTasks.Size = New System.Drawing.Size(185, 166)
        Me.pnlTasks.TabIndex = 343
        '
        'pnlMidConnections
        '
        Me.pnlMidConnections.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMidConnections.BackColor = System.Drawing.Color.White
        Me.pnlMidConnections.Controls.Add(Me.lblWebClient)
        Me.pnlMidConnections.Controls.Add(Me.lblProductRegistration)
        Me.pnlMidConnections.Controls.Add(Me.lblViewServerLog)
        Me.pnlMidConnections.Controls.Add(Me.lblViewConnectedClients)
        Me.pnlMidConnections.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidConnections.Name = "pnlMidConnections"
        Me.pnlMidConnections.Size = New System.Drawing.Size(183, 133)
        Me.pnlMidConnections.TabIndex = 0
        '
        'lblProductRegistration
        '
        Me.lblProductRegistration.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProductRegistration.BackColor = System.Drawing.Color.White
        Me.lblProductRegistration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductRegistration.LinkImage = CType(resources.GetObject("lblProductRegistration.LinkImage"), System.Drawing.Image)
        Me.lblProductRegistration.LinkText = "View Product Registration"
        Me.lblProductRegistration.Location = New System.Drawing.Point(4, 68)
        Me.lblProductRegistration.Name = "lblProductRegistration"
        Me.lblProductRegistration.Size = New System.Drawing.Size(182, 28)
        Me.lblProductRegistration.TabIndex = 239
        '
        'lblViewServerLog
        '
        Me.lblViewServerLog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblViewServerLog.BackColor = System.Drawing.Color.White
        Me.lblViewServerLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViewServerLog.LinkImage = CType(resources.GetObject("lblViewServerLog.LinkImage"), System.Drawing.Image)
        Me.lblViewServerLog.LinkText = "View Server Log"
        Me.lblViewServerLog.Location = New System.Drawing.Point(4, 38)
        Me.lblViewServerLog.Name = "lblViewServerLog"
        Me.lblViewServerLog.Size = New System.Drawing.Size(182, 28)
        Me.lblViewServerLog.TabIndex = 238
        '
        'lblViewConnectedClients
        '
        Me.lblViewConnectedClients.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblViewConnectedClients.BackColor = System.Drawing.Color.White
        Me.lblViewConnectedClients.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViewConnectedClients.LinkImage = CType(resources.GetObject("lblViewConnectedClients.LinkImage"), System.Drawing.Image)
        Me.lblViewConnectedClients.LinkText = "View Connected Clients"
        Me.lblViewConnectedClients.Location = New System.Drawing.Point(4, 8)
        Me.lblViewConnectedClients.Name = "lblViewConnectedClients"
        Me.lblViewConnectedClients.Size = New System.Drawing.Size(182, 28)
        Me.lblViewConnectedClients.TabIndex = 237
        '
        'ctrlHeaderTasks
        '
        Me.ctrlHeaderTasks.BackColor = System.Drawing.Color.White
        Me.ctrlHeaderTasks.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlHeaderTasks.DockPadding.Left = 10
        Me.ctrlHeaderTasks.Inverted = False
        Me.ctrlHeaderTasks.Location = New System.Drawing.Point(1, 1)
        Me.ctrlHeaderTasks.Name = "ctrlHeaderTasks"
        Me.ctrlHeaderTasks.ShowCloseBox = False
        Me.ctrlHeaderTasks.Size = New System.Drawing.Size(183, 30)
        Me.ctrlHeaderTasks.TabIndex = 1
        Me.ctrlHeaderTasks.Title = "Tasks"
        '
        'pnlHelp
        '
        Me.pnlHelp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlHelp.AutoPaintBorder = True
        Me.pnlHelp.BackColor = System.Drawing.SystemColors.HighlightText
        Me.pnlHelp.Controls.Add(Me.pnlMidAbout)
        Me.pnlHelp.Controls.Add(Me.ctrlHeaderHelp)
        Me.pnlHelp.DockPadding.All = 1
        Me.pnlHelp.Location = New System.Drawing.Point(8, 433)
        Me.pnlHelp.MaximumSize = 296
        Me.pnlHelp.MinimizationMode = FenraNor.TheMinimizationMode.Expandable
        Me.pnlHelp.MinimumSize = 32
        Me.pnlHelp.Name = "pnlHelp"
        Me.pnlHelp.Size = New System.Drawing.Size(185, 80)
        Me.pnlHelp.TabIndex = 344
        '
        'pnlMidAbout
        '
        Me.pnlMidAbout.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMidAbout.BackColor = System.Drawing.Color.White
        Me.pnlMidAbout.Controls.Add(Me.lblHelpAndSupport)
        Me.pnlMidAbout.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidAbout.Name = "pnlMidAbout"
        Me.pnlMidAbout.Size = New System.Drawing.Size(183, 47)
        Me.pnlMidAbout.TabIndex = 0
        '
        'lblHelpAndSupport
        '
        Me.lblHelpAndSupport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHelpAndSupport.BackColor = System.Drawing.Color.White
        Me.lblHelpAndSupport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelpAndSupport.LinkImage = CType(resources.GetObject("lblHelpAndSupport.LinkImage"), System.Drawing.Image)
        Me.lblHelpAndSupport.LinkText = "Help Center"
        Me.lblHelpAndSupport.Location = New System.Drawing.Point(4, 10)
        Me.lblHelpAndSupport.Name = "lblHelpAndSupport"
        Me.lblHelpAndSupport.Size = New System.Drawing.Size(182, 28)
        Me.lblHelpAndSupport.TabIndex = 237
        '
        'ctrlHeaderHelp
        '
        Me.ctrlHeaderHelp.BackColor = System.Drawing.Color.White
        Me.ctrlHeaderHelp.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlHeaderHelp.DockPadding.Left = 10
        Me.ctrlHeaderHelp.Inverted = False
        Me.ctrlHeaderHelp.Location = New System.Drawing.Point(1, 1)
        Me.ctrlHeaderHelp.Name = "ctrlHeaderHelp"
        Me.ctrlHeaderHelp.ShowCloseBox = False
        Me.ctrlHeaderHelp.Size = New System.Drawing.Size(183, 30)
        Me.ctrlHeaderHelp.TabIndex = 1
        Me.ctrlHeaderHelp.Title = "Help"
        '
        'lblWebClient
        '
        Me.lblWebClient.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWebClient.BackColor = System.Drawing.Color.White
        Me.lblWebClient.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebClient.LinkImage = CType(resources.GetObject("lblWebClient.LinkImage"), System.Drawing.Image)
        Me.lblWebClient.LinkText = "View Web Client"
        Me.lblWebClient.Location = New System.Drawing.Point(4, 98)
        Me.lblWebClient.Name = "lblWebClient"
        Me.lblWebClient.Size = New System.Drawing.Size(182, 28)
        Me.lblWebClient.TabIndex = 240
        '
        'pnlMain
        '
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.pnlHelp)
        Me.Controls.Add(Me.pnlTasks)
        Me.Controls.Add(Me.pnlConfig)
        Me.Controls.Add(Me.pnlServer)
        Me.Name = "pnlMain"
        Me.Size = New System.Drawing.Size(200, 524)
        Me.pnlServer.ResumeLayout(False)
        Me.pnlMidServer.ResumeLayout(False)
        Me.pnlConfig.ResumeLayout(False)
        Me.pnlMidConfig.ResumeLayout(False)
        Me.pnlTasks.ResumeLayout(False)
        Me.pnlMidConnections.ResumeLayout(False)
        Me.pnlHelp.ResumeLayout(False)
        Me.pnlMidAbout.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
