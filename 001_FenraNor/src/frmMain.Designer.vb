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

    Friend WithEvents lstImages24 As System.Windows.Forms.ImageList
    Friend WithEvents lstImages16 As System.Windows.Forms.ImageList
    Friend WithEvents imageContainer16 As FenraNor.Components.ImageContainer
    Friend WithEvents ImageItem2 As FenraNor.Components.ImageItem
    Friend WithEvents ImageItem3 As FenraNor.Components.ImageItem
    Friend WithEvents ImageItem4 As FenraNor.Components.ImageItem
    Friend WithEvents ImageItem5 As FenraNor.Components.ImageItem
    Friend WithEvents imageContainer24 As FenraNor.Components.ImageContainer
    Friend WithEvents ImageItem6 As FenraNor.Components.ImageItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnlManagement_Folders As System.Windows.Forms.Panel
    Friend WithEvents pnlMidFolders As System.Windows.Forms.Panel
    Friend WithEvents ctrlFolders As FenraNor.ctrlPanelHeader
    Friend WithEvents pnlMidSearch As System.Windows.Forms.Panel
    Friend WithEvents CtrlPanelHeader1 As FenraNor.ctrlPanelHeader
    Friend WithEvents pnlMainSearch As FenraNor.DataTrackPanel
    Friend WithEvents pnlMainFolders As FenraNor.DataTrackPanel
    Friend WithEvents pnlHelpSearch As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtWoCriteria As System.Windows.Forms.TextBox
    Friend WithEvents btnPerformSearch As System.Windows.Forms.Button
    Friend WithEvents CtrlTextSeparator1 As FenraNor.ctrlTextSeparator
    Friend WithEvents ImageItem8 As FenraNor.Components.ImageItem
    Friend WithEvents ImageItem9 As FenraNor.Components.ImageItem
    Friend WithEvents lstContents As System.Windows.Forms.TreeView
    Friend WithEvents ImageItem10 As FenraNor.Components.ImageItem
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents CtrlSeparator_Standard1 As FenraNor.ctrlSeparator_Standard
    Friend WithEvents pnlSplitter As System.Windows.Forms.Splitter
    Friend WithEvents pnlTasks As FenraNor.DataTrackPanel
    Friend WithEvents cltrHeaderUserTasks As FenraNor.ctrlPanelHeader
    Friend WithEvents pnlMidTasks As System.Windows.Forms.Panel
    Friend WithEvents lstHelpCenter As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents DataTrackPanel1 As FenraNor.DataTrackPanel
    Friend WithEvents CtrlPanelHeader2 As FenraNor.ctrlPanelHeader
    Friend WithEvents DataTrackPanel2 As FenraNor.DataTrackPanel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents CtrlTextSeparator2 As FenraNor.ctrlTextSeparator
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CtrlPanelHeader3 As FenraNor.ctrlPanelHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents pnlFolders As System.Windows.Forms.Panel
    Friend WithEvents pnlSearch As System.Windows.Forms.Panel
    Friend WithEvents pnlMidFind As System.Windows.Forms.Panel
    Public WithEvents pnlBrowser As AxSHDocVw.AxWebBrowser
    Friend WithEvents CtrlSeparator_Standard2 As FenraNor.ctrlSeparator_Standard
    Friend WithEvents btnBack As FenraNor.DataTrackLinkLabel
    Friend WithEvents btnForward As FenraNor.DataTrackLinkLabel
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents btnRefresh As FenraNor.DataTrackLinkLabel
    Friend WithEvents btnEditor As FenraNor.DataTrackLinkLabel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.pnlBrowser = New AxSHDocVw.AxWebBrowser
        Me.lstImages24 = New System.Windows.Forms.ImageList(Me.components)
        Me.imageContainer16 = New FenraNor.Components.ImageContainer
        Me.ImageItem10 = New FenraNor.Components.ImageItem
        Me.ImageItem6 = New FenraNor.Components.ImageItem
        Me.lstImages16 = New System.Windows.Forms.ImageList(Me.components)
        Me.imageContainer24 = New FenraNor.Components.ImageContainer
        Me.ImageItem2 = New FenraNor.Components.ImageItem
        Me.ImageItem3 = New FenraNor.Components.ImageItem
        Me.ImageItem4 = New FenraNor.Components.ImageItem
        Me.ImageItem5 = New FenraNor.Components.ImageItem
        Me.ImageItem8 = New FenraNor.Components.ImageItem
        Me.ImageItem9 = New FenraNor.Components.ImageItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pnlManagement_Folders = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.pnlSearch = New System.Windows.Forms.Panel
        Me.DataTrackPanel1 = New FenraNor.DataTrackPanel
        Me.pnlMidFind = New System.Windows.Forms.Panel
        Me.btnSearch = New System.Windows.Forms.Button
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.CtrlPanelHeader2 = New FenraNor.ctrlPanelHeader
        Me.DataTrackPanel2 = New FenraNor.DataTrackPanel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.CtrlTextSeparator2 = New FenraNor.ctrlTextSeparator
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CtrlPanelHeader3 = New FenraNor.ctrlPanelHeader
        Me.pnlFolders = New System.Windows.Forms.Panel
        Me.pnlMainFolders = New FenraNor.DataTrackPanel
        Me.pnlMidFolders = New System.Windows.Forms.Panel
        Me.lstContents = New System.Windows.Forms.TreeView
        Me.ctrlFolders = New FenraNor.ctrlPanelHeader
        Me.pnlMainSearch = New FenraNor.DataTrackPanel
        Me.pnlMidSearch = New System.Windows.Forms.Panel
        Me.pnlHelpSearch = New System.Windows.Forms.Panel
        Me.CtrlTextSeparator1 = New FenraNor.ctrlTextSeparator
        Me.btnPerformSearch = New System.Windows.Forms.Button
        Me.txtWoCriteria = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.CtrlPanelHeader1 = New FenraNor.ctrlPanelHeader
        Me.pnlTasks = New FenraNor.DataTrackPanel
        Me.pnlMidTasks = New System.Windows.Forms.Panel
        Me.btnRefresh = New FenraNor.DataTrackLinkLabel
        Me.btnEditor = New FenraNor.DataTrackLinkLabel
        Me.btnForward = New FenraNor.DataTrackLinkLabel
        Me.btnBack = New FenraNor.DataTrackLinkLabel
        Me.CtrlSeparator_Standard2 = New FenraNor.ctrlSeparator_Standard
        Me.lstHelpCenter = New System.Windows.Forms.ComboBox
        Me.cltrHeaderUserTasks = New FenraNor.ctrlPanelHeader
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.CtrlSeparator_Standard1 = New FenraNor.ctrlSeparator_Standard
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.pnlSplitter = New System.Windows.Forms.Splitter
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        CType(Me.pnlBrowser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnlManagement_Folders.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlSearch.SuspendLayout()
        Me.DataTrackPanel1.SuspendLayout()
        Me.pnlMidFind.SuspendLayout()
        Me.DataTrackPanel2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.pnlFolders.SuspendLayout()
        Me.pnlMainFolders.SuspendLayout()
        Me.pnlMidFolders.SuspendLayout()
        Me.pnlMainSearch.SuspendLayout()
        Me.pnlMidSearch.SuspendLayout()
        Me.pnlHelpSearch.SuspendLayout()
        Me.pnlTasks.SuspendLayout()
        Me.pnlMidTasks.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBrowser
        '
        Me.pnlBrowser.AllowDrop = True
        Me.pnlBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBrowser.Enabled = True
        Me.pnlBrowser.Location = New System.Drawing.Point(246, 66)
        Me.pnlBrowser.OcxState = CType(resources.GetObject("pnlBrowser.OcxState"), System.Windows.Forms.AxHost.State)
        Me.pnlBrowser.Size = New System.Drawing.Size(400, 471)
        Me.pnlBrowser.TabIndex = 0
        '
        'lstImages24
        '
        Me.lstImages24.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.lstImages24.ImageSize = New System.Drawing.Size(24, 24)
        Me.lstImages24.TransparentColor = System.Drawing.Color.Transparent
        '
        'imageContainer16
        '
        Me.imageContainer16.ImageItems.Add(Me.ImageItem10)
        Me.imageContainer16.ImageItems.Add(Me.ImageItem6)
        '
        'ImageItem10
        '
        Me.ImageItem10.ItemAlternativeImage = Nothing
        Me.ImageItem10.ItemImage = CType(resources.GetObject("ImageItem10.ItemImage"), System.Drawing.Image)
        Me.ImageItem10.ItemUseAlternative = False
        '
        'ImageItem6
        '
        Me.ImageItem6.ItemAlternativeImage = Nothing
        Me.ImageItem6.ItemImage = CType(resources.GetObject("ImageItem6.ItemImage"), System.Drawing.Image)
        Me.ImageItem6.ItemUseAlternative = False
        '
        'lstImages16
        '
        Me.lstImages16.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.lstImages16.ImageSize = New System.Drawing.Size(16, 16)
        Me.lstImages16.TransparentColor = System.Drawing.Color.Transparent
        '
        'imageContainer24
        '
        Me.imageContainer24.ImageItems.Add(Me.ImageItem2)
        Me.imageContainer24.ImageItems.Add(Me.ImageItem3)
        Me.imageContainer24.ImageItems.Add(Me.ImageItem4)
        Me.imageContainer24.ImageItems.Add(Me.ImageItem5)
        Me.imageContainer24.ImageItems.Add(Me.ImageItem8)
        Me.imageContainer24.ImageItems.Add(Me.ImageItem9)
        '
        'ImageItem2
        '
        Me.ImageItem2.ItemAlternativeImage = Nothing
        Me.ImageItem2.ItemImage = CType(resources.GetObject("ImageItem2.ItemImage"), System.Drawing.Image)
        Me.ImageItem2.ItemUseAlternative = False
        '
        'ImageItem3
        '
        Me.ImageItem3.ItemAlternativeImage = Nothing
        Me.ImageItem3.ItemImage = CType(resources.GetObject("ImageItem3.ItemImage"), System.Drawing.Image)
        Me.ImageItem3.ItemUseAlternative = False
        '
        'ImageItem4
        '
        Me.ImageItem4.ItemAlternativeImage = Nothing
        Me.ImageItem4.ItemImage = CType(resources.GetObject("ImageItem4.ItemImage"), System.Drawing.Image)
        Me.ImageItem4.ItemUseAlternative = False
        '
        'ImageItem5
        '
        Me.ImageItem5.ItemAlternativeImage = Nothing
        Me.ImageItem5.ItemImage = CType(resources.GetObject("ImageItem5.ItemImage"), System.Drawing.Image)
        Me.ImageItem5.ItemUseAlternative = False
        '
        'ImageItem8
        '
        Me.ImageItem8.ItemAlternativeImage = Nothing
        Me.ImageItem8.ItemImage = CType(resources.GetObject("ImageItem8.ItemImage"), System.Drawing.Image)
        Me.ImageItem8.ItemUseAlternative = False
        '
        'ImageItem9
        '
        Me.ImageItem9.ItemAlternativeImage = Nothing
        Me.ImageItem9.ItemImage = CType(resources.GetObject("ImageItem9.ItemImage"), System.Drawing.Image)
        Me.ImageItem9.ItemUseAlternative = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pnlManagement_Folders)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 66)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(246, 471)
        Me.Panel1.TabIndex = 82
        '
        'pnlManagement_Folders
        '
        Me.pnlManagement_Folders.Controls.Add(Me.Panel2)
        Me.pnlManagement_Folders.Controls.Add(Me.pnlTasks)
        Me.pnlManagement_Folders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlManagement_Folders.DockPadding.All = 8
        Me.pnlManagement_Folders.Location = New System.Drawing.Point(0, 0)
        Me.pnlManagement_Folders.Name = "pnlManagement_Folders"
        Me.pnlManagement_Folders.Size = New System.Drawing.Size(246, 471)
        Me.pnlManagement_Folders.TabIndex = 352
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.pnlSearch)
        Me.Panel2.Controls.Add(Me.pnlFolders)
        Me.Panel2.Location = New System.Drawing.Point(0, 141)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(246, 329)
        Me.Panel2.TabIndex = 340
        '
        'pnlSearch
        '
        Me.pnlSearch.Controls.Add(Me.DataTrackPanel1)
        Me.pnlSearch.Controls.Add(Me.DataTrackPanel2)
        Me.pnlSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSearch.Location = New System.Drawing.Point(0, 148)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(246, 148)
        Me.pnlSearch.TabIndex = 339
        '
        'DataTrackPanel1
        '
        Me.DataTrackPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataTrackPanel1.AutoPaintBorder = True
        Me.DataTrackPanel1.BackColor = System.Drawing.SystemColors.HighlightText
        Me.DataTrackPanel1.Controls.Add(Me.pnlMidFind)
        Me.DataTrackPanel1.Controls.Add(Me.CtrlPanelHeader2)
        Me.DataTrackPanel1.DockPadding.All = 1
        Me.DataTrackPanel1.Location = New System.Drawing.Point(8, 8)
        Me.DataTrackPanel1.MaximumSize = 262
        Me.DataTrackPanel1.MinimizationMode = FenraNor.TheMinimizationMode.Manipulated
        Me.DataTrackPanel1.MinimumSize = 32
        Me.DataTrackPanel1.Name = "DataTrackPanel1"
        Me.DataTrackPanel1.Size = New System.Drawing.Size(230, 127)
        Me.DataTrackPanel1.TabIndex = 336
        '
        'pnlMidFind
        '
        Me.pnlMidFind.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlMidFind.BackColor = System.Drawing.Color.White
        Me.pnlMidFind.Controls.Add(Me.btnSearch)
        Me.pnlMidFind.Controls.Add(Me.txtSearch)
        Me.pnlMidFind.Controls.Add(Me.Label2)
        Me.pnlMidFind.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidFind.Name = "pnlMidFind"
        Me.pnlMidFind.Size = New System.Drawing.Size(228, 94)
        Me.pnlMidFind.TabIndex = 0
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(145, 62)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.TabIndex = 317
        Me.btnSearch.Text = "&Search"
        '
        'txtSearch
        '
        Me.txtSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearch.Location = New System.Drawing.Point(9, 32)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(211, 20)
        Me.txtSearch.TabIndex = 316
        Me.txtSearch.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(207, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Enter word or phrase to search for:"
        '
        'CtrlPanelHeader2
        '
        Me.CtrlPanelHeader2.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader2.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtrlPanelHeader2.DockPadding.Left = 10
        Me.CtrlPanelHeader2.Inverted = False
        Me.CtrlPanelHeader2.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader2.Name = "CtrlPanelHeader2"
        Me.CtrlPanelHeader2.ShowCloseBox = False
        Me.CtrlPanelHeader2.Size = New System.Drawing.Size(228, 30)
        Me.CtrlPanelHeader2.TabIndex = 1
        Me.CtrlPanelHeader2.Title = "Search"
        '
        'DataTrackPanel2
        '
        Me.DataTrackPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataTrackPanel2.AutoPaintBorder = True
        Me.DataTrackPanel2.BackColor = System.Drawing.SystemColors.HighlightText
        Me.DataTrackPanel2.Controls.Add(Me.Panel6)
        Me.DataTrackPanel2.Controls.Add(Me.CtrlPanelHeader3)
        Me.DataTrackPanel2.DockPadding.All = 1
        Me.DataTrackPanel2.Location = New System.Drawing.Point(8, 8)
        Me.DataTrackPanel2.MaximumSize = 262
        Me.DataTrackPanel2.MinimizationMode = FenraNor.TheMinimizationMode.Manipulated
        Me.DataTrackPanel2.MinimumSize = 32
        Me.DataTrackPanel2.Name = "DataTrackPanel2"
        Me.DataTrackPanel2.Size = New System.Drawing.Size(230, 127)
        Me.DataTrackPanel2.TabIndex = 337
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Location = New System.Drawing.Point(1, 32)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(228, 94)
        Me.Panel6.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.CtrlTextSeparator2)
        Me.Panel7.Controls.Add(Me.Button1)
        Me.Panel7.Controls.Add(Me.TextBox1)
        Me.Panel7.Controls.Add(Me.Label1)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(228, 94)
        Me.Panel7.TabIndex = 83
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(11, 7)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Help Center Search"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(210, 16)
        Me.CtrlTextSeparator2.TabIndex = 239
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(141, 83)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(74, 23)
        Me.Button1.TabIndex = 238
        Me.Button1.Text = "&Search"
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(11, 55)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(204, 21)
        Me.TextBox1.TabIndex = 237
        Me.TextBox1.Text = ""
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(11, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(204, 20)
        Me.Label1.TabIndex = 236
        Me.Label1.Text = "Word or phrase to search for:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CtrlPanelHeader3
        '
        Me.CtrlPanelHeader3.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader3.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtrlPanelHeader3.DockPadding.Left = 10
        Me.CtrlPanelHeader3.Inverted = False
        Me.CtrlPanelHeader3.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader3.Name = "CtrlPanelHeader3"
        Me.CtrlPanelHeader3.ShowCloseBox = True
        Me.CtrlPanelHeader3.Size = New System.Drawing.Size(228, 30)
        Me.CtrlPanelHeader3.TabIndex = 1
        Me.CtrlPanelHeader3.Title = "Search"
        '
        'pnlFolders
        '
        Me.pnlFolders.Controls.Add(Me.pnlMainFolders)
        Me.pnlFolders.Controls.Add(Me.pnlMainSearch)
        Me.pnlFolders.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFolders.Location = New System.Drawing.Point(0, 0)
        Me.pnlFolders.Name = "pnlFolders"
        Me.pnlFolders.Size = New System.Drawing.Size(246, 148)
        Me.pnlFolders.TabIndex = 338
        '
        'pnlMainFolders
        '
        Me.pnlMainFolders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlMainFolders.AutoPaintBorder = True
        Me.pnlMainFolders.BackColor = System.Drawing.SystemColors.HighlightText
        Me.pnlMainFolders.Controls.Add(Me.pnlMidFolders)
        Me.pnlMainFolders.Controls.Add(Me.ctrlFolders)
        Me.pnlMainFolders.DockPadding.All = 1
        Me.pnlMainFolders.Location = New System.Drawing.Point(8, 8)
        Me.pnlMainFolders.MaximumSize = 262
        Me.pnlMainFolders.MinimizationMode = FenraNor.TheMinimizationMode.Manipulated
        Me.pnlMainFolders.MinimumSize = 32
        Me.pnlMainFolders.Name = "pnlMainFolders"
        Me.pnlMainFolders.Size = New System.Drawing.Size(230, 131)
        Me.pnlMainFolders.TabIndex = 336
        '
        'pnlMidFolders
        '
        Me.pnlMidFolders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlMidFolders.BackColor = System.Drawing.Color.White
        Me.pnlMidFolders.Controls.Add(Me.lstContents)
        Me.pnlMidFolders.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidFolders.Name = "pnlMidFolders"
        Me.pnlMidFolders.Size = New System.Drawing.Size(228, 98)
        Me.pnlMidFolders.TabIndex = 0
        '
        'lstContents
        '
        Me.lstContents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstContents.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lstContents.HideSelection = False
        Me.lstContents.ImageList = Me.lstImages16
        Me.lstContents.ItemHeight = 18
        Me.lstContents.Location = New System.Drawing.Point(9, 8)
        Me.lstContents.Name = "lstContents"
        Me.lstContents.Size = New System.Drawing.Size(211, 82)
        Me.lstContents.TabIndex = 1
        '
        'ctrlFolders
        '
        Me.ctrlFolders.BackColor = System.Drawing.Color.White
        Me.ctrlFolders.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlFolders.DockPadding.Left = 10
        Me.ctrlFolders.Inverted = False
        Me.ctrlFolders.Location = New System.Drawing.Point(1, 1)
        Me.ctrlFolders.Name = "ctrlFolders"
        Me.ctrlFolders.ShowCloseBox = False
        Me.ctrlFolders.Size = New System.Drawing.Size(228, 30)
        Me.ctrlFolders.TabIndex = 1
        Me.ctrlFolders.Title = "Contents"
        '
        'pnlMainSearch
        '
        Me.pnlMainSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlMainSearch.AutoPaintBorder = True
        Me.pnlMainSearch.BackColor = System.Drawing.SystemColors.HighlightText
        Me.pnlMainSearch.Controls.Add(Me.pnlMidSearch)
        Me.pnlMainSearch.Controls.Add(Me.CtrlPanelHeader1)
        Me.pnlMainSearch.DockPadding.All = 1
        Me.pnlMainSearch.Location = New System.Drawing.Point(8, 8)
        Me.pnlMainSearch.MaximumSize = 262
        Me.pnlMainSearch.MinimizationMode = FenraNor.TheMinimizationMode.Manipulated
        Me.pnlMainSearch.MinimumSize = 32
        Me.pnlMainSearch.Name = "pnlMainSearch"
        Me.pnlMainSearch.Size = New System.Drawing.Size(230, 131)
        Me.pnlMainSearch.TabIndex = 337
        '
        'pnlMidSearch
        '
        Me.pnlMidSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlMidSearch.BackColor = System.Drawing.Color.White
        Me.pnlMidSearch.Controls.Add(Me.pnlHelpSearch)
        Me.pnlMidSearch.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidSearch.Name = "pnlMidSearch"
        Me.pnlMidSearch.Size = New System.Drawing.Size(228, 98)
        Me.pnlMidSearch.TabIndex = 0
        '
        'pnlHelpSearch
        '
        Me.pnlHelpSearch.Controls.Add(Me.CtrlTextSeparator1)
        Me.pnlHelpSearch.Controls.Add(Me.btnPerformSearch)
        Me.pnlHelpSearch.Controls.Add(Me.txtWoCriteria)
        Me.pnlHelpSearch.Controls.Add(Me.Label15)
        Me.pnlHelpSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlHelpSearch.Location = New System.Drawing.Point(0, 0)
        Me.pnlHelpSearch.Name = "pnlHelpSearch"
        Me.pnlHelpSearch.Size = New System.Drawing.Size(228, 98)
        Me.pnlHelpSearch.TabIndex = 83
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(11, 7)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "Help Center Search"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(210, 16)
        Me.CtrlTextSeparator1.TabIndex = 239
        '
        'btnPerformSearch
        '
        Me.btnPerformSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPerformSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPerformSearch.Location = New System.Drawing.Point(141, 83)
        Me.btnPerformSearch.Name = "btnPerformSearch"
        Me.btnPerformSearch.Size = New System.Drawing.Size(74, 23)
        Me.btnPerformSearch.TabIndex = 238
        Me.btnPerformSearch.Text = "&Search"
        '
        'txtWoCriteria
        '
        Me.txtWoCriteria.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWoCriteria.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWoCriteria.Location = New System.Drawing.Point(11, 55)
        Me.txtWoCriteria.Name = "txtWoCriteria"
        Me.txtWoCriteria.Size = New System.Drawing.Size(204, 21)
        Me.txtWoCriteria.TabIndex = 237
        Me.txtWoCriteria.Text = ""
        '
        'Label15
        '
        Me.Label15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(11, 29)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(204, 20)
        Me.Label15.TabIndex = 236
        Me.Label15.Text = "Word or phrase to search for:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CtrlPanelHeader1
        '
        Me.CtrlPanelHeader1.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtrlPanelHeader1.DockPadding.Left = 10
        Me.CtrlPanelHeader1.Inverted = False
        Me.CtrlPanelHeader1.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader1.Name = "CtrlPanelHeader1"
        Me.CtrlPanelHeader1.ShowCloseBox = True
        Me.CtrlPanelHeader1.Size = New System.Drawing.Size(228, 30)
        Me.CtrlPanelHeader1.TabIndex = 1
        Me.CtrlPanelHeader1.Title = "Search"
        '
        'pnlTasks
        '
        Me.pnlTasks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTasks.AutoPaintBorder = True
        Me.pnlTasks.BackColor = System.Drawing.SystemColors.HighlightText
        Me.pnlTasks.Controls.Add(Me.pnlMidTasks)
        Me.pnlTasks.Controls.Add(Me.cltrHeaderUserTasks)
        Me.pnlTasks.DockPadding.All = 1
        Me.pnlTasks.Location = New System.Drawing.Point(8, 8)
        Me.pnlTasks.MaximumSize = 200
        Me.pnlTasks.MinimizationMode = FenraNor.TheMinimizationMode.Manipulated
        Me.pnlTasks.MinimumSize = 32
        Me.pnlTasks.Name = "pnlTasks"
        Me.pnlTasks.Size = New System.Drawing.Size(230, 133)
        Me.pnlTasks.TabIndex = 339
        '
        'pnlMidTasks
        '
        Me.pnlMidTasks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlMidTasks.BackColor = System.Drawing.Color.White
        Me.pnlMidTasks.Controls.Add(Me.btnRefresh)
        Me.pnlMidTasks.Controls.Add(Me.btnEditor)
        Me.pnlMidTasks.Controls.Add(Me.btnForward)
        Me.pnlMidTasks.Controls.Add(Me.btnBack)
        Me.pnlMidTasks.Controls.Add(Me.CtrlSeparator_Standard2)
        Me.pnlMidTasks.Controls.Add(Me.lstHelpCenter)
        Me.pnlMidTasks.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidTasks.Name = "pnlMidTasks"
        Me.pnlMidTasks.Size = New System.Drawing.Size(228, 100)
        Me.pnlMidTasks.TabIndex = 0
        '
        'btnRefresh
        '
        Me.btnRefresh.ActiveLinkColor = System.Drawing.SystemColors.WindowText
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.btnRefresh.LinkColor = System.Drawing.SystemColors.WindowText
        Me.btnRefresh.Location = New System.Drawing.Point(147, 43)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(89, 26)
        Me.btnRefresh.TabIndex = 6
        Me.btnRefresh.TabStop = True
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnEditor (opens the Help Creator)
        '
        Me.btnEditor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditor.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.btnEditor.LinkColor = System.Drawing.SystemColors.WindowText
        Me.btnEditor.Location = New System.Drawing.Point(8, 71)
        Me.btnEditor.Name = "btnEditor"
        Me.btnEditor.Size = New System.Drawing.Size(150, 22)
        Me.btnEditor.TabIndex = 7
        Me.btnEditor.Text = "Help Creator"
        Me.btnEditor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnForward
        '
        Me.btnForward.ActiveLinkColor = System.Drawing.SystemColors.WindowText
        Me.btnForward.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnForward.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnForward.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnForward.Image = CType(resources.GetObject("btnForward.Image"), System.Drawing.Image)
        Me.btnForward.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnForward.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.btnForward.LinkColor = System.Drawing.SystemColors.WindowText
        Me.btnForward.Location = New System.Drawing.Point(68, 43)
        Me.btnForward.Name = "btnForward"
        Me.btnForward.Size = New System.Drawing.Size(93, 26)
        Me.btnForward.TabIndex = 5
        Me.btnForward.TabStop = True
        Me.btnForward.Text = "Forward"
        Me.btnForward.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBack
        '
        Me.btnBack.ActiveLinkColor = System.Drawing.SystemColors.WindowText
        Me.btnBack.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBack.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnBack.Image = CType(resources.GetObject("btnBack.Image"), System.Drawing.Image)
        Me.btnBack.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBack.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.btnBack.LinkColor = System.Drawing.SystemColors.WindowText
        Me.btnBack.Location = New System.Drawing.Point(8, 43)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(70, 26)
        Me.btnBack.TabIndex = 4
        Me.btnBack.TabStop = True
        Me.btnBack.Text = "Back"
        Me.btnBack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CtrlSeparator_Standard2
        '
        Me.CtrlSeparator_Standard2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator_Standard2.BackColor = System.Drawing.Color.White
        Me.CtrlSeparator_Standard2.Location = New System.Drawing.Point(2, 33)
        Me.CtrlSeparator_Standard2.Name = "CtrlSeparator_Standard2"
        Me.CtrlSeparator_Standard2.Size = New System.Drawing.Size(219, 14)
        Me.CtrlSeparator_Standard2.TabIndex = 3
        '
        'lstHelpCenter
        '
        Me.lstHelpCenter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstHelpCenter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstHelpCenter.Items.AddRange(New Object() {"View Contents", "Search Help Center"})
        Me.lstHelpCenter.Location = New System.Drawing.Point(9, 8)
        Me.lstHelpCenter.Name = "lstHelpCenter"
        Me.lstHelpCenter.Size = New System.Drawing.Size(211, 21)
        Me.lstHelpCenter.TabIndex = 0
        '
        'cltrHeaderUserTasks
        '
        Me.cltrHeaderUserTasks.BackColor = System.Drawing.Color.White
        Me.cltrHeaderUserTasks.Dock = System.Windows.Forms.DockStyle.Top
        Me.cltrHeaderUserTasks.DockPadding.Left = 10
        Me.cltrHeaderUserTasks.Inverted = False
        Me.cltrHeaderUserTasks.Location = New System.Drawing.Point(1, 1)
        Me.cltrHeaderUserTasks.Name = "cltrHeaderUserTasks"
        Me.cltrHeaderUserTasks.ShowCloseBox = False
        Me.cltrHeaderUserTasks.Size = New System.Drawing.Size(228, 30)
        Me.cltrHeaderUserTasks.TabIndex = 1
        Me.cltrHeaderUserTasks.Title = "Help Center"
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.CtrlSeparator_Standard1)
        Me.pnlTop.Controls.Add(Me.lblDescription)
        Me.pnlTop.Controls.Add(Me.lblTitle)
        Me.pnlTop.Controls.Add(Me.PictureBox1)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(646, 66)
        Me.pnlTop.TabIndex = 85
        '
        'CtrlSeparator_Standard1
        '
        Me.CtrlSeparator_Standard1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator_Standard1.BackColor = System.Drawing.SystemColors.Control
        Me.CtrlSeparator_Standard1.Location = New System.Drawing.Point(-8, 59)
        Me.CtrlSeparator_Standard1.Name = "CtrlSeparator_Standard1"
        Me.CtrlSeparator_Standard1.Size = New System.Drawing.Size(660, 14)
        Me.CtrlSeparator_Standard1.TabIndex = 3
        '
        'lblDescription
        '
        Me.lblDescription.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDescription.ForeColor = System.Drawing.Color.White
        Me.lblDescription.Location = New System.Drawing.Point(66, 34)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(388, 18)
        Me.lblDescription.TabIndex = 1
        Me.lblDescription.Text = "The definitive place to gain knowledge about the FenraNor DataTrack System"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(66, 16)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(285, 13)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "FenraNor DataTrack Help Center"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(9, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'pnlSplitter
        '
        Me.pnlSplitter.Location = New System.Drawing.Point(246, 66)
        Me.pnlSplitter.MinSize = 180
        Me.pnlSplitter.Name = "pnlSplitter"
        Me.pnlSplitter.Size = New System.Drawing.Size(3, 471)
        Me.pnlSplitter.TabIndex = 86
        Me.pnlSplitter.TabStop = False
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 537)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(646, 22)
        Me.StatusBar1.TabIndex = 341
        Me.StatusBar1.Text = "FenraNor DataTrack Help Center"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(646, 559)
        Me.Controls.Add(Me.pnlSplitter)
        Me.Controls.Add(Me.pnlBrowser)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.StatusBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "FenraNor DataTrack Help Center"
        CType(Me.pnlBrowser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.pnlManagement_Folders.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlSearch.ResumeLayout(False)
        Me.DataTrackPanel1.ResumeLayout(False)
        Me.pnlMidFind.ResumeLayout(False)
        Me.DataTrackPanel2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.pnlFolders.ResumeLayout(False)
        Me.pnlMainFolders.ResumeLayout(False)
        Me.pnlMidFolders.ResumeLayout(False)
        Me.pnlMainSearch.ResumeLayout(False)
        Me.pnlMidSearch.ResumeLayout(False)
        Me.pnlHelpSearch.ResumeLayout(False)
        Me.pnlTasks.ResumeLayout(False)
        Me.pnlMidTasks.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
