Partial Public Class pnlMain
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(pnlMain))
        Me.pnlFenraNor = New FenraNor.DataTrackPanel()
        Me.pnlMidFenraNor = New System.Windows.Forms.Panel()
        Me.CtrlSeparator2 = New FenraNor.ctrlSeparator()
        Me.lblPrint1 = New FenraNor.ctrlLinkLabel()
        Me.lblWorkOrderProperties = New FenraNor.ctrlLinkLabel()
        Me.lblDeleteWorkOrder = New FenraNor.ctrlLinkLabel()
        Me.lblNewWorkOrder = New FenraNor.ctrlLinkLabel()
        Me.Sep2 = New FenraNor.ctrlSeparator()
        Me.lblOpenWorkOrder = New FenraNor.ctrlLinkLabel()
        Me.ctrlHeaderMain = New FenraNor.ctrlPanelHeader()
        Me.pnlDetails = New FenraNor.DataTrackPanel()
        Me.pnlMidDetails = New System.Windows.Forms.Panel()
        Me.lblHours = New System.Windows.Forms.Label()
        Me.lblCharge = New System.Windows.Forms.Label()
        Me.CtrlSeparator1 = New FenraNor.ctrlSeparator()
        Me.lblDetails = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ctrlHeaderDetails = New FenraNor.ctrlPanelHeader()
        Me.pnlManagement_WorkOrders = New System.Windows.Forms.Panel()
        Me.pnlWarning = New FenraNor.pnlSecurity()
        Me.pnlManagement_Archives = New System.Windows.Forms.Panel()
        Me.pnlFenraNor2 = New FenraNor.DataTrackPanel()
        Me.pnlMidFenraNor2 = New System.Windows.Forms.Panel()
        Me.CtrlSeparator4 = New FenraNor.ctrlSeparator()
        Me.pnlPrint4 = New FenraNor.ctrlLinkLabel()
        Me.lblArchiveNew = New FenraNor.ctrlLinkLabel()
        Me.lblArchiveOpen = New FenraNor.ctrlLinkLabel()
        Me.CtrlPanelHeader1 = New FenraNor.ctrlPanelHeader()
        Me.pnlManagement_RecycleBin = New System.Windows.Forms.Panel()
        Me.pnlFenraNor3 = New FenraNor.DataTrackPanel()
        Me.pnlMidFenraNor3 = New System.Windows.Forms.Panel()
        Me.CtrlSeparator5 = New FenraNor.ctrlSeparator()
        Me.lblPrint3 = New FenraNor.ctrlLinkLabel()
        Me.lblRecycleBinEmpty = New FenraNor.ctrlLinkLabel()
        Me.lblRecycleBinRestore = New FenraNor.ctrlLinkLabel()
        Me.CtrlPanelHeader2 = New FenraNor.ctrlPanelHeader()
        Me.pnlManagement_Users = New System.Windows.Forms.Panel()
        Me.pnlTasks = New FenraNor.DataTrackPanel()
        Me.pnlMidUsers = New System.Windows.Forms.Panel()
        Me.CtrlSeparator6 = New FenraNor.ctrlSeparator()
        Me.lblPrint2 = New FenraNor.ctrlLinkLabel()
        Me.lblUserDelete = New FenraNor.ctrlLinkLabel()
        Me.lblUserEdit = New FenraNor.ctrlLinkLabel()
        Me.lblUserNew = New FenraNor.ctrlLinkLabel()
        Me.cltrHeaderUserTasks = New FenraNor.ctrlPanelHeader()
        Me.pnlManagement_Search = New System.Windows.Forms.Panel()
        Me.pnlMainSearch = New FenraNor.DataTrackPanel()
        Me.pnlMidSearch = New System.Windows.Forms.Panel()
        Me.pnlSearchLink = New System.Windows.Forms.Panel()
        Me.lblSearch = New FenraNor.DataTrackLinkLabel()
        Me.lblClear = New FenraNor.DataTrackLinkLabel()
        Me.pnlFolderBrowse = New FenraNor.ctrlSearchPanel()
        Me.txtDirectory = New System.Windows.Forms.TextBox()
        Me.lblDirectoryDescription = New System.Windows.Forms.Label()
        Me.chkSearchSubFolders = New System.Windows.Forms.CheckBox()
        Me.btnBrowseDirectories = New System.Windows.Forms.Button()
        Me.CtrlSeparator9 = New FenraNor.ctrlSeparator()
        Me.pnlSearchPanel = New FenraNor.pnlSearch()
        Me.ctrlSearch = New FenraNor.ctrlPanelHeader()
        Me.imgDelete = New System.Windows.Forms.PictureBox()
        Me.imgSearch = New System.Windows.Forms.PictureBox()
        Me.pnlManagement_WorkOrderInformation = New System.Windows.Forms.Panel()
        Me.DataTrackPanel6 = New FenraNor.DataTrackPanel()
        Me.pnlMidWorkOrderTasks = New System.Windows.Forms.Panel()
        Me.lblViewJobResolution = New FenraNor.ctrlLinkLabel()
        Me.lblViewItemizedTaskList = New FenraNor.ctrlLinkLabel()
        Me.CtrlPanelHeader6 = New FenraNor.ctrlPanelHeader()
        Me.DataTrackPanel3 = New FenraNor.DataTrackPanel()
        Me.pnlMidApproved = New System.Windows.Forms.Panel()
        Me.chkApproved = New System.Windows.Forms.CheckBox()
        Me.CtrlTextSeparator1 = New FenraNor.ctrlTextSeparator()
        Me.CtrlPanelHeader4 = New FenraNor.ctrlPanelHeader()
        Me.pnlRequesterInformationBack = New FenraNor.DataTrackPanel()
        Me.pnlMidRequester = New System.Windows.Forms.Panel()
        Me.txtDepartment = New System.Windows.Forms.TextBox()
        Me.btnGetRequester = New System.Windows.Forms.Button()
        Me.ctrlTextLocation = New FenraNor.ctrlTextSeparator()
        Me.ctrlTextDept = New FenraNor.ctrlTextSeparator()
        Me.ctrlTextRequester = New FenraNor.ctrlTextSeparator()
        Me.txtRequesterName = New System.Windows.Forms.TextBox()
        Me.txtLocation = New System.Windows.Forms.TextBox()
        Me.CtrlPanelHeader5 = New FenraNor.ctrlPanelHeader()
        Me.DataTrackPanel4 = New FenraNor.DataTrackPanel()
        Me.pnlMidTechnician = New System.Windows.Forms.Panel()
        Me.ctrlTextTechnician = New FenraNor.ctrlTextSeparator()
        Me.txtTechnicianName = New System.Windows.Forms.TextBox()
        Me.btnGetTechnicians = New System.Windows.Forms.Button()
        Me.ctrlHeaderTechnician = New FenraNor.ctrlPanelHeader()
        Me.pnlManagement_Folders = New System.Windows.Forms.Panel()
        Me.DataTrackPanel5 = New FenraNor.DataTrackPanel()
        Me.pnlMidFolders = New System.Windows.Forms.Panel()
        Me.lstFolders = New System.Windows.Forms.TreeView()
        Me.ctrlFolders = New FenraNor.ctrlPanelHeader()
        Me.pnlManagement_UserInformation = New System.Windows.Forms.Panel()
        Me.pnlJobHistoryDetails = New FenraNor.DataTrackPanel()
        Me.pnlMidDetails2 = New System.Windows.Forms.Panel()
        Me.lblJobHistoryHours = New System.Windows.Forms.Label()
        Me.lblJobHistoryCharge = New System.Windows.Forms.Label()
        Me.CtrlSeparator7 = New FenraNor.ctrlSeparator()
        Me.lblJobHistoryDetails = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ctrlJobHistoryDetails = New FenraNor.ctrlPanelHeader()
        Me.DataTrackPanel2 = New FenraNor.DataTrackPanel()
        Me.pnlMidPermissionsRestrictions = New System.Windows.Forms.Panel()
        Me.CtrlSeparator3 = New FenraNor.ctrlSeparator()
        Me.lblViewUserNotes = New FenraNor.ctrlLinkLabel()
        Me.lblViewUserJobHistory = New FenraNor.ctrlLinkLabel()
        Me.lblUserRestrictions = New FenraNor.ctrlLinkLabel()
        Me.CtrlPanelHeader3 = New FenraNor.ctrlPanelHeader()
        Me.DataTrackPanel1 = New FenraNor.DataTrackPanel()
        Me.pnlMidUserInformation = New System.Windows.Forms.Panel()
        Me.chkUserTechnician = New System.Windows.Forms.RadioButton()
        Me.chkUserAdministrator = New System.Windows.Forms.RadioButton()
        Me.chkUserRequester = New System.Windows.Forms.RadioButton()
        Me.CtrlTextSeparator2 = New FenraNor.ctrlTextSeparator()
        Me.ctrlPnlHeaderUserInformation = New FenraNor.ctrlPanelHeader()
        Me.pnlFenraNor.SuspendLayout()
        Me.pnlMidFenraNor.SuspendLayout()
        Me.pnlDetails.SuspendLayout()
        Me.pnlMidDetails.SuspendLayout()
        Me.pnlManagement_WorkOrders.SuspendLayout()
        Me.pnlManagement_Archives.SuspendLayout()
        Me.pnlFenraNor2.SuspendLayout()
        Me.pnlMidFenraNor2.SuspendLayout()
        Me.pnlManagement_RecycleBin.SuspendLayout()
        Me.pnlFenraNor3.SuspendLayout()
        Me.pnlMidFenraNor3.SuspendLayout()
        Me.pnlManagement_Users.SuspendLayout()
        Me.pnlTasks.SuspendLayout()
        Me.pnlMidUsers.SuspendLayout()
        Me.pnlManagement_Search.SuspendLayout()
        Me.pnlMainSearch.SuspendLayout()
        Me.pnlMidSearch.SuspendLayout()
        Me.pnlSearchLink.SuspendLayout()
        Me.pnlFolderBrowse.SuspendLayout()
        Me.pnlManagement_WorkOrderInformation.SuspendLayout()
        Me.DataTrackPanel6.SuspendLayout()
        Me.pnlMidWorkOrderTasks.SuspendLayout()
        Me.DataTrackPanel3.SuspendLayout()
        Me.pnlMidApproved.SuspendLayout()
        Me.pnlRequesterInformationBack.SuspendLayout()
        Me.pnlMidRequester.SuspendLayout()
        Me.DataTrackPanel4.SuspendLayout()
        Me.pnlMidTechnician.SuspendLayout()
        Me.pnlManagement_Folders.SuspendLayout()
        Me.DataTrackPanel5.SuspendLayout()
        Me.pnlMidFolders.SuspendLayout()
        Me.pnlManagement_UserInformation.SuspendLayout()
        Me.pnlJobHistoryDetails.SuspendLayout()
        Me.pnlMidDetails2.SuspendLayout()
        Me.DataTrackPanel2.SuspendLayout()
        Me.pnlMidPermissionsRestrictions.SuspendLayout()
        Me.DataTrackPanel1.SuspendLayout()
        Me.pnlMidUserInformation.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlFenraNor
        '
        Me.pnlFenraNor.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.pnlFenraNor.AutoPaintBorder = True
        Me.pnlFenraNor.BackColor = System.Drawing.Color.FromArgb(CType(85, Byte), CType(130, Byte), CType(210, Byte))
        Me.pnlFenraNor.Controls.Add(Me.pnlMidFenraNor)
        Me.pnlFenraNor.Controls.Add(Me.ctrlHeaderMain)
        Me.pnlFenraNor.DockPadding.All = 1
        Me.pnlFenraNor.Location = New System.Drawing.Point(8, 10)
        Me.pnlFenraNor.MaximumSize = 206
        Me.pnlFenraNor.MinimizationMode = FenraNor.TheMinimizationMode.CompleteMinimize
        Me.pnlFenraNor.MinimumSize = 32
        Me.pnlFenraNor.Name = "pnlFenraNor"
        Me.pnlFenraNor.Size = New System.Drawing.Size(199, 206)
        Me.pnlFenraNor.TabIndex = 335
        '
        'pnlMidFenraNor
        '
        Me.pnlMidFenraNor.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right)
        Me.pnlMidFenraNor.BackColor = System.Drawing.Color.White
        Me.pnlMidFenraNor.Controls.Add(Me.CtrlSeparator2)
        Me.pnlMidFenraNor.Controls.Add(Me.lblPrint1)
        Me.pnlMidFenraNor.Controls.Add(Me.lblWorkOrderProperties)
        Me.pnlMidFenraNor.Controls.Add(Me.lblDeleteWorkOrder)
        Me.pnlMidFenraNor.Controls.Add(Me.lblNewWorkOrder)
        Me.pnlMidFenraNor.Controls.Add(Me.Sep2)
        Me.pnlMidFenraNor.Controls.Add(Me.lblOpenWorkOrder)
        Me.pnlMidFenraNor.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidFenraNor.Name = "pnlMidFenraNor"
        Me.pnlMidFenraNor.Size = New System.Drawing.Size(197, 173)
        Me.pnlMidFenraNor.TabIndex = 0
        '
        'CtrlSeparator2
        '
        Me.CtrlSeparator2.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.CtrlSeparator2.BackColor = System.Drawing.Color.White
        Me.CtrlSeparator2.Location = New System.Drawing.Point(9, 124)
        Me.CtrlSeparator2.Name = "CtrlSeparator2"
        Me.CtrlSeparator2.Size = New System.Drawing.Size(177, 16)
        Me.CtrlSeparator2.TabIndex = 245
        '
        'lblPrint1
        '
        Me.lblPrint1.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblPrint1.BackColor = System.Drawing.Color.White
        Me.lblPrint1.LinkImage = CType(resources.GetObject("lblPrint1.LinkImage"), System.Drawing.Image)
        Me.lblPrint1.LinkText = "Print a Report"
        Me.lblPrint1.Location = New System.Drawing.Point(2, 138)
        Me.lblPrint1.Name = "lblPrint1"
        Me.lblPrint1.Size = New System.Drawing.Size(208, 28)
        Me.lblPrint1.TabIndex = 244
        '
        'lblWorkOrderProperties
        '
        Me.lblWorkOrderProperties.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblWorkOrderProperties.BackColor = System.Drawing.Color.White
        Me.lblWorkOrderProperties.LinkImage = CType(resources.GetObject("lblWorkOrderProperties.LinkImage"), System.Drawing.Image)
        Me.lblWorkOrderProperties.LinkText = "Selected Item(s) Properties"
        Me.lblWorkOrderProperties.Location = New System.Drawing.Point(2, 98)
        Me.lblWorkOrderProperties.Name = "lblWorkOrderProperties"
        Me.lblWorkOrderProperties.Size = New System.Drawing.Size(208, 28)
        Me.lblWorkOrderProperties.TabIndex = 242
        '
        'lblDeleteWorkOrder
        '
        Me.lblDeleteWorkOrder.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblDeleteWorkOrder.BackColor = System.Drawing.Color.White
        Me.lblDeleteWorkOrder.LinkImage = CType(resources.GetObject("lblDeleteWorkOrder.LinkImage"), System.Drawing.Image)
        Me.lblDeleteWorkOrder.LinkText = "Delete Selected Item(s)"
        Me.lblDeleteWorkOrder.Location = New System.Drawing.Point(2, 60)
        Me.lblDeleteWorkOrder.Name = "lblDeleteWorkOrder"
        Me.lblDeleteWorkOrder.Size = New System.Drawing.Size(208, 28)
        Me.lblDeleteWorkOrder.TabIndex = 240
        '
        'lblNewWorkOrder
        '
        Me.lblNewWorkOrder.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblNewWorkOrder.BackColor = System.Drawing.Color.White
        Me.lblNewWorkOrder.LinkImage = CType(resources.GetObject("lblNewWorkOrder.LinkImage"), System.Drawing.Image)
        Me.lblNewWorkOrder.LinkText = "New Work Order"
        Me.lblNewWorkOrder.Location = New System.Drawing.Point(2, 4)
        Me.lblNewWorkOrder.Name = "lblNewWorkOrder"
        Me.lblNewWorkOrder.Size = New System.Drawing.Size(208, 28)
        Me.lblNewWorkOrder.TabIndex = 238
        '
        'Sep2
        '
        Me.Sep2.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.Sep2.BackColor = System.Drawing.Color.White
        Me.Sep2.Location = New System.Drawing.Point(8, 84)
        Me.Sep2.Name = "Sep2"
        Me.Sep2.Size = New System.Drawing.Size(177, 16)
        Me.Sep2.TabIndex = 234
        '
        'lblOpenWorkOrder
        '
        Me.lblOpenWorkOrder.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblOpenWorkOrder.BackColor = System.Drawing.Color.White
        Me.lblOpenWorkOrder.LinkImage = CType(resources.GetObject("lblOpenWorkOrder.LinkImage"), System.Drawing.Image)
        Me.lblOpenWorkOrder.LinkText = "Open Selected Item(s)"
        Me.lblOpenWorkOrder.Location = New System.Drawing.Point(2, 32)
        Me.lblOpenWorkOrder.Name = "lblOpenWorkOrder"
        Me.lblOpenWorkOrder.Size = New System.Drawing.Size(208, 28)
        Me.lblOpenWorkOrder.TabIndex = 239
        '
        'ctrlHeaderMain
        '
        Me.ctrlHeaderMain.BackColor = System.Drawing.Color.White
        Me.ctrlHeaderMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlHeaderMain.DockPadding.Left = 10
        Me.ctrlHeaderMain.Inverted = False
        Me.ctrlHeaderMain.Location = New System.Drawing.Point(1, 1)
        Me.ctrlHeaderMain.Name = "ctrlHeaderMain"
        Me.ctrlHeaderMain.ShowCloseBox = False
        Me.ctrlHeaderMain.Size = New System.Drawing.Size(197, 30)
        Me.ctrlHeaderMain.TabIndex = 1
        Me.ctrlHeaderMain.Title = "Work Order Tasks"
        '
        'pnlDetails
        '
        Me.pnlDetails.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.pnlDetails.AutoPaintBorder = True
        Me.pnlDetails.BackColor = System.Drawing.Color.FromArgb(CType(85, Byte), CType(130, Byte), CType(210, Byte))
        Me.pnlDetails.Controls.Add(Me.pnlMidDetails)
        Me.pnlDetails.Controls.Add(Me.ctrlHeaderDetails)
        Me.pnlDetails.DockPadding.All = 1
        Me.pnlDetails.Location = New System.Drawing.Point(8, 226)
        Me.pnlDetails.MaximumSize = 130
        Me.pnlDetails.MinimizationMode = FenraNor.TheMinimizationMode.CompleteMinimize
        Me.pnlDetails.MinimumSize = 32
        Me.pnlDetails.Name = "pnlDetails"
        Me.pnlDetails.Size = New System.Drawing.Size(199, 130)
        Me.pnlDetails.TabIndex = 343
        '
        'pnlMidDetails
        '
        Me.pnlMidDetails.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right)
        Me.pnlMidDetails.BackColor = System.Drawing.Color.White
        Me.pnlMidDetails.Controls.Add(Me.lblHours)
        Me.pnlMidDetails.Controls.Add(Me.lblCharge)
        Me.pnlMidDetails.Controls.Add(Me.CtrlSeparator1)
        Me.pnlMidDetails.Controls.Add(Me.lblDetails)
        Me.pnlMidDetails.Controls.Add(Me.Label2)
        Me.pnlMidDetails.Controls.Add(Me.Label1)
        Me.pnlMidDetails.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidDetails.Name = "pnlMidDetails"
        Me.pnlMidDetails.Size = New System.Drawing.Size(197, 97)
        Me.pnlMidDetails.TabIndex = 0
        '
        'lblHours
        '
        Me.lblHours.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblHours.Location = New System.Drawing.Point(86, 33)
        Me.lblHours.Name = "lblHours"
        Me.lblHours.Size = New System.Drawing.Size(104, 20)
        Me.lblHours.TabIndex = 251
        Me.lblHours.Text = "0.0 hr(s)"
        Me.lblHours.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCharge
        '
        Me.lblCharge.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblCharge.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCharge.Location = New System.Drawing.Point(86, 7)
        Me.lblCharge.Name = "lblCharge"
        Me.lblCharge.Size = New System.Drawing.Size(104, 20)
        Me.lblCharge.TabIndex = 250
        Me.lblCharge.Text = "$0.00"
        Me.lblCharge.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CtrlSeparator1
        '
        Me.CtrlSeparator1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.CtrlSeparator1.BackColor = System.Drawing.Color.White
        Me.CtrlSeparator1.Location = New System.Drawing.Point(8, 55)
        Me.CtrlSeparator1.Name = "CtrlSeparator1"
        Me.CtrlSeparator1.Size = New System.Drawing.Size(177, 16)
        Me.CtrlSeparator1.TabIndex = 249
        '
        'lblDetails
        '
        Me.lblDetails.Location = New System.Drawing.Point(10, 70)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.Size = New System.Drawing.Size(182, 20)
        Me.lblDetails.TabIndex = 239
        Me.lblDetails.Text = "0 Work Order(s)"
        Me.lblDetails.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 20)
        Me.Label2.TabIndex = 238
        Me.Label2.Text = "Total Hours:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 20)
        Me.Label1.TabIndex = 237
        Me.Label1.Text = "Total Charge:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctrlHeaderDetails
        '
        Me.ctrlHeaderDetails.BackColor = System.Drawing.Color.White
        Me.ctrlHeaderDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlHeaderDetails.DockPadding.Left = 10
        Me.ctrlHeaderDetails.Inverted = False
        Me.ctrlHeaderDetails.Location = New System.Drawing.Point(1, 1)
        Me.ctrlHeaderDetails.Name = "ctrlHeaderDetails"
        Me.ctrlHeaderDetails.ShowCloseBox = False
        Me.ctrlHeaderDetails.Size = New System.Drawing.Size(197, 30)
        Me.ctrlHeaderDetails.TabIndex = 1
        Me.ctrlHeaderDetails.Title = "Details for Current View"
        '
        'pnlManagement_WorkOrders
        '
        Me.pnlManagement_WorkOrders.AutoScroll = True
        Me.pnlManagement_WorkOrders.Controls.Add(Me.pnlWarning)
        Me.pnlManagement_WorkOrders.Controls.Add(Me.pnlDetails)
        Me.pnlManagement_WorkOrders.Controls.Add(Me.pnlFenraNor)
        Me.pnlManagement_WorkOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlManagement_WorkOrders.Location = New System.Drawing.Point(0, 0)
        Me.pnlManagement_WorkOrders.Name = "pnlManagement_WorkOrders"
        Me.pnlManagement_WorkOrders.Size = New System.Drawing.Size(214, 759)
        Me.pnlManagement_WorkOrders.TabIndex = 344
        '
        'pnlWarning
        '
        Me.pnlWarning.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.pnlWarning.Location = New System.Drawing.Point(0, 356)
        Me.pnlWarning.Name = "pnlWarning"
        Me.pnlWarning.SecurityPanelMode = FenraNor.TheSecurityPanelMode.WorkOrder
        Me.pnlWarning.Size = New System.Drawing.Size(214, 160)
        Me.pnlWarning.TabIndex = 344
        '
        'pnlManagement_Archives
        '
        Me.pnlManagement_Archives.AutoScroll = True
        Me.pnlManagement_Archives.Controls.Add(Me.pnlFenraNor2)
        Me.pnlManagement_Archives.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlManagement_Archives.Location = New System.Drawing.Point(0, 0)
        Me.pnlManagement_Archives.Name = "pnlManagement_Archives"
        Me.pnlManagement_Archives.Size = New System.Drawing.Size(214, 759)
        Me.pnlManagement_Archives.TabIndex = 346
        '
        'pnlFenraNor2
        '
        Me.pnlFenraNor2.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.pnlFenraNor2.AutoPaintBorder = True
        Me.pnlFenraNor2.BackColor = System.Drawing.Color.FromArgb(CType(85, Byte), CType(130, Byte), CType(210, Byte))
        Me.pnlFenraNor2.Controls.Add(Me.pnlMidFenraNor2)
        Me.pnlFenraNor2.Controls.Add(Me.CtrlPanelHeader1)
        Me.pnlFenraNor2.DockPadding.All = 1
        Me.pnlFenraNor2.Location = New System.Drawing.Point(8, 10)
        Me.pnlFenraNor2.MaximumSize = 266
        Me.pnlFenraNor2.MinimizationMode = FenraNor.TheMinimizationMode.CompleteMinimize
        Me.pnlFenraNor2.MinimumSize = 32
        Me.pnlFenraNor2.Name = "pnlFenraNor2"
        Me.pnlFenraNor2.Size = New System.Drawing.Size(199, 138)
        Me.pnlFenraNor2.TabIndex = 348
        '
        'pnlMidFenraNor2
        '
        Me.pnlMidFenraNor2.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right)
        Me.pnlMidFenraNor2.BackColor = System.Drawing.Color.White
        Me.pnlMidFenraNor2.Controls.Add(Me.CtrlSeparator4)
        Me.pnlMidFenraNor2.Controls.Add(Me.pnlPrint4)
        Me.pnlMidFenraNor2.Controls.Add(Me.lblArchiveNew)
        Me.pnlMidFenraNor2.Controls.Add(Me.lblArchiveOpen)
        Me.pnlMidFenraNor2.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidFenraNor2.Name = "pnlMidFenraNor2"
        Me.pnlMidFenraNor2.Size = New System.Drawing.Size(197, 105)
        Me.pnlMidFenraNor2.TabIndex = 0
        '
        'CtrlSeparator4
        '
        Me.CtrlSeparator4.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.CtrlSeparator4.BackColor = System.Drawing.Color.White
        Me.CtrlSeparator4.Location = New System.Drawing.Point(8, 56)
        Me.CtrlSeparator4.Name = "CtrlSeparator4"
        Me.CtrlSeparator4.Size = New System.Drawing.Size(177, 16)
        Me.CtrlSeparator4.TabIndex = 243
        '
        'pnlPrint4
        '
        Me.pnlPrint4.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.pnlPrint4.BackColor = System.Drawing.Color.White
        Me.pnlPrint4.LinkImage = CType(resources.GetObject("pnlPrint4.LinkImage"), System.Drawing.Image)
        Me.pnlPrint4.LinkText = "Print a Report"
        Me.pnlPrint4.Location = New System.Drawing.Point(2, 70)
        Me.pnlPrint4.Name = "pnlPrint4"
        Me.pnlPrint4.Size = New System.Drawing.Size(212, 28)
        Me.pnlPrint4.TabIndex = 241
        '
        'lblArchiveNew
        '
        Me.lblArchiveNew.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblArchiveNew.BackColor = System.Drawing.Color.White
        Me.lblArchiveNew.LinkImage = CType(resources.GetObject("lblArchiveNew.LinkImage"), System.Drawing.Image)
        Me.lblArchiveNew.LinkText = "New Archive"
        Me.lblArchiveNew.Location = New System.Drawing.Point(2, 4)
        Me.lblArchiveNew.Name = "lblArchiveNew"
        Me.lblArchiveNew.Size = New System.Drawing.Size(212, 28)
        Me.lblArchiveNew.TabIndex = 238
        '
        'lblArchiveOpen
        '
        Me.lblArchiveOpen.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblArchiveOpen.BackColor = System.Drawing.Color.White
        Me.lblArchiveOpen.LinkImage = CType(resources.GetObject("lblArchiveOpen.LinkImage"), System.Drawing.Image)
        Me.lblArchiveOpen.LinkText = "Open Selected Archive(s)"
        Me.lblArchiveOpen.Location = New System.Drawing.Point(2, 32)
        Me.lblArchiveOpen.Name = "lblArchiveOpen"
        Me.lblArchiveOpen.Size = New System.Drawing.Size(212, 28)
        Me.lblArchiveOpen.TabIndex = 239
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
        Me.CtrlPanelHeader1.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader1.TabIndex = 1
        Me.CtrlPanelHeader1.Title = "Archive Tasks"
        '
        'pnlManagement_RecycleBin
        '
        Me.pnlManagement_RecycleBin.AutoScroll = True
        Me.pnlManagement_RecycleBin.Controls.Add(Me.pnlFenraNor3)
        Me.pnlManagement_RecycleBin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlManagement_RecycleBin.Location = New System.Drawing.Point(0, 0)
        Me.pnlManagement_RecycleBin.Name = "pnlManagement_RecycleBin"
        Me.pnlManagement_RecycleBin.Size = New System.Drawing.Size(214, 759)
        Me.pnlManagement_RecycleBin.TabIndex = 347
        '
        'pnlFenraNor3
        '
        Me.pnlFenraNor3.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.pnlFenraNor3.AutoPaintBorder = True
        Me.pnlFenraNor3.BackColor = System.Drawing.Color.FromArgb(CType(85, Byte), CType(130, Byte), CType(210, Byte))
        Me.pnlFenraNor3.Controls.Add(Me.pnlMidFenraNor3)
        Me.pnlFenraNor3.Controls.Add(Me.CtrlPanelHeader2)
        Me.pnlFenraNor3.DockPadding.All = 1
        Me.pnlFenraNor3.Location = New System.Drawing.Point(8, 10)
        Me.pnlFenraNor3.MaximumSize = 266
        Me.pnlFenraNor3.MinimizationMode = FenraNor.TheMinimizationMode.CompleteMinimize
        Me.pnlFenraNor3.MinimumSize = 32
        Me.pnlFenraNor3.Name = "pnlFenraNor3"
        Me.pnlFenraNor3.Size = New System.Drawing.Size(199, 138)
        Me.pnlFenraNor3.TabIndex = 348
        '
        'pnlMidFenraNor3
        '
        Me.pnlMidFenraNor3.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right)
        Me.pnlMidFenraNor3.BackColor = System.Drawing.Color.White
        Me.pnlMidFenraNor3.Controls.Add(Me.CtrlSeparator5)
        Me.pnlMidFenraNor3.Controls.Add(Me.lblPrint3)
        Me.pnlMidFenraNor3.Controls.Add(Me.lblRecycleBinEmpty)
        Me.pnlMidFenraNor3.Controls.Add(Me.lblRecycleBinRestore)
        Me.pnlMidFenraNor3.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidFenraNor3.Name = "pnlMidFenraNor3"
        Me.pnlMidFenraNor3.Size = New System.Drawing.Size(197, 105)
        Me.pnlMidFenraNor3.TabIndex = 0
        '
        'CtrlSeparator5
        '
        Me.CtrlSeparator5.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.CtrlSeparator5.BackColor = System.Drawing.Color.White
        Me.CtrlSeparator5.Location = New System.Drawing.Point(8, 56)
        Me.CtrlSeparator5.Name = "CtrlSeparator5"
        Me.CtrlSeparator5.Size = New System.Drawing.Size(177, 16)
        Me.CtrlSeparator5.TabIndex = 243
        '
        'lblPrint3
        '
        Me.lblPrint3.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblPrint3.BackColor = System.Drawing.Color.White
        Me.lblPrint3.LinkImage = CType(resources.GetObject("lblPrint3.LinkImage"), System.Drawing.Image)
        Me.lblPrint3.LinkText = "Print a Report"
        Me.lblPrint3.Location = New System.Drawing.Point(2, 70)
        Me.lblPrint3.Name = "lblPrint3"
        Me.lblPrint3.Size = New System.Drawing.Size(205, 28)
        Me.lblPrint3.TabIndex = 241
        '
        'lblRecycleBinEmpty
        '
        Me.lblRecycleBinEmpty.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblRecycleBinEmpty.BackColor = System.Drawing.Color.White
        Me.lblRecycleBinEmpty.LinkImage = CType(resources.GetObject("lblRecycleBinEmpty.LinkImage"), System.Drawing.Image)
        Me.lblRecycleBinEmpty.LinkText = "Empty the Recycle Bin"
        Me.lblRecycleBinEmpty.Location = New System.Drawing.Point(2, 4)
        Me.lblRecycleBinEmpty.Name = "lblRecycleBinEmpty"
        Me.lblRecycleBinEmpty.Size = New System.Drawing.Size(205, 28)
        Me.lblRecycleBinEmpty.TabIndex = 238
        '
        'lblRecycleBinRestore
        '
        Me.lblRecycleBinRestore.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblRecycleBinRestore.BackColor = System.Drawing.Color.White
        Me.lblRecycleBinRestore.LinkImage = CType(resources.GetObject("lblRecycleBinRestore.LinkImage"), System.Drawing.Image)
        Me.lblRecycleBinRestore.LinkText = "Restore All Items"
        Me.lblRecycleBinRestore.Location = New System.Drawing.Point(2, 32)
        Me.lblRecycleBinRestore.Name = "lblRecycleBinRestore"
        Me.lblRecycleBinRestore.Size = New System.Drawing.Size(205, 28)
        Me.lblRecycleBinRestore.TabIndex = 239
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
        Me.CtrlPanelHeader2.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader2.TabIndex = 1
        Me.CtrlPanelHeader2.Title = "Recycle Bin Tasks"
        '
        'pnlManagement_Users
        '
        Me.pnlManagement_Users.AutoScroll = True
        Me.pnlManagement_Users.Controls.Add(Me.pnlTasks)
        Me.pnlManagement_Users.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlManagement_Users.Location = New System.Drawing.Point(0, 0)
        Me.pnlManagement_Users.Name = "pnlManagement_Users"
        Me.pnlManagement_Users.Size = New System.Drawing.Size(214, 759)
        Me.pnlManagement_Users.TabIndex = 348
        '
        'pnlTasks
        '
        Me.pnlTasks.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.pnlTasks.AutoPaintBorder = True
        Me.pnlTasks.BackColor = System.Drawing.Color.FromArgb(CType(85, Byte), CType(130, Byte), CType(210, Byte))
        Me.pnlTasks.Controls.Add(Me.pnlMidUsers)
        Me.pnlTasks.Controls.Add(Me.cltrHeaderUserTasks)
        Me.pnlTasks.DockPadding.All = 1
        Me.pnlTasks.Location = New System.Drawing.Point(8, 10)
        Me.pnlTasks.MaximumSize = 200
        Me.pnlTasks.MinimizationMode = FenraNor.TheMinimizationMode.CompleteMinimize
        Me.pnlTasks.MinimumSize = 32
        Me.pnlTasks.Name = "pnlTasks"
        Me.pnlTasks.Size = New System.Drawing.Size(199, 168)
        Me.pnlTasks.TabIndex = 338
        '
        'pnlMidUsers
        '
        Me.pnlMidUsers.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right)
        Me.pnlMidUsers.BackColor = System.Drawing.Color.White
        Me.pnlMidUsers.Controls.Add(Me.CtrlSeparator6)
        Me.pnlMidUsers.Controls.Add(Me.lblPrint2)
        Me.pnlMidUsers.Controls.Add(Me.lblUserDelete)
        Me.pnlMidUsers.Controls.Add(Me.lblUserEdit)
        Me.pnlMidUsers.Controls.Add(Me.lblUserNew)
        Me.pnlMidUsers.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidUsers.Name = "pnlMidUsers"
        Me.pnlMidUsers.Size = New System.Drawing.Size(197, 135)
        Me.pnlMidUsers.TabIndex = 0
        '
        'CtrlSeparator6
        '
        Me.CtrlSeparator6.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.CtrlSeparator6.BackColor = System.Drawing.Color.White
        Me.CtrlSeparator6.Location = New System.Drawing.Point(8, 86)
        Me.CtrlSeparator6.Name = "CtrlSeparator6"
        Me.CtrlSeparator6.Size = New System.Drawing.Size(177, 16)
        Me.CtrlSeparator6.TabIndex = 249
        '
        'lblPrint2
        '
        Me.lblPrint2.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblPrint2.BackColor = System.Drawing.Color.White
        Me.lblPrint2.LinkImage = CType(resources.GetObject("lblPrint2.LinkImage"), System.Drawing.Image)
        Me.lblPrint2.LinkText = "Print a Report"
        Me.lblPrint2.Location = New System.Drawing.Point(2, 100)
        Me.lblPrint2.Name = "lblPrint2"
        Me.lblPrint2.Size = New System.Drawing.Size(201, 28)
        Me.lblPrint2.TabIndex = 248
        '
        'lblUserDelete
        '
        Me.lblUserDelete.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblUserDelete.BackColor = System.Drawing.Color.White
        Me.lblUserDelete.LinkImage = CType(resources.GetObject("lblUserDelete.LinkImage"), System.Drawing.Image)
        Me.lblUserDelete.LinkText = "Delete Selected User(s)"
        Me.lblUserDelete.Location = New System.Drawing.Point(2, 60)
        Me.lblUserDelete.Name = "lblUserDelete"
        Me.lblUserDelete.Size = New System.Drawing.Size(201, 28)
        Me.lblUserDelete.TabIndex = 247
        '
        'lblUserEdit
        '
        Me.lblUserEdit.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblUserEdit.BackColor = System.Drawing.Color.White
        Me.lblUserEdit.LinkImage = CType(resources.GetObject("lblUserEdit.LinkImage"), System.Drawing.Image)
        Me.lblUserEdit.LinkText = "Edit Selected User"
        Me.lblUserEdit.Location = New System.Drawing.Point(2, 32)
        Me.lblUserEdit.Name = "lblUserEdit"
        Me.lblUserEdit.Size = New System.Drawing.Size(201, 28)
        Me.lblUserEdit.TabIndex = 246
        '
        'lblUserNew
        '
        Me.lblUserNew.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblUserNew.BackColor = System.Drawing.Color.White
        Me.lblUserNew.LinkImage = CType(resources.GetObject("lblUserNew.LinkImage"), System.Drawing.Image)
        Me.lblUserNew.LinkText = "Create a New User"
        Me.lblUserNew.Location = New System.Drawing.Point(2, 4)
        Me.lblUserNew.Name = "lblUserNew"
        Me.lblUserNew.Size = New System.Drawing.Size(201, 28)
        Me.lblUserNew.TabIndex = 244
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
        Me.cltrHeaderUserTasks.Size = New System.Drawing.Size(197, 30)
        Me.cltrHeaderUserTasks.TabIndex = 1
        Me.cltrHeaderUserTasks.Title = "User Tasks"
        '
        'pnlManagement_Search
        '
        Me.pnlManagement_Search.AutoScroll = True
        Me.pnlManagement_Search.Controls.Add(Me.pnlMainSearch)
        Me.pnlManagement_Search.Controls.Add(Me.imgDelete)
        Me.pnlManagement_Search.Controls.Add(Me.imgSearch)
        Me.pnlManagement_Search.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlManagement_Search.Location = New System.Drawing.Point(0, 0)
        Me.pnlManagement_Search.Name = "pnlManagement_Search"
        Me.pnlManagement_Search.Size = New System.Drawing.Size(214, 759)
        Me.pnlManagement_Search.TabIndex = 349
        '
        'pnlMainSearch
        '
        Me.pnlMainSearch.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.pnlMainSearch.AutoPaintBorder = True
        Me.pnlMainSearch.BackColor = System.Drawing.Color.FromArgb(CType(85, Byte), CType(130, Byte), CType(210, Byte))
        Me.pnlMainSearch.Controls.Add(Me.pnlMidSearch)
        Me.pnlMainSearch.Controls.Add(Me.ctrlSearch)
        Me.pnlMainSearch.DockPadding.Bottom = 1
        Me.pnlMainSearch.DockPadding.Left = 1
        Me.pnlMainSearch.DockPadding.Right = 1
        Me.pnlMainSearch.DockPadding.Top = 32
        Me.pnlMainSearch.Location = New System.Drawing.Point(8, 10)
        Me.pnlMainSearch.MaximumSize = 376
        Me.pnlMainSearch.MinimizationMode = FenraNor.TheMinimizationMode.CompleteMinimize
        Me.pnlMainSearch.MinimumSize = 32
        Me.pnlMainSearch.Name = "pnlMainSearch"
        Me.pnlMainSearch.Size = New System.Drawing.Size(199, 673)
        Me.pnlMainSearch.TabIndex = 337
        '
        'pnlMidSearch
        '
        Me.pnlMidSearch.BackColor = System.Drawing.Color.White
        Me.pnlMidSearch.Controls.Add(Me.pnlSearchLink)
        Me.pnlMidSearch.Controls.Add(Me.pnlFolderBrowse)
        Me.pnlMidSearch.Controls.Add(Me.pnlSearchPanel)
        Me.pnlMidSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMidSearch.DockPadding.Bottom = 1
        Me.pnlMidSearch.DockPadding.Top = 1
        Me.pnlMidSearch.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidSearch.Name = "pnlMidSearch"
        Me.pnlMidSearch.Size = New System.Drawing.Size(197, 640)
        Me.pnlMidSearch.TabIndex = 0
        '
        'pnlSearchLink
        '
        Me.pnlSearchLink.Controls.Add(Me.lblSearch)
        Me.pnlSearchLink.Controls.Add(Me.lblClear)
        Me.pnlSearchLink.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSearchLink.Location = New System.Drawing.Point(0, 607)
        Me.pnlSearchLink.Name = "pnlSearchLink"
        Me.pnlSearchLink.Size = New System.Drawing.Size(197, 30)
        Me.pnlSearchLink.TabIndex = 347
        '
        'lblSearch
        '
        Me.lblSearch.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(33, Byte), CType(93, Byte), CType(198, Byte))
        Me.lblSearch.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.lblSearch.BackColor = System.Drawing.Color.Transparent
        Me.lblSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSearch.ForeColor = System.Drawing.Color.FromArgb(CType(33, Byte), CType(93, Byte), CType(198, Byte))
        Me.lblSearch.Image = CType(resources.GetObject("lblSearch.Image"), System.Drawing.Image)
        Me.lblSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSearch.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lblSearch.LinkColor = System.Drawing.Color.FromArgb(CType(33, Byte), CType(93, Byte), CType(198, Byte))
        Me.lblSearch.Location = New System.Drawing.Point(116, 5)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(78, 16)
        Me.lblSearch.TabIndex = 314
        Me.lblSearch.TabStop = True
        Me.lblSearch.Text = "       Search"
        Me.lblSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblClear
        '
        Me.lblClear.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(33, Byte), CType(93, Byte), CType(198, Byte))
        Me.lblClear.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.lblClear.BackColor = System.Drawing.Color.Transparent
        Me.lblClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblClear.ForeColor = System.Drawing.Color.FromArgb(CType(33, Byte), CType(93, Byte), CType(198, Byte))
        Me.lblClear.Image = CType(resources.GetObject("lblClear.Image"), System.Drawing.Image)
        Me.lblClear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblClear.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lblClear.LinkColor = System.Drawing.Color.FromArgb(CType(33, Byte), CType(93, Byte), CType(198, Byte))
        Me.lblClear.Location = New System.Drawing.Point(60, 5)
        Me.lblClear.Name = "lblClear"
        Me.lblClear.Size = New System.Drawing.Size(54, 16)
        Me.lblClear.TabIndex = 344
        Me.lblClear.TabStop = True
        Me.lblClear.Text = "      Clear"
        Me.lblClear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlFolderBrowse
        '
        Me.pnlFolderBrowse.BackColor = System.Drawing.Color.FromArgb(CType(235, Byte), CType(241, Byte), CType(254, Byte))
        Me.pnlFolderBrowse.Caption = "Folder"
        Me.pnlFolderBrowse.Controls.Add(Me.txtDirectory)
        Me.pnlFolderBrowse.Controls.Add(Me.lblDirectoryDescription)
        Me.pnlFolderBrowse.Controls.Add(Me.chkSearchSubFolders)
        Me.pnlFolderBrowse.Controls.Add(Me.btnBrowseDirectories)
        Me.pnlFolderBrowse.Controls.Add(Me.CtrlSeparator9)
        Me.pnlFolderBrowse.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFolderBrowse.EnableHeaderClick = False
        Me.pnlFolderBrowse.Location = New System.Drawing.Point(0, 492)
        Me.pnlFolderBrowse.MaximumHeight = 115
        Me.pnlFolderBrowse.Minimized = False
        Me.pnlFolderBrowse.Name = "pnlFolderBrowse"
        Me.pnlFolderBrowse.Size = New System.Drawing.Size(197, 115)
        Me.pnlFolderBrowse.TabIndex = 338
        '
        'txtDirectory
        '
        Me.txtDirectory.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.txtDirectory.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDirectory.Location = New System.Drawing.Point(10, 52)
        Me.txtDirectory.Name = "txtDirectory"
        Me.txtDirectory.ReadOnly = True
        Me.txtDirectory.Size = New System.Drawing.Size(112, 21)
        Me.txtDirectory.TabIndex = 311
        Me.txtDirectory.Text = ""
        '
        'lblDirectoryDescription
        '
        Me.lblDirectoryDescription.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblDirectoryDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblDirectoryDescription.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDirectoryDescription.Location = New System.Drawing.Point(10, 28)
        Me.lblDirectoryDescription.Name = "lblDirectoryDescription"
        Me.lblDirectoryDescription.Size = New System.Drawing.Size(178, 20)
        Me.lblDirectoryDescription.TabIndex = 310
        Me.lblDirectoryDescription.Text = "Select a folder to search in:"
        Me.lblDirectoryDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkSearchSubFolders
        '
        Me.chkSearchSubFolders.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.chkSearchSubFolders.Checked = True
        Me.chkSearchSubFolders.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSearchSubFolders.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSearchSubFolders.Location = New System.Drawing.Point(10, 80)
        Me.chkSearchSubFolders.Name = "chkSearchSubFolders"
        Me.chkSearchSubFolders.Size = New System.Drawing.Size(186, 24)
        Me.chkSearchSubFolders.TabIndex = 315
        Me.chkSearchSubFolders.Text = "Search subfolders"
        '
        'btnBrowseDirectories
        '
        Me.btnBrowseDirectories.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnBrowseDirectories.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowseDirectories.Location = New System.Drawing.Point(128, 51)
        Me.btnBrowseDirectories.Name = "btnBrowseDirectories"
        Me.btnBrowseDirectories.Size = New System.Drawing.Size(60, 23)
        Me.btnBrowseDirectories.TabIndex = 312
        Me.btnBrowseDirectories.Text = "&Browse"
        '
        'CtrlSeparator9
        '
        Me.CtrlSeparator9.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.CtrlSeparator9.BackColor = System.Drawing.Color.FromArgb(CType(235, Byte), CType(241, Byte), CType(254, Byte))
        Me.CtrlSeparator9.Location = New System.Drawing.Point(10, 102)
        Me.CtrlSeparator9.Name = "CtrlSeparator9"
        Me.CtrlSeparator9.Size = New System.Drawing.Size(176, 16)
        Me.CtrlSeparator9.TabIndex = 313
        '
        'pnlSearchPanel
        '
        Me.pnlSearchPanel.CurrentSearchMode = FenraNor.TheSearchMode.None
        Me.pnlSearchPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSearchPanel.Location = New System.Drawing.Point(0, 1)
        Me.pnlSearchPanel.Name = "pnlSearchPanel"
        Me.pnlSearchPanel.Size = New System.Drawing.Size(197, 491)
        Me.pnlSearchPanel.TabIndex = 346
        '
        'ctrlSearch
        '
        Me.ctrlSearch.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.ctrlSearch.BackColor = System.Drawing.Color.White
        Me.ctrlSearch.DockPadding.Left = 10
        Me.ctrlSearch.Inverted = False
        Me.ctrlSearch.Location = New System.Drawing.Point(1, 1)
        Me.ctrlSearch.Name = "ctrlSearch"
        Me.ctrlSearch.ShowCloseBox = True
        Me.ctrlSearch.Size = New System.Drawing.Size(197, 30)
        Me.ctrlSearch.TabIndex = 1
        Me.ctrlSearch.Title = "Search"
        '
        'imgDelete
        '
        Me.imgDelete.Image = CType(resources.GetObject("imgDelete.Image"), System.Drawing.Image)
        Me.imgDelete.Location = New System.Drawing.Point(118, 697)
        Me.imgDelete.Name = "imgDelete"
        Me.imgDelete.Size = New System.Drawing.Size(16, 16)
        Me.imgDelete.TabIndex = 342
        Me.imgDelete.TabStop = False
        Me.imgDelete.Visible = False
        '
        'imgSearch
        '
        Me.imgSearch.Image = CType(resources.GetObject("imgSearch.Image"), System.Drawing.Image)
        Me.imgSearch.Location = New System.Drawing.Point(142, 697)
        Me.imgSearch.Name = "imgSearch"
        Me.imgSearch.Size = New System.Drawing.Size(16, 16)
        Me.imgSearch.TabIndex = 343
        Me.imgSearch.TabStop = False
        Me.imgSearch.Visible = False
        '
        'pnlManagement_WorkOrderInformation
        '
        Me.pnlManagement_WorkOrderInformation.AutoScroll = True
        Me.pnlManagement_WorkOrderInformation.Controls.Add(Me.DataTrackPanel6)
        Me.pnlManagement_WorkOrderInformation.Controls.Add(Me.DataTrackPanel3)
        Me.pnlManagement_WorkOrderInformation.Controls.Add(Me.pnlRequesterInformationBack)
        Me.pnlManagement_WorkOrderInformation.Controls.Add(Me.DataTrackPanel4)
        Me.pnlManagement_WorkOrderInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlManagement_WorkOrderInformation.Location = New System.Drawing.Point(0, 0)
        Me.pnlManagement_WorkOrderInformation.Name = "pnlManagement_WorkOrderInformation"
        Me.pnlManagement_WorkOrderInformation.Size = New System.Drawing.Size(214, 759)
        Me.pnlManagement_WorkOrderInformation.TabIndex = 350
        '
        'DataTrackPanel6
        '
        Me.DataTrackPanel6.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.DataTrackPanel6.AutoPaintBorder = True
        Me.DataTrackPanel6.BackColor = System.Drawing.Color.FromArgb(CType(85, Byte), CType(130, Byte), CType(210, Byte))
        Me.DataTrackPanel6.Controls.Add(Me.pnlMidWorkOrderTasks)
        Me.DataTrackPanel6.Controls.Add(Me.CtrlPanelHeader6)
        Me.DataTrackPanel6.DockPadding.All = 1
        Me.DataTrackPanel6.Location = New System.Drawing.Point(8, 440)
        Me.DataTrackPanel6.MaximumSize = 200
        Me.DataTrackPanel6.MinimizationMode = FenraNor.TheMinimizationMode.CompleteMinimize
        Me.DataTrackPanel6.MinimumSize = 32
        Me.DataTrackPanel6.Name = "DataTrackPanel6"
        Me.DataTrackPanel6.Size = New System.Drawing.Size(199, 101)
        Me.DataTrackPanel6.TabIndex = 340
        '
        'pnlMidWorkOrderTasks
        '
        Me.pnlMidWorkOrderTasks.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right)
        Me.pnlMidWorkOrderTasks.BackColor = System.Drawing.Color.White
        Me.pnlMidWorkOrderTasks.Controls.Add(Me.lblViewJobResolution)
        Me.pnlMidWorkOrderTasks.Controls.Add(Me.lblViewItemizedTaskList)
        Me.pnlMidWorkOrderTasks.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidWorkOrderTasks.Name = "pnlMidWorkOrderTasks"
        Me.pnlMidWorkOrderTasks.Size = New System.Drawing.Size(197, 68)
        Me.pnlMidWorkOrderTasks.TabIndex = 0
        '
        'lblViewJobResolution
        '
        Me.lblViewJobResolution.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblViewJobResolution.BackColor = System.Drawing.Color.White
        Me.lblViewJobResolution.LinkImage = CType(resources.GetObject("lblViewJobResolution.LinkImage"), System.Drawing.Image)
        Me.lblViewJobResolution.LinkText = "View Job Resolution"
        Me.lblViewJobResolution.Location = New System.Drawing.Point(4, 4)
        Me.lblViewJobResolution.Name = "lblViewJobResolution"
        Me.lblViewJobResolution.Size = New System.Drawing.Size(199, 28)
        Me.lblViewJobResolution.TabIndex = 252
        '
        'lblViewItemizedTaskList
        '
        Me.lblViewItemizedTaskList.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblViewItemizedTaskList.BackColor = System.Drawing.Color.White
        Me.lblViewItemizedTaskList.LinkImage = CType(resources.GetObject("lblViewItemizedTaskList.LinkImage"), System.Drawing.Image)
        Me.lblViewItemizedTaskList.LinkText = "View Itemized Task List"
        Me.lblViewItemizedTaskList.Location = New System.Drawing.Point(4, 32)
        Me.lblViewItemizedTaskList.Name = "lblViewItemizedTaskList"
        Me.lblViewItemizedTaskList.Size = New System.Drawing.Size(199, 28)
        Me.lblViewItemizedTaskList.TabIndex = 253
        '
        'CtrlPanelHeader6
        '
        Me.CtrlPanelHeader6.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader6.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtrlPanelHeader6.DockPadding.Left = 10
        Me.CtrlPanelHeader6.Inverted = False
        Me.CtrlPanelHeader6.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader6.Name = "CtrlPanelHeader6"
        Me.CtrlPanelHeader6.ShowCloseBox = False
        Me.CtrlPanelHeader6.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader6.TabIndex = 1
        Me.CtrlPanelHeader6.Title = "Work Order Tasks"
        '
        'DataTrackPanel3
        '
        Me.DataTrackPanel3.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.DataTrackPanel3.AutoPaintBorder = True
        Me.DataTrackPanel3.BackColor = System.Drawing.Color.FromArgb(CType(85, Byte), CType(130, Byte), CType(210, Byte))
        Me.DataTrackPanel3.Controls.Add(Me.pnlMidApproved)
        Me.DataTrackPanel3.Controls.Add(Me.CtrlPanelHeader4)
        Me.DataTrackPanel3.DockPadding.All = 1
        Me.DataTrackPanel3.Location = New System.Drawing.Point(8, 330)
        Me.DataTrackPanel3.MaximumSize = 0
        Me.DataTrackPanel3.MinimizationMode = FenraNor.TheMinimizationMode.CompleteMinimize
        Me.DataTrackPanel3.MinimumSize = 32
        Me.DataTrackPanel3.Name = "DataTrackPanel3"
        Me.DataTrackPanel3.Size = New System.Drawing.Size(199, 100)
        Me.DataTrackPanel3.TabIndex = 336
        '
        'pnlMidApproved
        '
        Me.pnlMidApproved.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right)
        Me.pnlMidApproved.BackColor = System.Drawing.Color.White
        Me.pnlMidApproved.Controls.Add(Me.chkApproved)
        Me.pnlMidApproved.Controls.Add(Me.CtrlTextSeparator1)
        Me.pnlMidApproved.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidApproved.Name = "pnlMidApproved"
        Me.pnlMidApproved.Size = New System.Drawing.Size(197, 67)
        Me.pnlMidApproved.TabIndex = 0
        '
        'chkApproved
        '
        Me.chkApproved.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.chkApproved.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkApproved.Location = New System.Drawing.Point(13, 32)
        Me.chkApproved.Name = "chkApproved"
        Me.chkApproved.Size = New System.Drawing.Size(173, 24)
        Me.chkApproved.TabIndex = 504
        Me.chkApproved.Text = "&Work Order Approved"
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(10, 7)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "Approved"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(183, 16)
        Me.CtrlTextSeparator1.TabIndex = 272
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
        Me.CtrlPanelHeader4.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader4.TabIndex = 1
        Me.CtrlPanelHeader4.Title = "Work Order Approval"
        '
        'pnlRequesterInformationBack
        '
        Me.pnlRequesterInformationBack.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.pnlRequesterInformationBack.AutoPaintBorder = True
        Me.pnlRequesterInformationBack.BackColor = System.Drawing.Color.FromArgb(CType(85, Byte), CType(130, Byte), CType(210, Byte))
        Me.pnlRequesterInformationBack.Controls.Add(Me.pnlMidRequester)
        Me.pnlRequesterInformationBack.Controls.Add(Me.CtrlPanelHeader5)
        Me.pnlRequesterInformationBack.DockPadding.All = 1
        Me.pnlRequesterInformationBack.Location = New System.Drawing.Point(8, 120)
        Me.pnlRequesterInformationBack.MaximumSize = 0
        Me.pnlRequesterInformationBack.MinimizationMode = FenraNor.TheMinimizationMode.CompleteMinimize
        Me.pnlRequesterInformationBack.MinimumSize = 32
        Me.pnlRequesterInformationBack.Name = "pnlRequesterInformationBack"
        Me.pnlRequesterInformationBack.Size = New System.Drawing.Size(199, 200)
        Me.pnlRequesterInformationBack.TabIndex = 65
        '
        'pnlMidRequester
        '
        Me.pnlMidRequester.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right)
        Me.pnlMidRequester.BackColor = System.Drawing.Color.White
        Me.pnlMidRequester.Controls.Add(Me.txtDepartment)
        Me.pnlMidRequester.Controls.Add(Me.btnGetRequester)
        Me.pnlMidRequester.Controls.Add(Me.ctrlTextLocation)
        Me.pnlMidRequester.Controls.Add(Me.ctrlTextDept)
        Me.pnlMidRequester.Controls.Add(Me.ctrlTextRequester)
        Me.pnlMidRequester.Controls.Add(Me.txtRequesterName)
        Me.pnlMidRequester.Controls.Add(Me.txtLocation)
        Me.pnlMidRequester.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidRequester.Name = "pnlMidRequester"
        Me.pnlMidRequester.Size = New System.Drawing.Size(197, 167)
        Me.pnlMidRequester.TabIndex = 0
        '
        'txtDepartment
        '
        Me.txtDepartment.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.txtDepartment.Location = New System.Drawing.Point(13, 83)
        Me.txtDepartment.Name = "txtDepartment"
        Me.txtDepartment.Size = New System.Drawing.Size(175, 20)
        Me.txtDepartment.TabIndex = 502
        Me.txtDepartment.Text = ""
        '
        'btnGetRequester
        '
        Me.btnGetRequester.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnGetRequester.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetRequester.Location = New System.Drawing.Point(127, 30)
        Me.btnGetRequester.Name = "btnGetRequester"
        Me.btnGetRequester.Size = New System.Drawing.Size(60, 20)
        Me.btnGetRequester.TabIndex = 501
        Me.btnGetRequester.Text = "Browse..."
        '
        'ctrlTextLocation
        '
        Me.ctrlTextLocation.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.ctrlTextLocation.Location = New System.Drawing.Point(10, 112)
        Me.ctrlTextLocation.Name = "ctrlTextLocation"
        Me.ctrlTextLocation.SeparatorText = "Location"
        Me.ctrlTextLocation.Size = New System.Drawing.Size(183, 16)
        Me.ctrlTextLocation.TabIndex = 275
        '
        'ctrlTextDept
        '
        Me.ctrlTextDept.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.ctrlTextDept.Location = New System.Drawing.Point(10, 60)
        Me.ctrlTextDept.Name = "ctrlTextDept"
        Me.ctrlTextDept.SeparatorText = "Department"
        Me.ctrlTextDept.Size = New System.Drawing.Size(183, 16)
        Me.ctrlTextDept.TabIndex = 274
        '
        'ctrlTextRequester
        '
        Me.ctrlTextRequester.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.ctrlTextRequester.Location = New System.Drawing.Point(10, 7)
        Me.ctrlTextRequester.Name = "ctrlTextRequester"
        Me.ctrlTextRequester.SeparatorText = "Requester"
        Me.ctrlTextRequester.Size = New System.Drawing.Size(183, 16)
        Me.ctrlTextRequester.TabIndex = 273
        '
        'txtRequesterName
        '
        Me.txtRequesterName.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.txtRequesterName.Location = New System.Drawing.Point(13, 30)
        Me.txtRequesterName.Name = "txtRequesterName"
        Me.txtRequesterName.Size = New System.Drawing.Size(110, 20)
        Me.txtRequesterName.TabIndex = 500
        Me.txtRequesterName.Text = ""
        '
        'txtLocation
        '
        Me.txtLocation.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.txtLocation.Location = New System.Drawing.Point(13, 135)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(175, 20)
        Me.txtLocation.TabIndex = 503
        Me.txtLocation.Text = ""
        '
        'CtrlPanelHeader5
        '
        Me.CtrlPanelHeader5.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader5.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtrlPanelHeader5.DockPadding.Left = 10
        Me.CtrlPanelHeader5.Inverted = False
        Me.CtrlPanelHeader5.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader5.Name = "CtrlPanelHeader5"
        Me.CtrlPanelHeader5.ShowCloseBox = False
        Me.CtrlPanelHeader5.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader5.TabIndex = 1
        Me.CtrlPanelHeader5.Title = "Requester Information"
        '
        'DataTrackPanel4
        '
        Me.DataTrackPanel4.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.DataTrackPanel4.AutoPaintBorder = True
        Me.DataTrackPanel4.BackColor = System.Drawing.Color.FromArgb(CType(85, Byte), CType(130, Byte), CType(210, Byte))
        Me.DataTrackPanel4.Controls.Add(Me.pnlMidTechnician)
        Me.DataTrackPanel4.Controls.Add(Me.ctrlHeaderTechnician)
        Me.DataTrackPanel4.DockPadding.All = 1
        Me.DataTrackPanel4.Location = New System.Drawing.Point(8, 10)
        Me.DataTrackPanel4.MaximumSize = 0
        Me.DataTrackPanel4.MinimizationMode = FenraNor.TheMinimizationMode.CompleteMinimize
        Me.DataTrackPanel4.MinimumSize = 32
        Me.DataTrackPanel4.Name = "DataTrackPanel4"
        Me.DataTrackPanel4.Size = New System.Drawing.Size(199, 100)
        Me.DataTrackPanel4.TabIndex = 335
        '
        'pnlMidTechnician
        '
        Me.pnlMidTechnician.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right)
        Me.pnlMidTechnician.BackColor = System.Drawing.Color.White
        Me.pnlMidTechnician.Controls.Add(Me.ctrlTextTechnician)
        Me.pnlMidTechnician.Controls.Add(Me.txtTechnicianName)
        Me.pnlMidTechnician.Controls.Add(Me.btnGetTechnicians)
        Me.pnlMidTechnician.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidTechnician.Name = "pnlMidTechnician"
        Me.pnlMidTechnician.Size = New System.Drawing.Size(197, 67)
        Me.pnlMidTechnician.TabIndex = 0
        '
        'ctrlTextTechnician
        '
        Me.ctrlTextTechnician.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.ctrlTextTechnician.Location = New System.Drawing.Point(10, 7)
        Me.ctrlTextTechnician.Name = "ctrlTextTechnician"
        Me.ctrlTextTechnician.SeparatorText = "Technician(s)"
        Me.ctrlTextTechnician.Size = New System.Drawing.Size(183, 16)
        Me.ctrlTextTechnician.TabIndex = 272
        '
        'txtTechnicianName
        '
        Me.txtTechnicianName.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.txtTechnicianName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTechnicianName.Location = New System.Drawing.Point(13, 30)
        Me.txtTechnicianName.Name = "txtTechnicianName"
        Me.txtTechnicianName.ReadOnly = True
        Me.txtTechnicianName.Size = New System.Drawing.Size(110, 21)
        Me.txtTechnicianName.TabIndex = 271
        Me.txtTechnicianName.Text = ""
        '
        'btnGetTechnicians
        '
        Me.btnGetTechnicians.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnGetTechnicians.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetTechnicians.Location = New System.Drawing.Point(127, 30)
        Me.btnGetTechnicians.Name = "btnGetTechnicians"
        Me.btnGetTechnicians.Size = New System.Drawing.Size(60, 20)
        Me.btnGetTechnicians.TabIndex = 264
        Me.btnGetTechnicians.Text = "Browse..."
        '
        'ctrlHeaderTechnician
        '
        Me.ctrlHeaderTechnician.BackColor = System.Drawing.Color.White
        Me.ctrlHeaderTechnician.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlHeaderTechnician.DockPadding.Left = 10
        Me.ctrlHeaderTechnician.Inverted = False
        Me.ctrlHeaderTechnician.Location = New System.Drawing.Point(1, 1)
        Me.ctrlHeaderTechnician.Name = "ctrlHeaderTechnician"
        Me.ctrlHeaderTechnician.ShowCloseBox = False
        Me.ctrlHeaderTechnician.Size = New System.Drawing.Size(197, 30)
        Me.ctrlHeaderTechnician.TabIndex = 1
        Me.ctrlHeaderTechnician.Title = "Technician Information"
        '
        'pnlManagement_Folders
        '
        Me.pnlManagement_Folders.Controls.Add(Me.DataTrackPanel5)
        Me.pnlManagement_Folders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlManagement_Folders.Location = New System.Drawing.Point(0, 0)
        Me.pnlManagement_Folders.Name = "pnlManagement_Folders"
        Me.pnlManagement_Folders.Size = New System.Drawing.Size(214, 759)
        Me.pnlManagement_Folders.TabIndex = 351
        '
        'DataTrackPanel5
        '
        Me.DataTrackPanel5.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right)
        Me.DataTrackPanel5.AutoPaintBorder = True
        Me.DataTrackPanel5.BackColor = System.Drawing.Color.FromArgb(CType(85, Byte), CType(130, Byte), CType(210, Byte))
        Me.DataTrackPanel5.Controls.Add(Me.pnlMidFolders)
        Me.DataTrackPanel5.Controls.Add(Me.ctrlFolders)
        Me.DataTrackPanel5.DockPadding.All = 1
        Me.DataTrackPanel5.Location = New System.Drawing.Point(8, 10)
        Me.DataTrackPanel5.MaximumSize = 262
        Me.DataTrackPanel5.MinimizationMode = FenraNor.TheMinimizationMode.CompleteMinimize
        Me.DataTrackPanel5.MinimumSize = 32
        Me.DataTrackPanel5.Name = "DataTrackPanel5"
        Me.DataTrackPanel5.Size = New System.Drawing.Size(199, 741)
        Me.DataTrackPanel5.TabIndex = 336
        '
        'pnlMidFolders
        '
        Me.pnlMidFolders.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right)
        Me.pnlMidFolders.BackColor = System.Drawing.Color.White
        Me.pnlMidFolders.Controls.Add(Me.lstFolders)
        Me.pnlMidFolders.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidFolders.Name = "pnlMidFolders"
        Me.pnlMidFolders.Size = New System.Drawing.Size(197, 708)
        Me.pnlMidFolders.TabIndex = 0
        '
        'lstFolders
        '
        Me.lstFolders.AllowDrop = True
        Me.lstFolders.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right)
        Me.lstFolders.FullRowSelect = True
        Me.lstFolders.HideSelection = False
        Me.lstFolders.HotTracking = True
        Me.lstFolders.ImageIndex = -1
        Me.lstFolders.ItemHeight = 20
        Me.lstFolders.Location = New System.Drawing.Point(10, 11)
        Me.lstFolders.Name = "lstFolders"
        Me.lstFolders.SelectedImageIndex = -1
        Me.lstFolders.ShowLines = False
        Me.lstFolders.ShowRootLines = False
        Me.lstFolders.Size = New System.Drawing.Size(178, 686)
        Me.lstFolders.TabIndex = 3
        '
        'ctrlFolders
        '
        Me.ctrlFolders.BackColor = System.Drawing.Color.White
        Me.ctrlFolders.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlFolders.DockPadding.Left = 10
        Me.ctrlFolders.Inverted = False
        Me.ctrlFolders.Location = New System.Drawing.Point(1, 1)
        Me.ctrlFolders.Name = "ctrlFolders"
        Me.ctrlFolders.ShowCloseBox = True
        Me.ctrlFolders.Size = New System.Drawing.Size(197, 30)
        Me.ctrlFolders.TabIndex = 1
        Me.ctrlFolders.Title = "Folders"
        '
        'pnlManagement_UserInformation
        '
        Me.pnlManagement_UserInformation.AutoScroll = True
        Me.pnlManagement_UserInformation.Controls.Add(Me.pnlJobHistoryDetails)
        Me.pnlManagement_UserInformation.Controls.Add(Me.DataTrackPanel2)
        Me.pnlManagement_UserInformation.Controls.Add(Me.DataTrackPanel1)
        Me.pnlManagement_UserInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlManagement_UserInformation.Location = New System.Drawing.Point(0, 0)
        Me.pnlManagement_UserInformation.Name = "pnlManagement_UserInformation"
        Me.pnlManagement_UserInformation.Size = New System.Drawing.Size(214, 759)
        Me.pnlManagement_UserInformation.TabIndex = 352
        '
        'pnlJobHistoryDetails
        '
        Me.pnlJobHistoryDetails.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.pnlJobHistoryDetails.AutoPaintBorder = True
        Me.pnlJobHistoryDetails.BackColor = System.Drawing.Color.FromArgb(CType(85, Byte), CType(130, Byte), CType(210, Byte))
        Me.pnlJobHistoryDetails.Controls.Add(Me.pnlMidDetails2)
        Me.pnlJobHistoryDetails.Controls.Add(Me.ctrlJobHistoryDetails)
        Me.pnlJobHistoryDetails.DockPadding.All = 1
        Me.pnlJobHistoryDetails.Location = New System.Drawing.Point(8, 314)
        Me.pnlJobHistoryDetails.MaximumSize = 130
        Me.pnlJobHistoryDetails.MinimizationMode = FenraNor.TheMinimizationMode.CompleteMinimize
        Me.pnlJobHistoryDetails.MinimumSize = 32
        Me.pnlJobHistoryDetails.Name = "pnlJobHistoryDetails"
        Me.pnlJobHistoryDetails.Size = New System.Drawing.Size(199, 130)
        Me.pnlJobHistoryDetails.TabIndex = 344
        Me.pnlJobHistoryDetails.Visible = False
        '
        'pnlMidDetails2
        '
        Me.pnlMidDetails2.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right)
        Me.pnlMidDetails2.BackColor = System.Drawing.Color.White
        Me.pnlMidDetails2.Controls.Add(Me.lblJobHistoryHours)
        Me.pnlMidDetails2.Controls.Add(Me.lblJobHistoryCharge)
        Me.pnlMidDetails2.Controls.Add(Me.CtrlSeparator7)
        Me.pnlMidDetails2.Controls.Add(Me.lblJobHistoryDetails)
        Me.pnlMidDetails2.Controls.Add(Me.Label6)
        Me.pnlMidDetails2.Controls.Add(Me.Label7)
        Me.pnlMidDetails2.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidDetails2.Name = "pnlMidDetails2"
        Me.pnlMidDetails2.Size = New System.Drawing.Size(197, 97)
        Me.pnlMidDetails2.TabIndex = 0
        '
        'lblJobHistoryHours
        '
        Me.lblJobHistoryHours.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblJobHistoryHours.Location = New System.Drawing.Point(86, 33)
        Me.lblJobHistoryHours.Name = "lblJobHistoryHours"
        Me.lblJobHistoryHours.Size = New System.Drawing.Size(104, 20)
        Me.lblJobHistoryHours.TabIndex = 251
        Me.lblJobHistoryHours.Text = "0.0 hr(s)"
        Me.lblJobHistoryHours.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblJobHistoryCharge
        '
        Me.lblJobHistoryCharge.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblJobHistoryCharge.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJobHistoryCharge.Location = New System.Drawing.Point(86, 7)
        Me.lblJobHistoryCharge.Name = "lblJobHistoryCharge"
        Me.lblJobHistoryCharge.Size = New System.Drawing.Size(104, 20)
        Me.lblJobHistoryCharge.TabIndex = 250
        Me.lblJobHistoryCharge.Text = "$0.00"
        Me.lblJobHistoryCharge.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CtrlSeparator7
        '
        Me.CtrlSeparator7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.CtrlSeparator7.BackColor = System.Drawing.Color.White
        Me.CtrlSeparator7.Location = New System.Drawing.Point(8, 55)
        Me.CtrlSeparator7.Name = "CtrlSeparator7"
        Me.CtrlSeparator7.Size = New System.Drawing.Size(177, 16)
        Me.CtrlSeparator7.TabIndex = 249
        '
        'lblJobHistoryDetails
        '
        Me.lblJobHistoryDetails.Location = New System.Drawing.Point(10, 70)
        Me.lblJobHistoryDetails.Name = "lblJobHistoryDetails"
        Me.lblJobHistoryDetails.Size = New System.Drawing.Size(182, 20)
        Me.lblJobHistoryDetails.TabIndex = 239
        Me.lblJobHistoryDetails.Text = "0 Work Order(s)"
        Me.lblJobHistoryDetails.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 33)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 20)
        Me.Label6.TabIndex = 238
        Me.Label6.Text = "Total Hours:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 20)
        Me.Label7.TabIndex = 237
        Me.Label7.Text = "Total Charge:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctrlJobHistoryDetails
        '
        Me.ctrlJobHistoryDetails.BackColor = System.Drawing.Color.White
        Me.ctrlJobHistoryDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlJobHistoryDetails.DockPadding.Left = 10
        Me.ctrlJobHistoryDetails.Inverted = False
        Me.ctrlJobHistoryDetails.Location = New System.Drawing.Point(1, 1)
        Me.ctrlJobHistoryDetails.Name = "ctrlJobHistoryDetails"
        Me.ctrlJobHistoryDetails.ShowCloseBox = False
        Me.ctrlJobHistoryDetails.Size = New System.Drawing.Size(197, 30)
        Me.ctrlJobHistoryDetails.TabIndex = 1
        Me.ctrlJobHistoryDetails.Title = "Details for Current View"
        '
        'DataTrackPanel2
        '
        Me.DataTrackPanel2.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.DataTrackPanel2.AutoPaintBorder = True
        Me.DataTrackPanel2.BackColor = System.Drawing.Color.FromArgb(CType(85, Byte), CType(130, Byte), CType(210, Byte))
        Me.DataTrackPanel2.Controls.Add(Me.pnlMidPermissionsRestrictions)
        Me.DataTrackPanel2.Controls.Add(Me.CtrlPanelHeader3)
        Me.DataTrackPanel2.DockPadding.All = 1
        Me.DataTrackPanel2.Location = New System.Drawing.Point(8, 158)
        Me.DataTrackPanel2.MaximumSize = 200
        Me.DataTrackPanel2.MinimizationMode = FenraNor.TheMinimizationMode.CompleteMinimize
        Me.DataTrackPanel2.MinimumSize = 32
        Me.DataTrackPanel2.Name = "DataTrackPanel2"
        Me.DataTrackPanel2.Size = New System.Drawing.Size(199, 146)
        Me.DataTrackPanel2.TabIndex = 339
        '
        'pnlMidPermissionsRestrictions
        '
        Me.pnlMidPermissionsRestrictions.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right)
        Me.pnlMidPermissionsRestrictions.BackColor = System.Drawing.Color.White
        Me.pnlMidPermissionsRestrictions.Controls.Add(Me.CtrlSeparator3)
        Me.pnlMidPermissionsRestrictions.Controls.Add(Me.lblViewUserNotes)
        Me.pnlMidPermissionsRestrictions.Controls.Add(Me.lblViewUserJobHistory)
        Me.pnlMidPermissionsRestrictions.Controls.Add(Me.lblUserRestrictions)
        Me.pnlMidPermissionsRestrictions.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidPermissionsRestrictions.Name = "pnlMidPermissionsRestrictions"
        Me.pnlMidPermissionsRestrictions.Size = New System.Drawing.Size(197, 113)
        Me.pnlMidPermissionsRestrictions.TabIndex = 0
        '
        'CtrlSeparator3
        '
        Me.CtrlSeparator3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.CtrlSeparator3.BackColor = System.Drawing.Color.White
        Me.CtrlSeparator3.Location = New System.Drawing.Point(10, 36)
        Me.CtrlSeparator3.Name = "CtrlSeparator3"
        Me.CtrlSeparator3.Size = New System.Drawing.Size(177, 16)
        Me.CtrlSeparator3.TabIndex = 254
        '
        'lblViewUserNotes
        '
        Me.lblViewUserNotes.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblViewUserNotes.BackColor = System.Drawing.Color.White
        Me.lblViewUserNotes.LinkImage = CType(resources.GetObject("lblViewUserNotes.LinkImage"), System.Drawing.Image)
        Me.lblViewUserNotes.LinkText = "View User Notes"
        Me.lblViewUserNotes.Location = New System.Drawing.Point(4, 49)
        Me.lblViewUserNotes.Name = "lblViewUserNotes"
        Me.lblViewUserNotes.Size = New System.Drawing.Size(203, 28)
        Me.lblViewUserNotes.TabIndex = 252
        '
        'lblViewUserJobHistory
        '
        Me.lblViewUserJobHistory.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblViewUserJobHistory.BackColor = System.Drawing.Color.White
        Me.lblViewUserJobHistory.LinkImage = CType(resources.GetObject("lblViewUserJobHistory.LinkImage"), System.Drawing.Image)
        Me.lblViewUserJobHistory.LinkText = "View User Job History"
        Me.lblViewUserJobHistory.Location = New System.Drawing.Point(4, 77)
        Me.lblViewUserJobHistory.Name = "lblViewUserJobHistory"
        Me.lblViewUserJobHistory.Size = New System.Drawing.Size(203, 28)
        Me.lblViewUserJobHistory.TabIndex = 253
        '
        'lblUserRestrictions
        '
        Me.lblUserRestrictions.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.lblUserRestrictions.BackColor = System.Drawing.Color.White
        Me.lblUserRestrictions.LinkImage = CType(resources.GetObject("lblUserRestrictions.LinkImage"), System.Drawing.Image)
        Me.lblUserRestrictions.LinkText = "Change Permissions && Restrictions for this User"
        Me.lblUserRestrictions.Location = New System.Drawing.Point(4, 4)
        Me.lblUserRestrictions.Name = "lblUserRestrictions"
        Me.lblUserRestrictions.Size = New System.Drawing.Size(199, 34)
        Me.lblUserRestrictions.TabIndex = 251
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
        Me.CtrlPanelHeader3.Size = New System.Drawing.Size(197, 30)
        Me.CtrlPanelHeader3.TabIndex = 1
        Me.CtrlPanelHeader3.Title = "User Tasks"
        '
        'DataTrackPanel1
        '
        Me.DataTrackPanel1.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.DataTrackPanel1.AutoPaintBorder = True
        Me.DataTrackPanel1.BackColor = System.Drawing.Color.FromArgb(CType(85, Byte), CType(130, Byte), CType(210, Byte))
        Me.DataTrackPanel1.Controls.Add(Me.pnlMidUserInformation)
        Me.DataTrackPanel1.Controls.Add(Me.ctrlPnlHeaderUserInformation)
        Me.DataTrackPanel1.DockPadding.All = 1
        Me.DataTrackPanel1.Location = New System.Drawing.Point(8, 10)
        Me.DataTrackPanel1.MaximumSize = 200
        Me.DataTrackPanel1.MinimizationMode = FenraNor.TheMinimizationMode.CompleteMinimize
        Me.DataTrackPanel1.MinimumSize = 32
        Me.DataTrackPanel1.Name = "DataTrackPanel1"
        Me.DataTrackPanel1.Size = New System.Drawing.Size(199, 138)
        Me.DataTrackPanel1.TabIndex = 338
        '
        'pnlMidUserInformation
        '
        Me.pnlMidUserInformation.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right)
        Me.pnlMidUserInformation.BackColor = System.Drawing.Color.White
        Me.pnlMidUserInformation.Controls.Add(Me.chkUserTechnician)
        Me.pnlMidUserInformation.Controls.Add(Me.chkUserAdministrator)
        Me.pnlMidUserInformation.Controls.Add(Me.chkUserRequester)
        Me.pnlMidUserInformation.Controls.Add(Me.CtrlTextSeparator2)
        Me.pnlMidUserInformation.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidUserInformation.Name = "pnlMidUserInformation"
        Me.pnlMidUserInformation.Size = New System.Drawing.Size(197, 105)
        Me.pnlMidUserInformation.TabIndex = 0
        '
        'chkUserTechnician
        '
        Me.chkUserTechnician.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUserTechnician.Location = New System.Drawing.Point(13, 73)
        Me.chkUserTechnician.Name = "chkUserTechnician"
        Me.chkUserTechnician.Size = New System.Drawing.Size(177, 24)
        Me.chkUserTechnician.TabIndex = 278
        Me.chkUserTechnician.Text = "Technician"
        '
        'chkUserAdministrator
        '
        Me.chkUserAdministrator.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUserAdministrator.Location = New System.Drawing.Point(13, 50)
        Me.chkUserAdministrator.Name = "chkUserAdministrator"
        Me.chkUserAdministrator.Size = New System.Drawing.Size(177, 24)
        Me.chkUserAdministrator.TabIndex = 277
        Me.chkUserAdministrator.Text = "Administrator"
        '
        'chkUserRequester
        '
        Me.chkUserRequester.Checked = True
        Me.chkUserRequester.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUserRequester.Location = New System.Drawing.Point(13, 27)
        Me.chkUserRequester.Name = "chkUserRequester"
        Me.chkUserRequester.Size = New System.Drawing.Size(177, 24)
        Me.chkUserRequester.TabIndex = 276
        Me.chkUserRequester.TabStop = True
        Me.chkUserRequester.Text = "Staff Member"
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Anchor = (System.Windows.Forms.AnchorStyles.Top Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(9, 5)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Type of User"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(183, 16)
        Me.CtrlTextSeparator2.TabIndex = 275
        '
        'ctrlPnlHeaderUserInformation
        '
        Me.ctrlPnlHeaderUserInformation.BackColor = System.Drawing.Color.White
        Me.ctrlPnlHeaderUserInformation.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlPnlHeaderUserInformation.DockPadding.Left = 10
        Me.ctrlPnlHeaderUserInformation.Inverted = False
        Me.ctrlPnlHeaderUserInformation.Location = New System.Drawing.Point(1, 1)
        Me.ctrlPnlHeaderUserInformation.Name = "ctrlPnlHeaderUserInformation"
        Me.ctrlPnlHeaderUserInformation.ShowCloseBox = False
        Me.ctrlPnlHeaderUserInformation.Size = New System.Drawing.Size(197, 30)
        Me.ctrlPnlHeaderUserInformation.TabIndex = 1
        Me.ctrlPnlHeaderUserInformation.Title = "User Information"
        '
        'pnlMain
        '
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.pnlManagement_Search)
        Me.Controls.Add(Me.pnlManagement_UserInformation)
        Me.Controls.Add(Me.pnlManagement_Users)
        Me.Controls.Add(Me.pnlManagement_RecycleBin)
        Me.Controls.Add(Me.pnlManagement_Archives)
        Me.Controls.Add(Me.pnlManagement_WorkOrders)
        Me.Controls.Add(Me.pnlManagement_Folders)
        Me.Controls.Add(Me.pnlManagement_WorkOrderInformation)
        Me.Name = "pnlMain"
        Me.Size = New System.Drawing.Size(214, 759)
        Me.pnlFenraNor.ResumeLayout(False)
        Me.pnlMidFenraNor.ResumeLayout(False)
        Me.pnlDetails.ResumeLayout(False)
        Me.pnlMidDetails.ResumeLayout(False)
        Me.pnlManagement_WorkOrders.ResumeLayout(False)
        Me.pnlManagement_Archives.ResumeLayout(False)
        Me.pnlFenraNor2.ResumeLayout(False)
        Me.pnlMidFenraNor2.ResumeLayout(False)
        Me.pnlManagement_RecycleBin.ResumeLayout(False)
        Me.pnlFenraNor3.ResumeLayout(False)
        Me.pnlMidFenraNor3.ResumeLayout(False)
        Me.pnlManagement_Users.ResumeLayout(False)
        Me.pnlTasks.ResumeLayout(False)
        Me.pnlMidUsers.ResumeLayout(False)
        Me.pnlManagement_Search.ResumeLayout(False)
        Me.pnlMainSearch.ResumeLayout(False)
        Me.pnlMidSearch.ResumeLayout(False)
        Me.pnlSearchLink.ResumeLayout(False)
        Me.pnlFolderBrowse.ResumeLayout(False)
        Me.pnlManagement_WorkOrderInformation.ResumeLayout(False)
        Me.DataTrackPanel6.ResumeLayout(False)
        Me.pnlMidWorkOrderTasks.ResumeLayout(False)
        Me.DataTrackPanel3.ResumeLayout(False)
        Me.pnlMidApproved.ResumeLayout(False)
        Me.pnlRequesterInformationBack.ResumeLayout(False)
        Me.pnlMidRequester.ResumeLayout(False)
        Me.DataTrackPanel4.ResumeLayout(False)
        Me.pnlMidTechnician.ResumeLayout(False)
        Me.pnlManagement_Folders.ResumeLayout(False)
        Me.DataTrackPanel5.ResumeLayout(False)
        Me.pnlMidFolders.ResumeLayout(False)
        Me.pnlManagement_UserInformation.ResumeLayout(False)
        Me.pnlJobHistoryDetails.ResumeLayout(False)
        Me.pnlMidDetails2.ResumeLayout(False)
        Me.DataTrackPanel2.ResumeLayout(False)
        Me.pnlMidPermissionsRestrictions.ResumeLayout(False)
        Me.DataTrackPanel1.ResumeLayout(False)
        Me.pnlMidUserInformation.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
