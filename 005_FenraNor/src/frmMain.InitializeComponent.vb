Imports System.IO
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Web.Services.Protocols
Imports FenraNor.ToolboxV31.Networking
Imports Microsoft.Win32
Imports FenraNor.Web

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    Friend WithEvents DraderelBalloon As FenraNor.DraderelBalloon.BalloonManager

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.pnlSide = New System.Windows.Forms.Panel
        Me.pnlBack = New System.Windows.Forms.Panel
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.pnlFenraNor = New FenraNor.pnlMain
        Me.PictureBox29 = New System.Windows.Forms.PictureBox
        Me.colWoID = New System.Windows.Forms.ColumnHeader
        Me.colDate = New System.Windows.Forms.ColumnHeader
        Me.colSummary = New System.Windows.Forms.ColumnHeader
        Me.colRequester = New System.Windows.Forms.ColumnHeader
        Me.colTechnician = New System.Windows.Forms.ColumnHeader
        Me.colStatus = New System.Windows.Forms.ColumnHeader
        Me.colHours = New System.Windows.Forms.ColumnHeader
        Me.tbMain = New System.Windows.Forms.TabControl
        Me.cntxtMain = New System.Windows.Forms.ContextMenu
        Me.mnuCtxtShowHideDT = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuCtxtExit = New System.Windows.Forms.MenuItem
        Me.tbWorkOrders = New System.Windows.Forms.TabPage
        Me.pnlStatus = New FenraNor.pnlStatus
        Me.ctrlMain = New FenraNor.ctrlMain
        Me.CtrlPanelHeader1 = New FenraNor.ctrlPanelHeader
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton11 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton12 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton13 = New System.Windows.Forms.ToolBarButton
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.pnlStat = New System.Windows.Forms.StatusBar
        Me.pnlConnected = New System.Windows.Forms.StatusBarPanel
        Me.pnlPath = New System.Windows.Forms.StatusBarPanel
        Me.pnlSelection = New System.Windows.Forms.StatusBarPanel
        Me.pnlUser = New System.Windows.Forms.StatusBarPanel
        Me.pnlSecurity = New System.Windows.Forms.StatusBarPanel
        Me.CtrlLinkLabel5 = New FenraNor.ctrlLinkLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ImagingComponent = New FenraNor.ImagingComponent(Me.components)
        Me.lstImages24 = New System.Windows.Forms.ImageList(Me.components)
        Me.lstImages16 = New System.Windows.Forms.ImageList(Me.components)
        Me.tlbar = New System.Windows.Forms.ToolBar
        Me.btnBack = New System.Windows.Forms.ToolBarButton
        Me.btnForward = New System.Windows.Forms.ToolBarButton
        Me.btnUp = New System.Windows.Forms.ToolBarButton
        Me.btnSep2 = New System.Windows.Forms.ToolBarButton
        Me.btnSearch = New System.Windows.Forms.ToolBarButton
        Me.btnFolders = New System.Windows.Forms.ToolBarButton
        Me.btnSep3 = New System.Windows.Forms.ToolBarButton
        Me.btnCut = New System.Windows.Forms.ToolBarButton
        Me.btnCopy = New System.Windows.Forms.ToolBarButton
        Me.btnPaste = New System.Windows.Forms.ToolBarButton
        Me.btnRemove = New System.Windows.Forms.ToolBarButton
        Me.btnSep4 = New System.Windows.Forms.ToolBarButton
        Me.btnRefresh = New System.Windows.Forms.ToolBarButton
        Me.DraderelBalloon = New FenraNor.DraderelBalloon.BalloonManager
        Me.pnlSide.SuspendLayout()
        Me.pnlBack.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.tbMain.SuspendLayout()
        Me.tbWorkOrders.SuspendLayout()
        CType(Me.pnlConnected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlSelection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlSide
        '
        Me.pnlSide.Controls.Add(Me.pnlBack)
        Me.pnlSide.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlSide.Location = New System.Drawing.Point(0, 0)
        Me.pnlSide.Name = "pnlSide"
        Me.pnlSide.Size = New System.Drawing.Size(205, 562)
        Me.pnlSide.TabIndex = 43
        '
        'pnlBack
        '
        Me.pnlBack.BackColor = System.Drawing.Color.FromArgb(85, 130, 210)
        Me.pnlBack.Controls.Add(Me.pnlMain)
        Me.pnlBack.Controls.Add(Me.PictureBox29)
        Me.pnlBack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBack.DockPadding.All = 1
        Me.pnlBack.Location = New System.Drawing.Point(0, 0)
        Me.pnlBack.Name = "pnlBack"
        Me.pnlBack.Size = New System.Drawing.Size(205, 562)
        Me.pnlBack.TabIndex = 27
        '
        'pnlMain
        '
        Me.pnlMain.AutoScroll = True
        Me.pnlMain.BackColor = System.Drawing.Color.FromArgb(171, 194, 239)
        Me.pnlMain.Controls.Add(Me.pnlFenraNor)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(1, 1)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(203, 560)
        Me.pnlMain.TabIndex = 1
        '
        'pnlFenraNor
        '
        Me.pnlFenraNor.AutoScroll = True
        Me.pnlFenraNor.BackColor = System.Drawing.Color.FromArgb(178, 180, 191)
        Me.pnlFenraNor.CurrentSearch = Nothing
        Me.pnlFenraNor.CurrentSearchMode = FenraNor.TheSearchMode.None
        Me.pnlFenraNor.CurrentSearchPath = Nothing
        Me.pnlFenraNor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFenraNor.Location = New System.Drawing.Point(0, 0)
        Me.pnlFenraNor.Name = "pnlFenraNor"
        Me.pnlFenraNor.Size = New System.Drawing.Size(203, 560)
        Me.pnlFenraNor.TabIndex = 322
        '
        'PictureBox29
        '
        Me.PictureBox29.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox29.Location = New System.Drawing.Point(50, 243)
        Me.PictureBox29.Name = "PictureBox29"
        Me.PictureBox29.Size = New System.Drawing.Size(96, 64)
        Me.PictureBox29.TabIndex = 0
        Me.PictureBox29.TabStop = False
        '
        'colWoID
        '
        Me.colWoID.Text = "WO #"
        Me.colWoID.Width = 50
        '
        'colDate
        '
        Me.colDate.Text = "Date Assigned"
        Me.colDate.Width = 90
        '
        'colSummary
        '
        Me.colSummary.Text = "Summary"
        Me.colSummary.Width = 180
        '
        'colRequester
        '
        Me.colRequester.Text = "Requester"
        Me.colRequester.Width = 130
        '
        'colTechnician
        '
        Me.colTechnician.Text = "Technician"
        Me.colTechnician.Width = 130
        '
        'colStatus
        '
        Me.colStatus.Text = "Status"
        Me.colStatus.Width = 70
        '
        'colHours
        '
        Me.colHours.Text = "Hours"
        '
        'tbMain
        '
        Me.tbMain.ContextMenu = Me.cntxtMain
        Me.tbMain.Controls.Add(Me.tbWorkOrders)
        Me.tbMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMain.ItemSize = New System.Drawing.Size(83, 19)
        Me.tbMain.Location = New System.Drawing.Point(205, 0)
        Me.tbMain.Multiline = True
        Me.tbMain.Name = "tbMain"
        Me.tbMain.SelectedIndex = 0
        Me.tbMain.Size = New System.Drawing.Size(537, 562)
        Me.tbMain.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.tbMain.TabIndex = 76
        '
        'cntxtMain
        '
        Me.cntxtMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCtxtShowHideDT, Me.MenuItem2, Me.mnuCtxtExit})
        '
        'mnuCtxtShowHideDT
        '
        Me.mnuCtxtShowHideDT.DefaultItem = True
        Me.mnuCtxtShowHideDT.Index = 0
        Me.mnuCtxtShowHideDT.Text = "Show DataTrack"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "-"
        '
        'mnuCtxtExit
        '
        Me.mnuCtxtExit.Index = 2
        Me.mnuCtxtExit.Text = "Exit"
        '
        'tbWorkOrders
        '
        Me.tbWorkOrders.BackColor = System.Drawing.Color.White
        Me.tbWorkOrders.Controls.Add(Me.pnlStatus)
        Me.tbWorkOrders.Controls.Add(Me.ctrlMain)
        Me.tbWorkOrders.ImageIndex = 0
        Me.tbWorkOrders.Location = New System.Drawing.Point(4, 23)
        Me.tbWorkOrders.Name = "tbWorkOrders"
        Me.tbWorkOrders.Size = New System.Drawing.Size(529, 535)
        Me.tbWorkOrders.TabIndex = 0
        Me.tbWorkOrders.Text = "File System"
        '
        'pnlStatus
        '
        Me.pnlStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlStatus.Location = New System.Drawing.Point(0, 0)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.PanelErrorMessage = "Retrieving information.  Please standby..."
        Me.pnlStatus.PanelMode = FenraNor.TheStatusRenderMode.Error
        Me.pnlStatus.Size = New System.Drawing.Size(529, 535)
        Me.pnlStatus.TabIndex = 322
        '
        'ctrlMain
        '
        Me.ctrlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctrlMain.InfoBarEnabled = False
        Me.ctrlMain.ListViewCollectionMode = FenraNor.TheListViewCollectionMode.Management_WorkOrders
        Me.ctrlMain.Location = New System.Drawing.Point(0, 0)
        Me.ctrlMain.Name = "ctrlMain"
        Me.ctrlMain.Size = New System.Drawing.Size(529, 535)
        Me.ctrlMain.SummaryBarEnabled = True
        Me.ctrlMain.SummaryMode = FenraNor.TheSummaryMode.NoSelection
        Me.ctrlMain.TabIndex = 321
        '
        'CtrlPanelHeader1
        '
        Me.CtrlPanelHeader1.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlPanelHeader1.DockPadding.Left = 10
        Me.CtrlPanelHeader1.Inverted = False
        Me.CtrlPanelHeader1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlPanelHeader1.Name = "CtrlPanelHeader1"
        Me.CtrlPanelHeader1.ShowCloseBox = False
        Me.CtrlPanelHeader1.Size = New System.Drawing.Size(197, 28)
        Me.CtrlPanelHeader1.TabIndex = 1
        Me.CtrlPanelHeader1.Title = ""
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(1, 1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(197, 28)
        Me.Panel4.TabIndex = 2
        '
        'LinkLabel3
        '
        Me.LinkLabel3.ActiveLinkColor = System.Drawing.Color.FromArgb(33, 93, 198)
        Me.LinkLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel3.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel3.Enabled = False
        Me.LinkLabel3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LinkLabel3.ForeColor = System.Drawing.Color.White
        Me.LinkLabel3.Image = CType(resources.GetObject("LinkLabel3.Image"), System.Drawing.Image)
        Me.LinkLabel3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel3.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel3.LinkColor = System.Drawing.Color.FromArgb(33, 93, 198)
        Me.LinkLabel3.Location = New System.Drawing.Point(120, 93)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(72, 18)
        Me.LinkLabel3.TabIndex = 319
        Me.LinkLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox5
        '
        Me.PictureBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(12, 83)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(170, 7)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 266
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(10, 47)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(171, 7)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 265
        Me.PictureBox4.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(33, 93, 198)
        Me.Label2.Location = New System.Drawing.Point(10, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(138, 14)
        Me.Label2.TabIndex = 264
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Location = New System.Drawing.Point(11, 58)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(175, 20)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = ""
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(1, 1)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(197, 117)
        Me.Panel6.TabIndex = 0
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Tag = "Log Off"
        Me.ToolBarButton1.Text = "Log Off"
        Me.ToolBarButton1.ToolTipText = "Log Off"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Enabled = False
        Me.ToolBarButton3.ImageIndex = 1
        Me.ToolBarButton3.Tag = "Back"
        Me.ToolBarButton3.Text = "Back"
        Me.ToolBarButton3.ToolTipText = "Back"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Enabled = False
        Me.ToolBarButton4.ImageIndex = 2
        Me.ToolBarButton4.Tag = "Forward"
        Me.ToolBarButton4.ToolTipText = "Forward"
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Enabled = False
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Tag = "Up"
        Me.ToolBarButton5.ToolTipText = "Up"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.ImageIndex = 4
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.ToolBarButton7.Tag = "Search"
        Me.ToolBarButton7.Text = "Search"
        Me.ToolBarButton7.ToolTipText = "Search"
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.ToolBarButton8.Tag = "Folders"
        Me.ToolBarButton8.Text = "Folders"
        Me.ToolBarButton8.ToolTipText = "Folders"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.Enabled = False
        Me.ToolBarButton10.ImageIndex = 6
        Me.ToolBarButton10.Tag = "Cut"
        '
        'ToolBarButton11
        '
        Me.ToolBarButton11.Enabled = False
        Me.ToolBarButton11.ImageIndex = 7
        Me.ToolBarButton11.Tag = "Copy"
        '
        'ToolBarButton12
        '
        Me.ToolBarButton12.Enabled = False
        Me.ToolBarButton12.ImageIndex = 8
        Me.ToolBarButton12.Tag = "Paste"
        '
        'ToolBarButton13
        '
        Me.ToolBarButton13.Enabled = False
        Me.ToolBarButton13.ImageIndex = 9
        Me.ToolBarButton13.Tag = "Remove"
        Me.ToolBarButton13.ToolTipText = "Remove"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Summary"
        Me.ColumnHeader1.Width = 180
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "WO #"
        Me.ColumnHeader2.Width = 50
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Date Assigned"
        Me.ColumnHeader3.Width = 90
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Requester"
        Me.ColumnHeader4.Width = 130
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Technician(s)"
        Me.ColumnHeader5.Width = 130
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Status"
        Me.ColumnHeader6.Width = 70
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Hours"
        '
        'pnlStat
        '
        Me.pnlStat.Location = New System.Drawing.Point(0, 562)
        Me.pnlStat.Name = "pnlStat"
        Me.pnlStat.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.pnlConnected, Me.pnlPath, Me.pnlSelection, Me.pnlUser, Me.pnlSecurity})
        Me.pnlStat.ShowPanels = True
        Me.pnlStat.Size = New System.Drawing.Size(742, 22)
        Me.pnlStat.TabIndex = 77
        Me.pnlStat.Text = "Welcome"
        Me.pnlStat.Visible = False
        '
        'pnlConnected
        '
        Me.pnlConnected.Icon = CType(resources.GetObject("pnlConnected.Icon"), System.Drawing.Icon)
        Me.pnlConnected.Text = "Connected"
        '
        'pnlPath
        '
        Me.pnlPath.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.pnlPath.Width = 306
        '
        'pnlSelection
        '
        Me.pnlSelection.Text = "0 Objects Selected"
        Me.pnlSelection.Width = 150
        '
        'pnlUser
        '
        Me.pnlUser.Icon = CType(resources.GetObject("pnlUser.Icon"), System.Drawing.Icon)
        Me.pnlUser.Text = "Username"
        Me.pnlUser.Width = 150
        '
        'pnlSecurity
        '
        Me.pnlSecurity.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.pnlSecurity.Icon = CType(resources.GetObject("pnlSecurity.Icon"), System.Drawing.Icon)
        Me.pnlSecurity.Width = 20
        '
        'CtrlLinkLabel5
        '
        Me.CtrlLinkLabel5.BackColor = System.Drawing.Color.White
        Me.CtrlLinkLabel5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtrlLinkLabel5.LinkImage = CType(resources.GetObject("CtrlLinkLabel5.LinkImage"), System.Drawing.Image)
        Me.CtrlLinkLabel5.LinkText = ""
        Me.CtrlLinkLabel5.Location = New System.Drawing.Point(2, 6)
        Me.CtrlLinkLabel5.Name = "CtrlLinkLabel5"
        Me.CtrlLinkLabel5.Size = New System.Drawing.Size(166, 25)
        Me.CtrlLinkLabel5.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 20)
        Me.Label1.TabIndex = 15
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(148, 20)
        Me.Label4.TabIndex = 16
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(148, 20)
        Me.Label5.TabIndex = 17
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(7, 103)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(148, 20)
        Me.Label6.TabIndex = 18
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(148, 20)
        Me.Label7.TabIndex = 19
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstImages24
        '
        Me.lstImages24.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.lstImages24.ImageSize = New System.Drawing.Size(24, 24)
        Me.lstImages24.TransparentColor = System.Drawing.Color.Transparent
        '
        'lstImages16
        '
        Me.lstImages16.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.lstImages16.ImageSize = New System.Drawing.Size(16, 16)
        Me.lstImages16.TransparentColor = System.Drawing.Color.Transparent
        '
        'tlbar
        '
        Me.tlbar.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tlbar.AutoSize = False
        Me.tlbar.BackColor = System.Drawing.Color.White
        Me.tlbar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.btnBack, Me.btnForward, Me.btnUp, Me.btnSep2, Me.btnSearch, Me.btnFolders, Me.btnSep3, Me.btnCut, Me.btnCopy, Me.btnPaste, Me.btnRemove, Me.btnSep4, Me.btnRefresh})
        Me.tlbar.Divider = False
        Me.tlbar.Dock = System.Windows.Forms.DockStyle.None
        Me.tlbar.DropDownArrows = True
        Me.tlbar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlbar.Location = New System.Drawing.Point(220, 85)
        Me.tlbar.Name = "tlbar"
        Me.tlbar.ShowToolTips = True
        Me.tlbar.Size = New System.Drawing.Size(664, 31)
        Me.tlbar.TabIndex = 79
        Me.tlbar.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'btnBack
        '
        Me.btnBack.Enabled = False
        Me.btnBack.ImageIndex = 0
        Me.btnBack.Tag = "Back"
        Me.btnBack.Text = "Back"
        Me.btnBack.ToolTipText = "Back"
        '
        'btnForward
        '
        Me.btnForward.Enabled = False
        Me.btnForward.ImageIndex = 1
        Me.btnForward.Tag = "Forward"
        Me.btnForward.ToolTipText = "Forward"
        '
        'btnUp
        '
        Me.btnUp.Enabled = False
        Me.btnUp.ImageIndex = 2
        Me.btnUp.Tag = "Up"
        Me.btnUp.ToolTipText = "Up"
        '
        'btnSep2
        '
        Me.btnSep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnSearch
        '
        Me.btnSearch.ImageIndex = 3
        Me.btnSearch.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnSearch.Tag = "Search"
        Me.btnSearch.Text = "Search"
        Me.btnSearch.ToolTipText = "Search"
        '
        'btnFolders
        '
        Me.btnFolders.ImageIndex = 4
        Me.btnFolders.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnFolders.Tag = "Folders"
        Me.btnFolders.Text = "Folders"
        Me.btnFolders.ToolTipText = "Folders"
        '
        'btnSep3
        '
        Me.btnSep3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnCut
        '
        Me.btnCut.Enabled = False
        Me.btnCut.ImageIndex = 5
        Me.btnCut.Tag = "Cut"
        Me.btnCut.ToolTipText = "Cut"
        '
        'btnCopy
        '
        Me.btnCopy.Enabled = False
        Me.btnCopy.ImageIndex = 6
        Me.btnCopy.Tag = "Copy"
        Me.btnCopy.ToolTipText = "Copy"
        '
        'btnPaste
        '
        Me.btnPaste.Enabled = False
        Me.btnPaste.ImageIndex = 7
        Me.btnPaste.Tag = "Paste"
        Me.btnPaste.ToolTipText = "Paste"
        '
        'btnRemove
        '
        Me.btnRemove.Enabled = False
        Me.btnRemove.ImageIndex = 8
        Me.btnRemove.Tag = "Remove"
        Me.btnRemove.ToolTipText = "Remove"
        '
        'btnSep4
        '
        Me.btnSep4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnRefresh
        '
        Me.btnRefresh.ImageIndex = 11
        Me.btnRefresh.Tag = "Refresh"
        Me.btnRefresh.ToolTipText = "Refresh"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(742, 584)
        Me.Controls.Add(Me.tbMain)
        Me.Controls.Add(Me.pnlSide)
        Me.Controls.Add(Me.pnlStat)
        Me.Controls.Add(Me.tlbar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.pnlSide.ResumeLayout(False)
        Me.pnlBack.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.tbMain.ResumeLayout(False)
        Me.tbWorkOrders.ResumeLayout(False)
        CType(Me.pnlConnected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlSelection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlSecurity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
