Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnUserDelete As System.Windows.Forms.Button
    Friend WithEvents btnUserEdit As System.Windows.Forms.Button
    Friend WithEvents btnUserNew As System.Windows.Forms.Button
    Friend WithEvents imgFolder As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstType As System.Windows.Forms.ComboBox
    Friend WithEvents mnuContext As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuShow As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCtxtExit As System.Windows.Forms.MenuItem
    Friend WithEvents tbClients As System.Windows.Forms.TabPage
    Friend WithEvents lstClients As System.Windows.Forms.ListView
    Friend WithEvents colClientGUID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colClientName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colClientUserName As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnClientDisconnect As System.Windows.Forms.Button
    Friend WithEvents btnClientMessage As System.Windows.Forms.Button
    Friend WithEvents tbLog As System.Windows.Forms.TabPage
    Friend WithEvents lstLog As System.Windows.Forms.ListView
    Friend WithEvents colLogOperations As System.Windows.Forms.ColumnHeader
    Friend WithEvents colLogUser As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDateTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbFolders As System.Windows.Forms.TabPage
    Friend WithEvents tbUsers As System.Windows.Forms.TabPage
    Friend WithEvents pnlMain As FenraNor.pnlMain
    Friend WithEvents CtrlTextSeparator1 As ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator2 As ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator3 As ctrlTextSeparator
    Friend WithEvents btnLogClear As System.Windows.Forms.Button
    Friend WithEvents btnLogExport As System.Windows.Forms.Button
    Friend WithEvents pnlConnection As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pnlStat As System.Windows.Forms.StatusBarPanel
    Friend WithEvents colLogID As System.Windows.Forms.ColumnHeader
    Friend WithEvents pnlLock As ctrlLock
    Friend WithEvents pnlFolders As ctrlFolders
    Friend WithEvents pnlPath As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pnlStatistics As System.Windows.Forms.StatusBarPanel
    Friend WithEvents MainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents lstDraderelUsers As DraderelListBox
    Friend WithEvents FolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents notificationIcon As NotifyIcon
    Friend WithEvents pnlStatusBar As System.Windows.Forms.StatusBar
    Friend WithEvents mnuHideWhenMinimized As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.MainTabControl = New System.Windows.Forms.TabControl
        Me.tbFolders = New System.Windows.Forms.TabPage
        Me.pnlFolders = New ctrlFolders
        Me.imgFolder = New System.Windows.Forms.PictureBox
        Me.tbLog = New System.Windows.Forms.TabPage
        Me.btnLogClear = New System.Windows.Forms.Button
        Me.btnLogExport = New System.Windows.Forms.Button
        Me.CtrlTextSeparator3 = New ctrlTextSeparator
        Me.lstLog = New System.Windows.Forms.ListView
        Me.colLogID = New System.Windows.Forms.ColumnHeader
        Me.colLogOperations = New System.Windows.Forms.ColumnHeader
        Me.colLogUser = New System.Windows.Forms.ColumnHeader
        Me.colDateTime = New System.Windows.Forms.ColumnHeader
        Me.tbClients = New System.Windows.Forms.TabPage
        Me.CtrlTextSeparator1 = New ctrlTextSeparator
        Me.btnClientMessage = New System.Windows.Forms.Button
        Me.btnClientDisconnect = New System.Windows.Forms.Button
        Me.lstClients = New System.Windows.Forms.ListView
        Me.colClientGUID = New System.Windows.Forms.ColumnHeader
        Me.colClientName = New System.Windows.Forms.ColumnHeader
        Me.colClientUserName = New System.Windows.Forms.ColumnHeader
        Me.tbUsers = New System.Windows.Forms.TabPage
        Me.lstDraderelUsers = New DraderelListBox
        Me.CtrlTextSeparator2 = New ctrlTextSeparator
        Me.btnUserDelete = New System.Windows.Forms.Button
        Me.btnUserEdit = New System.Windows.Forms.Button
        Me.btnUserNew = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstType = New System.Windows.Forms.ComboBox
        Me.pnlStatusBar = New System.Windows.Forms.StatusBar
        Me.pnlConnection = New System.Windows.Forms.StatusBarPanel
        Me.pnlStat = New System.Windows.Forms.StatusBarPanel
        Me.pnlPath = New System.Windows.Forms.StatusBarPanel
        Me.pnlStatistics = New System.Windows.Forms.StatusBarPanel
        Me.mnuContext = New System.Windows.Forms.ContextMenu
        Me.mnuShow = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuCtxtExit = New System.Windows.Forms.MenuItem
        Me.pnlMain = New FenraNor.pnlMain
        Me.pnlLock = New ctrlLock
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog
        Me.notificationIcon = New NotifyIcon(Me.components)
        Me.mnuHideWhenMinimized = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MainTabControl.SuspendLayout()
        Me.tbFolders.SuspendLayout()
        Me.tbLog.SuspendLayout()
        Me.tbClients.SuspendLayout()
        Me.tbUsers.SuspendLayout()
        CType(Me.pnlConnection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlStat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlStatistics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainTabControl
        '
        Me.MainTabControl.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.MainTabControl.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.MainTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.MainTabControl.Controls.Add(Me.tbFolders)
        Me.MainTabControl.Controls.Add(Me.tbLog)
        Me.MainTabControl.Controls.Add(Me.tbClients)
        Me.MainTabControl.Controls.Add(Me.tbUsers)
        Me.MainTabControl.Location = New System.Drawing.Point(197, -4)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(503, 530)
        Me.MainTabControl.TabIndex = 0
        '
        'tbFolders
        '
        Me.tbFolders.Controls.Add(Me.pnlFolders)
        Me.tbFolders.Controls.Add(Me.imgFolder)
        Me.tbFolders.Location = New System.Drawing.Point(4, 4)
        Me.tbFolders.Name = "tbFolders"
        Me.tbFolders.Size = New System.Drawing.Size(495, 504)
        Me.tbFolders.TabIndex = 4
        Me.tbFolders.Text = "Folders"
        '
        'pnlFolders
        '
        Me.pnlFolders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFolders.Location = New System.Drawing.Point(0, 0)
        Me.pnlFolders.Name = "pnlFolders"
        Me.pnlFolders.Size = New System.Drawing.Size(495, 504)
        Me.pnlFolders.TabIndex = 301
        '
        'imgFolder
        '
        Me.imgFolder.Image = CType(resources.GetObject("imgFolder.Image"), System.Drawing.Image)
        Me.imgFolder.Location = New System.Drawing.Point(505, 288)
        Me.imgFolder.Name = "imgFolder"
        Me.imgFolder.Size = New System.Drawing.Size(16, 16)
        Me.imgFolder.TabIndex = 300
        Me.imgFolder.TabStop = False
        Me.imgFolder.Visible = False
        '
        'tbLog
        '
        Me.tbLog.Controls.Add(Me.btnLogClear)
        Me.tbLog.Controls.Add(Me.btnLogExport)
        Me.tbLog.Controls.Add(Me.CtrlTextSeparator3)
        Me.tbLog.Controls.Add(Me.lstLog)
        Me.tbLog.Location = New System.Drawing.Point(4, 4)
        Me.tbLog.Name = "tbLog"
        Me.tbLog.Size = New System.Drawing.Size(495, 504)
        Me.tbLog.TabIndex = 11
        Me.tbLog.Text = "Log"
        '
        'btnLogClear
        '
        Me.btnLogClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLogClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLogClear.Location = New System.Drawing.Point(394, 62)
        Me.btnLogClear.Name = "btnLogClear"
        Me.btnLogClear.Size = New System.Drawing.Size(90, 23)
        Me.btnLogClear.TabIndex = 308
        Me.btnLogClear.Text = "C&lear Log"
        '
        'btnLogExport
        '
        Me.btnLogExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLogExport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLogExport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogExport.Location = New System.Drawing.Point(394, 33)
        Me.btnLogExport.Name = "btnLogExport"
        Me.btnLogExport.Size = New System.Drawing.Size(90, 23)
        Me.btnLogExport.TabIndex = 307
        Me.btnLogExport.Text = "E&xport Log"
        '
        'CtrlTextSeparator3
        '
        Me.CtrlTextSeparator3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator3.Location = New System.Drawing.Point(7, 8)
        Me.CtrlTextSeparator3.Name = "CtrlTextSeparator3"
        Me.CtrlTextSeparator3.SeparatorText = "View Server Log"
        Me.CtrlTextSeparator3.Size = New System.Drawing.Size(484, 16)
        Me.CtrlTextSeparator3.TabIndex = 306
        '
        'lstLog
        '
        Me.lstLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstLog.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colLogID, Me.colLogOperations, Me.colLogUser, Me.colDateTime})
        Me.lstLog.FullRowSelect = True
        Me.lstLog.GridLines = True
        Me.lstLog.HideSelection = False
        Me.lstLog.Location = New System.Drawing.Point(7, 33)
        Me.lstLog.MultiSelect = False
        Me.lstLog.Name = "lstLog"
        Me.lstLog.Size = New System.Drawing.Size(377, 461)
        Me.lstLog.TabIndex = 299
        Me.lstLog.View = System.Windows.Forms.View.Details
        '
        'colLogID
        '
        Me.colLogID.Text = "ID"
        Me.colLogID.Width = 50
        '
        'colLogOperations
        '
        Me.colLogOperations.Text = "Operation"
        Me.colLogOperations.Width = 200
        '
        'colLogUser
        '
        Me.colLogUser.Text = "User"
        Me.colLogUser.Width = 200
        '
        'colDateTime
        '
        Me.colDateTime.Text = "Date and Time"
        Me.colDateTime.Width = 150
        '
        'tbClients
        '
        Me.tbClients.Controls.Add(Me.CtrlTextSeparator1)
        Me.tbClients.Controls.Add(Me.btnClientMessage)
        Me.tbClients.Controls.Add(Me.btnClientDisconnect)
        Me.tbClients.Controls.Add(Me.lstClients)
        Me.tbClients.Location = New System.Drawing.Point(4, 4)
        Me.tbClients.Name = "tbClients"
        Me.tbClients.Size = New System.Drawing.Size(495, 504)
        Me.tbClients.TabIndex = 10
        Me.tbClients.Text = "Clients"
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(7, 8)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "View Connected Clients"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(484, 16)
        Me.CtrlTextSeparator1.TabIndex = 302
        '
        'btnClientMessage
        '
        Me.btnClientMessage.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.btnClientMessage.Enabled = False
        Me.btnClientMessage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClientMessage.Location = New System.Drawing.Point(107, 472)
        Me.btnClientMessage.Name = "btnClientMessage"
        Me.btnClientMessage.Size = New System.Drawing.Size(90, 23)
        Me.btnClientMessage.TabIndex = 301
        Me.btnClientMessage.Text = "&Message"
        '
        'btnClientDisconnect
        '
        Me.btnClientDisconnect.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.btnClientDisconnect.Enabled = False
        Me.btnClientDisconnect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClientDisconnect.Location = New System.Drawing.Point(8, 472)
        Me.btnClientDisconnect.Name = "btnClientDisconnect"
        Me.btnClientDisconnect.Size = New System.Drawing.Size(90, 23)
        Me.btnClientDisconnect.TabIndex = 300
        Me.btnClientDisconnect.Text = "&Disconnect"
        '
        'lstClients
        '
        Me.lstClients.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstClients.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colClientGUID, Me.colClientName, Me.colClientUserName})
        Me.lstClients.FullRowSelect = True
        Me.lstClients.GridLines = True
        Me.lstClients.HideSelection = False
        Me.lstClients.Location = New System.Drawing.Point(7, 33)
        Me.lstClients.Name = "lstClients"
        Me.lstClients.Size = New System.Drawing.Size(478, 432)
        Me.lstClients.TabIndex = 298
        Me.lstClients.View = System.Windows.Forms.View.Details
        '
        'colClientGUID
        '
        Me.colClientGUID.Text = "GUID"
        Me.colClientGUID.Width = 200
        '
        'colClientName
        '
        Me.colClientName.Text = "Client Name"
        Me.colClientName.Width = 200
        '
        'colClientUserName
        '
        Me.colClientUserName.Text = "Username"
        Me.colClientUserName.Width = 200
        '
        'tbUsers
        '
        Me.tbUsers.Controls.Add(Me.lstDraderelUsers)
        Me.tbUsers.Controls.Add(Me.CtrlTextSeparator2)
        Me.tbUsers.Controls.Add(Me.btnUserDelete)
        Me.tbUsers.Controls.Add(Me.btnUserEdit)
        Me.tbUsers.Controls.Add(Me.btnUserNew)
        Me.tbUsers.Controls.Add(Me.Label1)
        Me.tbUsers.Controls.Add(Me.lstType)
        Me.tbUsers.Location = New System.Drawing.Point(4, 4)
        Me.tbUsers.Name = "tbUsers"
        Me.tbUsers.Size = New System.Drawing.Size(495, 504)
        Me.tbUsers.TabIndex = 6
        Me.tbUsers.Text = "Users"
        '
        'lstDraderelUsers
        '
        Me.lstDraderelUsers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDraderelUsers.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstDraderelUsers.EnableAdvancedObject = True
        Me.lstDraderelUsers.EnableSubText = True
        Me.lstDraderelUsers.Image = CType(resources.GetObject("lstDraderelUsers.Image"), System.Drawing.Image)
        Me.lstDraderelUsers.Location = New System.Drawing.Point(7, 62)
        Me.lstDraderelUsers.Name = "lstDraderelUsers"
        Me.lstDraderelUsers.Size = New System.Drawing.Size(377, 432)
        Me.lstDraderelUsers.TabIndex = 306
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(7, 8)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Configure Users"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(484, 16)
        Me.CtrlTextSeparator2.TabIndex = 305
        '
        'btnUserDelete
        '
        Me.btnUserDelete.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnUserDelete.Enabled = False
        Me.btnUserDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUserDelete.Location = New System.Drawing.Point(394, 91)
        Me.btnUserDelete.Name = "btnUserDelete"
        Me.btnUserDelete.Size = New System.Drawing.Size(90, 23)
        Me.btnUserDelete.TabIndex = 302
        Me.btnUserDelete.Text = "Dele&te User"
        '
        'btnUserEdit
        '
        Me.btnUserEdit.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnUserEdit.Enabled = False
        Me.btnUserEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUserEdit.Location = New System.Drawing.Point(394, 62)
        Me.btnUserEdit.Name = "btnUserEdit"
        Me.btnUserEdit.Size = New System.Drawing.Size(90, 23)
        Me.btnUserEdit.TabIndex = 301
        Me.btnUserEdit.Text = "Edit &User"
        '
        'btnUserNew
        '
        Me.btnUserNew.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnUserNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUserNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUserNew.Location = New System.Drawing.Point(394, 33)
        Me.btnUserNew.Name = "btnUserNew"
        Me.btnUserNew.Size = New System.Drawing.Size(90, 23)
        Me.btnUserNew.TabIndex = 300
        Me.btnUserNew.Text = "&New User"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(7, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 23)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Type of User:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstType
        '
        Me.lstType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstType.Items.AddRange(New Object() {"Staff Members", "Administrators", "Technicians", "All Users"})
        Me.lstType.Location = New System.Drawing.Point(97, 33)
        Me.lstType.Name = "lstType"
        Me.lstType.Size = New System.Drawing.Size(287, 20)
        Me.lstType.TabIndex = 10
        '
        'pnlStatusBar
        '
        Me.pnlStatusBar.Location = New System.Drawing.Point(0, 540)
        Me.pnlStatusBar.Name = "pnlStatusBar"
        Me.pnlStatusBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.pnlConnection, Me.pnlStat, Me.pnlPath, Me.pnlStatistics})
        Me.pnlStatusBar.ShowPanels = True
        Me.pnlStatusBar.Size = New System.Drawing.Size(694, 22)
        Me.pnlStatusBar.TabIndex = 1
        '
        'pnlConnection
        '
        Me.pnlConnection.Text = "Server Offline"
        '
        'pnlStat
        '
        Me.pnlStat.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.pnlStat.Width = 558
        '
        'pnlPath
        '
        Me.pnlPath.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.pnlPath.Width = 10
        '
        'pnlStatistics
        '
        Me.pnlStatistics.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.pnlStatistics.Width = 10
        '
        'mnuContext
        '
        Me.mnuContext.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuShow, Me.MenuItem4, Me.mnuHideWhenMinimized, Me.MenuItem2, Me.mnuCtxtExit})
        '
        'mnuShow
        '
        Me.mnuShow.DefaultItem = True
        Me.mnuShow.Index = 0
        Me.mnuShow.Text = "Show Server"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "-"
        '
        'mnuCtxtExit
        '
        Me.mnuCtxtExit.DefaultItem = False
        Me.mnuCtxtExit.Index = 4
        Me.mnuCtxtExit.Text = "Exit"
        '
        'pnlMain
        '
        Me.pnlMain.AutoScroll = True
        Me.pnlMain.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(200, 540)
        Me.pnlMain.TabIndex = 2
        '
        'pnlLock
        '
        Me.pnlLock.AutoScroll = True
        Me.pnlLock.AutoScrollMinSize = New System.Drawing.Size(420, 189)
        Me.pnlLock.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.pnlLock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLock.Location = New System.Drawing.Point(0, 0)
        Me.pnlLock.Name = "pnlLock"
        Me.pnlLock.Size = New System.Drawing.Size(694, 562)
        Me.pnlLock.TabIndex = 304
        '
        'notificationIcon
        '
        Me.notificationIcon.ContextMenu = Nothing
        Me.notificationIcon.Icon = CType(resources.GetObject("notificationIcon.Icon"), System.Drawing.Icon)
        Me.notificationIcon.Text = "NotifyIcon1"
        '
        'mnuHideWhenMinimized
        '
        Me.mnuHideWhenMinimized.Index = 2
        Me.mnuHideWhenMinimized.Text = "Hide When Minimized"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 3
        Me.MenuItem2.Text = "-"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(694, 562)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlStatusBar)
        Me.Controls.Add(Me.MainTabControl)
        Me.Controls.Add(Me.pnlLock)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "FenraNor, Inc. DataTrack 2003 Server"
        Me.MainTabControl.ResumeLayout(False)
        Me.tbFolders.ResumeLayout(False)
        Me.tbLog.ResumeLayout(False)
        Me.tbClients.ResumeLayout(False)
        Me.tbUsers.ResumeLayout(False)
        CType(Me.pnlConnection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlStat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlStatistics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
