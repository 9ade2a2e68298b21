Partial Public Class pnlSecurity
    Inherits System.Windows.Forms.UserControl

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents DataTrackPanel1 As FenraNor.DataTrackPanel
    Friend WithEvents CtrlLinkLabel3 As FenraNor.ctrlLinkLabel
    Friend WithEvents CtrlSeparator1 As FenraNor.ctrlSeparator
    Friend WithEvents CtrlPanelHeader1 As FenraNor.ctrlPanelHeader
    Friend WithEvents DataTrackPanel2 As FenraNor.DataTrackPanel
    Friend WithEvents CtrlLinkLabel2 As FenraNor.ctrlLinkLabel
    Friend WithEvents CtrlSeparator2 As FenraNor.ctrlSeparator
    Friend WithEvents CtrlPanelHeader2 As FenraNor.ctrlPanelHeader
    Friend WithEvents DataTrackPanel3 As FenraNor.DataTrackPanel
    Friend WithEvents CtrlLinkLabel4 As FenraNor.ctrlLinkLabel
    Friend WithEvents CtrlSeparator4 As FenraNor.ctrlSeparator
    Friend WithEvents CtrlPanelHeader3 As FenraNor.ctrlPanelHeader
    Friend WithEvents pnlWorkOrder As System.Windows.Forms.Panel
    Friend WithEvents pnlArchives As System.Windows.Forms.Panel
    Friend WithEvents pnlUsers As System.Windows.Forms.Panel
    Friend WithEvents lblStatus_WorkOrder As System.Windows.Forms.Label
    Friend WithEvents lblStatus_Archive As System.Windows.Forms.Label
    Friend WithEvents lblStatus_Users As System.Windows.Forms.Label
    Friend WithEvents imgWarning2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgWarning3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgWarning4 As System.Windows.Forms.PictureBox
    Friend WithEvents imgOk As System.Windows.Forms.PictureBox
    Friend WithEvents imgSecurity As System.Windows.Forms.PictureBox
    Friend WithEvents DataTrackPanel4 As FenraNor.DataTrackPanel
    Friend WithEvents CtrlPanelHeader4 As FenraNor.ctrlPanelHeader
    Friend WithEvents lblFolderSecurityProperties2 As FenraNor.ctrlLinkLabel
    Friend WithEvents CtrlTextSeparator3 As FenraNor.ctrlTextSeparator
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CtrlSeparator5 As FenraNor.ctrlSeparator
    Friend WithEvents pnlStandard As System.Windows.Forms.Panel
    Friend WithEvents lblStatus_Standard As System.Windows.Forms.Label
    Friend WithEvents imgStandard As System.Windows.Forms.PictureBox
    Friend WithEvents lblFolderPermissions As System.Windows.Forms.Label
    Friend WithEvents pnlMid1 As System.Windows.Forms.Panel
    Friend WithEvents pnlMid2 As System.Windows.Forms.Panel
    Friend WithEvents pnlMid3 As System.Windows.Forms.Panel
    Friend WithEvents pnlMid4 As System.Windows.Forms.Panel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(pnlSecurity))
        Me.pnlWorkOrder = New System.Windows.Forms.Panel
        Me.DataTrackPanel1 = New FenraNor.DataTrackPanel
        Me.pnlMid1 = New System.Windows.Forms.Panel
        Me.CtrlLinkLabel3 = New FenraNor.ctrlLinkLabel
        Me.CtrlSeparator1 = New FenraNor.ctrlSeparator
        Me.lblStatus_WorkOrder = New System.Windows.Forms.Label
        Me.imgWarning2 = New System.Windows.Forms.PictureBox
        Me.CtrlPanelHeader1 = New FenraNor.ctrlPanelHeader
        Me.pnlArchives = New System.Windows.Forms.Panel
        Me.DataTrackPanel2 = New FenraNor.DataTrackPanel
        Me.pnlMid2 = New System.Windows.Forms.Panel
        Me.CtrlLinkLabel2 = New FenraNor.ctrlLinkLabel
        Me.CtrlSeparator2 = New FenraNor.ctrlSeparator
        Me.lblStatus_Archive = New System.Windows.Forms.Label
        Me.imgWarning3 = New System.Windows.Forms.PictureBox
        Me.CtrlPanelHeader2 = New FenraNor.ctrlPanelHeader
        Me.pnlUsers = New System.Windows.Forms.Panel
        Me.DataTrackPanel3 = New FenraNor.DataTrackPanel
        Me.pnlMid3 = New System.Windows.Forms.Panel
        Me.CtrlLinkLabel4 = New FenraNor.ctrlLinkLabel
        Me.CtrlSeparator4 = New FenraNor.ctrlSeparator
        Me.lblStatus_Users = New System.Windows.Forms.Label
        Me.imgWarning4 = New System.Windows.Forms.PictureBox
        Me.CtrlPanelHeader3 = New FenraNor.ctrlPanelHeader
        Me.imgOk = New System.Windows.Forms.PictureBox
        Me.imgSecurity = New System.Windows.Forms.PictureBox
        Me.pnlStandard = New System.Windows.Forms.Panel
        Me.DataTrackPanel4 = New FenraNor.DataTrackPanel
        Me.pnlMid4 = New System.Windows.Forms.Panel
        Me.CtrlSeparator5 = New FenraNor.ctrlSeparator
        Me.CtrlTextSeparator3 = New FenraNor.ctrlTextSeparator
        Me.lblFolderSecurityProperties2 = New FenraNor.ctrlLinkLabel
        Me.lblStatus_Standard = New System.Windows.Forms.Label
        Me.imgStandard = New System.Windows.Forms.PictureBox
        Me.lblFolderPermissions = New System.Windows.Forms.Label
        Me.CtrlPanelHeader4 = New FenraNor.ctrlPanelHeader
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnlWorkOrder.SuspendLayout()
        Me.DataTrackPanel1.SuspendLayout()
        Me.pnlMid1.SuspendLayout()
        Me.pnlArchives.SuspendLayout()
        Me.DataTrackPanel2.SuspendLayout()
        Me.pnlMid2.SuspendLayout()
        Me.pnlUsers.SuspendLayout()
        Me.DataTrackPanel3.SuspendLayout()
        Me.pnlMid3.SuspendLayout()
        Me.pnlStandard.SuspendLayout()
        Me.DataTrackPanel4.SuspendLayout()
        Me.pnlMid4.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlWorkOrder
        '
        Me.pnlWorkOrder.Controls.Add(Me.DataTrackPanel1)
        Me.pnlWorkOrder.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlWorkOrder.Location = New System.Drawing.Point(0, 0)
        Me.pnlWorkOrder.Name = "pnlWorkOrder"
        Me.pnlWorkOrder.Size = New System.Drawing.Size(205, 160)
        Me.pnlWorkOrder.TabIndex = 1
        '
        'DataTrackPanel1
        '
        Me.DataTrackPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataTrackPanel1.AutoPaintBorder = True
        Me.DataTrackPanel1.BackColor = System.Drawing.SystemColors.HighlightText
        Me.DataTrackPanel1.Controls.Add(Me.pnlMid1)
        Me.DataTrackPanel1.Controls.Add(Me.CtrlPanelHeader1)
        Me.DataTrackPanel1.DockPadding.All = 1
        Me.DataTrackPanel1.Location = New System.Drawing.Point(8, 10)
        Me.DataTrackPanel1.MaximumSize = 130
        Me.DataTrackPanel1.MinimizationMode = FenraNor.TheMinimizationMode.HiddenVertically
        Me.DataTrackPanel1.MinimumSize = 32
        Me.DataTrackPanel1.Name = "DataTrackPanel1"
        Me.DataTrackPanel1.Size = New System.Drawing.Size(190, 137)
        Me.DataTrackPanel1.TabIndex = 341
        '
        'pnlMid1
        '
        Me.pnlMid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMid1.BackColor = System.Drawing.Color.White
        Me.pnlMid1.Controls.Add(Me.CtrlLinkLabel3)
        Me.pnlMid1.Controls.Add(Me.CtrlSeparator1)
        Me.pnlMid1.Controls.Add(Me.lblStatus_WorkOrder)
        Me.pnlMid1.Controls.Add(Me.imgWarning2)
        Me.pnlMid1.Location = New System.Drawing.Point(1, 32)
        Me.pnlMid1.Name = "pnlMid1"
        Me.pnlMid1.Size = New System.Drawing.Size(188, 104)
        Me.pnlMid1.TabIndex = 0
        '
        'CtrlLinkLabel3
        '
        Me.CtrlLinkLabel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlLinkLabel3.BackColor = System.Drawing.Color.White
        Me.CtrlLinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtrlLinkLabel3.LinkImage = CType(resources.GetObject("CtrlLinkLabel3.LinkImage"), System.Drawing.Image)
        Me.CtrlLinkLabel3.LinkText = "View Security Restrictions for this Session"
        Me.CtrlLinkLabel3.Location = New System.Drawing.Point(4, 66)
        Me.CtrlLinkLabel3.Name = "CtrlLinkLabel3"
        Me.CtrlLinkLabel3.Size = New System.Drawing.Size(179, 28)
        Me.CtrlLinkLabel3.TabIndex = 3
        '
        'CtrlSeparator1
        '
        Me.CtrlSeparator1.BackColor = System.Drawing.Color.White
        Me.CtrlSeparator1.Location = New System.Drawing.Point(8, 52)
        Me.CtrlSeparator1.Name = "CtrlSeparator1"
        Me.CtrlSeparator1.Size = New System.Drawing.Size(185, 16)
        Me.CtrlSeparator1.TabIndex = 2
        '
        'lblStatus_WorkOrder
        '
        Me.lblStatus_WorkOrder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus_WorkOrder.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus_WorkOrder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus_WorkOrder.Location = New System.Drawing.Point(35, 10)
        Me.lblStatus_WorkOrder.Name = "lblStatus_WorkOrder"
        Me.lblStatus_WorkOrder.Size = New System.Drawing.Size(151, 43)
        Me.lblStatus_WorkOrder.TabIndex = 1
        Me.lblStatus_WorkOrder.Text = "Restrictions imposed upon this session prevent the modification of some fields."
        '
        'imgWarning2
        '
        Me.imgWarning2.BackColor = System.Drawing.Color.Transparent
        Me.imgWarning2.Image = CType(resources.GetObject("imgWarning2.Image"), System.Drawing.Image)
        Me.imgWarning2.Location = New System.Drawing.Point(13, 14)
        Me.imgWarning2.Name = "imgWarning2"
        Me.imgWarning2.Size = New System.Drawing.Size(16, 16)
        Me.imgWarning2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgWarning2.TabIndex = 0
        Me.imgWarning2.TabStop = False
        '
        'CtrlPanelHeader1
        '
        Me.CtrlPanelHeader1.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtrlPanelHeader1.DockPadding.Left = 10
        Me.CtrlPanelHeader1.Inverted = False
        Me.CtrlPanelHeader1.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader1.Name = "CtrlPanelHeader1"
        Me.CtrlPanelHeader1.ShowCloseBox = False
        Me.CtrlPanelHeader1.Size = New System.Drawing.Size(188, 30)
        Me.CtrlPanelHeader1.TabIndex = 1
        Me.CtrlPanelHeader1.Title = "Security"
        '
        'pnlArchives
        '
        Me.pnlArchives.Controls.Add(Me.DataTrackPanel2)
        Me.pnlArchives.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlArchives.Location = New System.Drawing.Point(0, 160)
        Me.pnlArchives.Name = "pnlArchives"
        Me.pnlArchives.Size = New System.Drawing.Size(205, 147)
        Me.pnlArchives.TabIndex = 2
        '
        'DataTrackPanel2
        '
        Me.DataTrackPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataTrackPanel2.AutoPaintBorder = True
        Me.DataTrackPanel2.BackColor = System.Drawing.SystemColors.HighlightText
        Me.DataTrackPanel2.Controls.Add(Me.pnlMid2)
        Me.DataTrackPanel2.Controls.Add(Me.CtrlPanelHeader2)
        Me.DataTrackPanel2.DockPadding.All = 1
        Me.DataTrackPanel2.Location = New System.Drawing.Point(8, 10)
        Me.DataTrackPanel2.MaximumSize = 130
        Me.DataTrackPanel2.MinimizationMode = FenraNor.TheMinimizationMode.HiddenVertically
        Me.DataTrackPanel2.MinimumSize = 32
        Me.DataTrackPanel2.Name = "DataTrackPanel2"
        Me.DataTrackPanel2.Size = New System.Drawing.Size(190, 125)
        Me.DataTrackPanel2.TabIndex = 341
        '
        'pnlMid2
        '
        Me.pnlMid2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMid2.BackColor = System.Drawing.Color.White
        Me.pnlMid2.Controls.Add(Me.CtrlLinkLabel2)
        Me.pnlMid2.Controls.Add(Me.CtrlSeparator2)
        Me.pnlMid2.Controls.Add(Me.lblStatus_Archive)
        Me.pnlMid2.Controls.Add(Me.imgWarning3)
        Me.pnlMid2.Location = New System.Drawing.Point(1, 32)
        Me.pnlMid2.Name = "pnlMid2"
        Me.pnlMid2.Size = New System.Drawing.Size(188, 92)
        Me.pnlMid2.TabIndex = 0
        '
        'CtrlLinkLabel2
        '
        Me.CtrlLinkLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlLinkLabel2.BackColor = System.Drawing.Color.White
        Me.CtrlLinkLabel2.LinkImage = CType(resources.GetObject("CtrlLinkLabel2.LinkImage"), System.Drawing.Image)
        Me.CtrlLinkLabel2.LinkText = "View Security Restrictions for this Session"
        Me.CtrlLinkLabel2.Location = New System.Drawing.Point(4, 55)
        Me.CtrlLinkLabel2.Name = "CtrlLinkLabel2"
        Me.CtrlLinkLabel2.Size = New System.Drawing.Size(179, 28)
        Me.CtrlLinkLabel2.TabIndex = 3
        '
        'CtrlSeparator2
        '
        Me.CtrlSeparator2.BackColor = System.Drawing.Color.White
        Me.CtrlSeparator2.Location = New System.Drawing.Point(8, 41)
        Me.CtrlSeparator2.Name = "CtrlSeparator2"
        Me.CtrlSeparator2.Size = New System.Drawing.Size(185, 16)
        Me.CtrlSeparator2.TabIndex = 2
        '
        'lblStatus_Archive
        '
        Me.lblStatus_Archive.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus_Archive.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus_Archive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus_Archive.Location = New System.Drawing.Point(35, 10)
        Me.lblStatus_Archive.Name = "lblStatus_Archive"
        Me.lblStatus_Archive.Size = New System.Drawing.Size(151, 31)
        Me.lblStatus_Archive.TabIndex = 1
        Me.lblStatus_Archive.Text = "You do not have permission to manage archives."
        '
        'imgWarning3
        '
        Me.imgWarning3.BackColor = System.Drawing.Color.Transparent
        Me.imgWarning3.Image = CType(resources.GetObject("imgWarning3.Image"), System.Drawing.Image)
        Me.imgWarning3.Location = New System.Drawing.Point(13, 14)
        Me.imgWarning3.Name = "imgWarning3"
        Me.imgWarning3.Size = New System.Drawing.Size(16, 16)
        Me.imgWarning3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgWarning3.TabIndex = 0
        Me.imgWarning3.TabStop = False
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
        Me.CtrlPanelHeader2.Size = New System.Drawing.Size(188, 30)
        Me.CtrlPanelHeader2.TabIndex = 1
        Me.CtrlPanelHeader2.Title = "Security"
        '
        'pnlUsers
        '
        Me.pnlUsers.Controls.Add(Me.DataTrackPanel3)
        Me.pnlUsers.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUsers.Location = New System.Drawing.Point(0, 307)
        Me.pnlUsers.Name = "pnlUsers"
        Me.pnlUsers.Size = New System.Drawing.Size(205, 147)
        Me.pnlUsers.TabIndex = 3
        '
        'DataTrackPanel3
        '
        Me.DataTrackPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataTrackPanel3.AutoPaintBorder = True
        Me.DataTrackPanel3.BackColor = System.Drawing.SystemColors.HighlightText
        Me.DataTrackPanel3.Controls.Add(Me.pnlMid3)
        Me.DataTrackPanel3.Controls.Add(Me.CtrlPanelHeader3)
        Me.DataTrackPanel3.DockPadding.All = 1
        Me.DataTrackPanel3.Location = New System.Drawing.Point(8, 10)
        Me.DataTrackPanel3.MaximumSize = 130
        Me.DataTrackPanel3.MinimizationMode = FenraNor.TheMinimizationMode.HiddenVertically
        Me.DataTrackPanel3.MinimumSize = 32
        Me.DataTrackPanel3.Name = "DataTrackPanel3"
        Me.DataTrackPanel3.Size = New System.Drawing.Size(190, 125)
        Me.DataTrackPanel3.TabIndex = 341
        '
        'pnlMid3
        '
        Me.pnlMid3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMid3.BackColor = System.Drawing.Color.White
        Me.pnlMid3.Controls.Add(Me.CtrlLinkLabel4)
        Me.pnlMid3.Controls.Add(Me.CtrlSeparator4)
        Me.pnlMid3.Controls.Add(Me.lblStatus_Users)
        Me.pnlMid3.Controls.Add(Me.imgWarning4)
        Me.pnlMid3.Location = New System.Drawing.Point(1, 32)
        Me.pnlMid3.Name = "pnlMid3"
        Me.pnlMid3.Size = New System.Drawing.Size(188, 92)
        Me.pnlMid3.TabIndex = 0
        '
        'CtrlLinkLabel4
        '
        Me.CtrlLinkLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlLinkLabel4.BackColor = System.Drawing.Color.White
        Me.CtrlLinkLabel4.LinkImage = CType(resources.GetObject("CtrlLinkLabel4.LinkImage"), System.Drawing.Image)
        Me.CtrlLinkLabel4.LinkText = "View Security Restrictions for this Session"
        Me.CtrlLinkLabel4.Location = New System.Drawing.Point(4, 55)
        Me.CtrlLinkLabel4.Name = "CtrlLinkLabel4"
        Me.CtrlLinkLabel4.Size = New System.Drawing.Size(179, 28)
        Me.CtrlLinkLabel4.TabIndex = 3
        '
        'CtrlSeparator4
        '
        Me.CtrlSeparator4.BackColor = System.Drawing.Color.White
        Me.CtrlSeparator4.Location = New System.Drawing.Point(8, 41)
        Me.CtrlSeparator4.Name = "CtrlSeparator4"
        Me.CtrlSeparator4.Size = New System.Drawing.Size(185, 16)
        Me.CtrlSeparator4.TabIndex = 2
        '
        'lblStatus_Users
        '
        Me.lblStatus_Users.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus_Users.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus_Users.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus_Users.Location = New System.Drawing.Point(35, 10)
        Me.lblStatus_Users.Name = "lblStatus_Users"
        Me.lblStatus_Users.Size = New System.Drawing.Size(151, 31)
        Me.lblStatus_Users.TabIndex = 1
        Me.lblStatus_Users.Text = "You do not have permission to manage users."
        '
        'imgWarning4
        '
        Me.imgWarning4.BackColor = System.Drawing.Color.Transparent
        Me.imgWarning4.Image = CType(resources.GetObject("imgWarning4.Image"), System.Drawing.Image)
        Me.imgWarning4.Location = New System.Drawing.Point(13, 14)
        Me.imgWarning4.Name = "imgWarning4"
        Me.imgWarning4.Size = New System.Drawing.Size(16, 16)
        Me.imgWarning4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgWarning4.TabIndex = 0
        Me.imgWarning4.TabStop = False
        '
        'CtrlPanelHeader3
        '
        Me.CtrlPanelHeader3.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader3.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtrlPanelHeader3.DockPadding.Left = 10
        Me.CtrlPanelHeader3.Inverted = False
        Me.CtrlPanelHeader3.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader3.Name = "CtrlPanelHeader3"
        Me.CtrlPanelHeader3.ShowCloseBox = False
        Me.CtrlPanelHeader3.Size = New System.Drawing.Size(188, 30)
        Me.CtrlPanelHeader3.TabIndex = 1
        Me.CtrlPanelHeader3.Title = "Security"
        '
        'imgOk
        '
        Me.imgOk.BackColor = System.Drawing.Color.Transparent
        Me.imgOk.Image = CType(resources.GetObject("imgOk.Image"), System.Drawing.Image)
        Me.imgOk.Location = New System.Drawing.Point(31, 994)
        Me.imgOk.Name = "imgOk"
        Me.imgOk.Size = New System.Drawing.Size(16, 16)
        Me.imgOk.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgOk.TabIndex = 343
        Me.imgOk.TabStop = False
        Me.imgOk.Visible = False
        '
        'imgSecurity
        '
        Me.imgSecurity.BackColor = System.Drawing.Color.Transparent
        Me.imgSecurity.Image = CType(resources.GetObject("imgSecurity.Image"), System.Drawing.Image)
        Me.imgSecurity.Location = New System.Drawing.Point(9, 994)
        Me.imgSecurity.Name = "imgSecurity"
        Me.imgSecurity.Size = New System.Drawing.Size(16, 16)
        Me.imgSecurity.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgSecurity.TabIndex = 342
        Me.imgSecurity.TabStop = False
        Me.imgSecurity.Visible = False
        '
        'pnlStandard
        '
        Me.pnlStandard.Controls.Add(Me.DataTrackPanel4)
        Me.pnlStandard.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlStandard.Location = New System.Drawing.Point(0, 454)
        Me.pnlStandard.Name = "pnlStandard"
        Me.pnlStandard.Size = New System.Drawing.Size(205, 208)
        Me.pnlStandard.TabIndex = 344
        '
        'DataTrackPanel4
        '
        Me.DataTrackPanel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataTrackPanel4.AutoPaintBorder = True
        Me.DataTrackPanel4.BackColor = System.Drawing.SystemColors.HighlightText
        Me.DataTrackPanel4.Controls.Add(Me.pnlMid4)
        Me.DataTrackPanel4.Controls.Add(Me.CtrlPanelHeader4)
        Me.DataTrackPanel4.DockPadding.All = 1
        Me.DataTrackPanel4.Location = New System.Drawing.Point(8, 10)
        Me.DataTrackPanel4.MaximumSize = 130
        Me.DataTrackPanel4.MinimizationMode = FenraNor.TheMinimizationMode.HiddenVertically
        Me.DataTrackPanel4.MinimumSize = 32
        Me.DataTrackPanel4.Name = "DataTrackPanel4"
        Me.DataTrackPanel4.Size = New System.Drawing.Size(190, 185)
        Me.DataTrackPanel4.TabIndex = 341
        '
        'pnlMid4
        '
        Me.pnlMid4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMid4.BackColor = System.Drawing.Color.White
        Me.pnlMid4.Controls.Add(Me.CtrlSeparator5)
        Me.pnlMid4.Controls.Add(Me.CtrlTextSeparator3)
        Me.pnlMid4.Controls.Add(Me.lblFolderSecurityProperties2)
        Me.pnlMid4.Controls.Add(Me.lblStatus_Standard)
        Me.pnlMid4.Controls.Add(Me.imgStandard)
        Me.pnlMid4.Controls.Add(Me.lblFolderPermissions)
        Me.pnlMid4.Location = New System.Drawing.Point(1, 32)
        Me.pnlMid4.Name = "pnlMid4"
        Me.pnlMid4.Size = New System.Drawing.Size(188, 152)
        Me.pnlMid4.TabIndex = 0
        '
        'CtrlSeparator5
        '
        Me.CtrlSeparator5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator5.BackColor = System.Drawing.Color.White
        Me.CtrlSeparator5.Location = New System.Drawing.Point(6, 110)
        Me.CtrlSeparator5.Name = "CtrlSeparator5"
        Me.CtrlSeparator5.Size = New System.Drawing.Size(176, 16)
        Me.CtrlSeparator5.TabIndex = 243
        '
        'CtrlTextSeparator3
        '
        Me.CtrlTextSeparator3.Location = New System.Drawing.Point(10, 54)
        Me.CtrlTextSeparator3.Name = "CtrlTextSeparator3"
        Me.CtrlTextSeparator3.SeparatorText = "Folder Permissions"
        Me.CtrlTextSeparator3.Size = New System.Drawing.Size(183, 16)
        Me.CtrlTextSeparator3.TabIndex = 242
        '
        'lblFolderSecurityProperties2
        '
        Me.lblFolderSecurityProperties2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFolderSecurityProperties2.BackColor = System.Drawing.Color.White
        Me.lblFolderSecurityProperties2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderSecurityProperties2.LinkImage = Nothing
        Me.lblFolderSecurityProperties2.LinkText = "View More Information..."
        Me.lblFolderSecurityProperties2.Location = New System.Drawing.Point(21, 127)
        Me.lblFolderSecurityProperties2.Name = "lblFolderSecurityProperties2"
        Me.lblFolderSecurityProperties2.Size = New System.Drawing.Size(171, 16)
        Me.lblFolderSecurityProperties2.TabIndex = 4
        '
        'lblStatus_Standard
        '
        Me.lblStatus_Standard.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus_Standard.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus_Standard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus_Standard.Location = New System.Drawing.Point(35, 7)
        Me.lblStatus_Standard.Name = "lblStatus_Standard"
        Me.lblStatus_Standard.Size = New System.Drawing.Size(151, 45)
        Me.lblStatus_Standard.TabIndex = 1
        Me.lblStatus_Standard.Text = "There are currently no security restrictions imposed upon this session."
        '
        'imgStandard
        '
        Me.imgStandard.BackColor = System.Drawing.Color.Transparent
        Me.imgStandard.Image = CType(resources.GetObject("imgStandard.Image"), System.Drawing.Image)
        Me.imgStandard.Location = New System.Drawing.Point(13, 14)
        Me.imgStandard.Name = "imgStandard"
        Me.imgStandard.Size = New System.Drawing.Size(16, 16)
        Me.imgStandard.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgStandard.TabIndex = 0
        Me.imgStandard.TabStop = False
        '
        'lblFolderPermissions
        '
        Me.lblFolderPermissions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFolderPermissions.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderPermissions.Location = New System.Drawing.Point(13, 73)
        Me.lblFolderPermissions.Name = "lblFolderPermissions"
        Me.lblFolderPermissions.Size = New System.Drawing.Size(167, 39)
        Me.lblFolderPermissions.TabIndex = 244
        Me.lblFolderPermissions.Text = "Rendering Permission Information.  Please standby."
        Me.lblFolderPermissions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CtrlPanelHeader4
        '
        Me.CtrlPanelHeader4.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader4.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtrlPanelHeader4.DockPadding.Left = 10
        Me.CtrlPanelHeader4.Inverted = False
        Me.CtrlPanelHeader4.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader4.Name = "CtrlPanelHeader4"
        Me.CtrlPanelHeader4.ShowCloseBox = False
        Me.CtrlPanelHeader4.Size = New System.Drawing.Size(188, 30)
        Me.CtrlPanelHeader4.TabIndex = 1
        Me.CtrlPanelHeader4.Title = "Security"
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(39, 989)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(176, 17)
        Me.Label1.TabIndex = 243
        Me.Label1.Text = "You have read access to this folder."
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(39, 1031)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(176, 17)
        Me.Label2.TabIndex = 244
        Me.Label2.Text = "You may write to this folder."
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(39, 1070)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(176, 17)
        Me.Label3.TabIndex = 245
        Me.Label3.Text = "You may delete from this folder."
        '
        'pnlSecurity
        '
        Me.Controls.Add(Me.pnlStandard)
        Me.Controls.Add(Me.imgOk)
        Me.Controls.Add(Me.imgSecurity)
        Me.Controls.Add(Me.pnlUsers)
        Me.Controls.Add(Me.pnlArchives)
        Me.Controls.Add(Me.pnlWorkOrder)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Name = "pnlSecurity"
        Me.Size = New System.Drawing.Size(205, 670)
        Me.pnlWorkOrder.ResumeLayout(False)
        Me.DataTrackPanel1.ResumeLayout(False)
        Me.pnlMid1.ResumeLayout(False)
        Me.pnlArchives.ResumeLayout(False)
        Me.DataTrackPanel2.ResumeLayout(False)
        Me.pnlMid2.ResumeLayout(False)
        Me.pnlUsers.ResumeLayout(False)
        Me.DataTrackPanel3.ResumeLayout(False)
        Me.pnlMid3.ResumeLayout(False)
        Me.pnlStandard.ResumeLayout(False)
        Me.DataTrackPanel4.ResumeLayout(False)
        Me.pnlMid4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
