Imports FenraNor.ColorScheme
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Core
Imports System.ComponentModel

Partial Public Class frmOfflineExtension
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlSide As System.Windows.Forms.Panel
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents pnlSep As FenraNor.ctrlVerticalSeparator
    Friend WithEvents CtrlSeparator_Standard1 As FenraNor.ctrlSeparator_Standard
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ctrlWorkOrderInformation As FenraNor.ctrlWorkOrderDetailedInformation
    Friend WithEvents lstDisplay As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ctrlHeaderJobResolution As FenraNor.ctrlPanelHeader
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents pnlJobInformation As System.Windows.Forms.Panel
    Friend WithEvents txtDirectory As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstPriority As System.Windows.Forms.ComboBox
    Friend WithEvents btnBrowseDate As System.Windows.Forms.Button
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtProblemDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lstStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSummary As System.Windows.Forms.TextBox
    Friend WithEvents ctrlHeaderJobInformation As FenraNor.ctrlPanelHeader
    Friend WithEvents pnlManagement_WorkOrderInformation As System.Windows.Forms.Panel
    Friend WithEvents DataTrackPanel3 As FenraNor.DataTrackPanel
    Friend WithEvents pnlMidApproved As System.Windows.Forms.Panel
    Friend WithEvents chkApproved As System.Windows.Forms.CheckBox
    Friend WithEvents CtrlTextSeparator1 As FenraNor.ctrlTextSeparator
    Friend WithEvents CtrlPanelHeader4 As FenraNor.ctrlPanelHeader
    Friend WithEvents pnlRequesterInformationBack As FenraNor.DataTrackPanel
    Friend WithEvents pnlMidRequester As System.Windows.Forms.Panel
    Friend WithEvents ctrlTextLocation As FenraNor.ctrlTextSeparator
    Friend WithEvents ctrlTextDept As FenraNor.ctrlTextSeparator
    Friend WithEvents ctrlTextRequester As FenraNor.ctrlTextSeparator
    Friend WithEvents txtRequesterName As System.Windows.Forms.TextBox
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents CtrlPanelHeader5 As FenraNor.ctrlPanelHeader
    Friend WithEvents DataTrackPanel4 As FenraNor.DataTrackPanel
    Friend WithEvents pnlMidTechnician As System.Windows.Forms.Panel
    Friend WithEvents ctrlTextTechnician As FenraNor.ctrlTextSeparator
    Friend WithEvents txtTechnicianName As System.Windows.Forms.TextBox
    Friend WithEvents ctrlHeaderTechnician As FenraNor.ctrlPanelHeader
    Friend WithEvents lblStatus_WorkOrder As System.Windows.Forms.Label
    Friend WithEvents imgWarning2 As System.Windows.Forms.PictureBox
    Friend WithEvents CtrlPanelHeader1 As FenraNor.ctrlPanelHeader
    Friend WithEvents pnlSecurity As FenraNor.DataTrackPanel
    Friend WithEvents pnlMidSecurity As System.Windows.Forms.Panel
    Friend WithEvents CtrlSeparator5 As FenraNor.ctrlSeparator
    Friend WithEvents lblImportedRestrictions As System.Windows.Forms.Label
    Friend WithEvents txtDepartment As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOfflineExtension))
        Me.pnlSide = New System.Windows.Forms.Panel
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.pnlSep = New FenraNor.ctrlVerticalSeparator
        Me.CtrlSeparator_Standard1 = New FenraNor.ctrlSeparator_Standard
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ctrlWorkOrderInformation = New FenraNor.ctrlWorkOrderDetailedInformation
        Me.lstDisplay = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.ctrlHeaderJobResolution = New FenraNor.ctrlPanelHeader
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.pnlJobInformation = New System.Windows.Forms.Panel
        Me.txtDirectory = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstPriority = New System.Windows.Forms.ComboBox
        Me.btnBrowseDate = New System.Windows.Forms.Button
        Me.txtDate = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtProblemDescription = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lstStatus = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSummary = New System.Windows.Forms.TextBox
        Me.ctrlHeaderJobInformation = New FenraNor.ctrlPanelHeader
        Me.pnlManagement_WorkOrderInformation = New System.Windows.Forms.Panel
        Me.DataTrackPanel3 = New FenraNor.DataTrackPanel
        Me.pnlMidApproved = New System.Windows.Forms.Panel
        Me.chkApproved = New System.Windows.Forms.CheckBox
        Me.CtrlTextSeparator1 = New FenraNor.ctrlTextSeparator
        Me.CtrlPanelHeader4 = New FenraNor.ctrlPanelHeader
        Me.pnlRequesterInformationBack = New FenraNor.DataTrackPanel
        Me.pnlMidRequester = New System.Windows.Forms.Panel
        Me.txtDepartment = New System.Windows.Forms.TextBox
        Me.ctrlTextLocation = New FenraNor.ctrlTextSeparator
        Me.ctrlTextDept = New FenraNor.ctrlTextSeparator
        Me.ctrlTextRequester = New FenraNor.ctrlTextSeparator
        Me.txtRequesterName = New System.Windows.Forms.TextBox
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.CtrlPanelHeader5 = New FenraNor.ctrlPanelHeader
        Me.DataTrackPanel4 = New FenraNor.DataTrackPanel
        Me.pnlMidTechnician = New System.Windows.Forms.Panel
        Me.ctrlTextTechnician = New FenraNor.ctrlTextSeparator
        Me.txtTechnicianName = New System.Windows.Forms.TextBox
        Me.ctrlHeaderTechnician = New FenraNor.ctrlPanelHeader
        Me.pnlSecurity = New FenraNor.DataTrackPanel
        Me.pnlMidSecurity = New System.Windows.Forms.Panel
        Me.lblImportedRestrictions = New System.Windows.Forms.Label
        Me.CtrlSeparator5 = New FenraNor.ctrlSeparator
        Me.lblStatus_WorkOrder = New System.Windows.Forms.Label
        Me.imgWarning2 = New System.Windows.Forms.PictureBox
        Me.CtrlPanelHeader1 = New FenraNor.ctrlPanelHeader
        Me.pnlSide.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        Me.pnlJobInformation.SuspendLayout()
        Me.pnlManagement_WorkOrderInformation.SuspendLayout()
        Me.DataTrackPanel3.SuspendLayout()
        Me.pnlMidApproved.SuspendLayout()
        Me.pnlRequesterInformationBack.SuspendLayout()
        Me.pnlMidRequester.SuspendLayout()
        Me.DataTrackPanel4.SuspendLayout()
        Me.pnlMidTechnician.SuspendLayout()
        Me.pnlSecurity.SuspendLayout()
        Me.pnlMidSecurity.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSide
        '
        Me.pnlSide.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlSide.Controls.Add(Me.btnPrint)
        Me.pnlSide.Controls.Add(Me.btnOK)
        Me.pnlSide.Controls.Add(Me.btnClose)
        Me.pnlSide.Controls.Add(Me.pnlSep)
        Me.pnlSide.Controls.Add(Me.CtrlSeparator_Standard1)
        Me.pnlSide.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlSide.Location = New System.Drawing.Point(705, 0)
        Me.pnlSide.Name = "pnlSide"
        Me.pnlSide.Size = New System.Drawing.Size(114, 636)
        Me.pnlSide.TabIndex = 282
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnPrint.Enabled = False
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(12, 87)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(90, 23)
        Me.btnPrint.TabIndex = 279
        Me.btnPrint.Text = "Print"
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnOK.Enabled = False
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(12, 16)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 23)
        Me.btnOK.TabIndex = 277
        Me.btnOK.Text = "&Save"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnClose.Enabled = False
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(12, 45)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 23)
        Me.btnClose.TabIndex = 278
        Me.btnClose.Text = "&Close"
        '
        'pnlSep
        '
        Me.pnlSep.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlSep.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlSep.Location = New System.Drawing.Point(-7, -7)
        Me.pnlSep.Name = "pnlSep"
        Me.pnlSep.Size = New System.Drawing.Size(16, 651)
        Me.pnlSep.TabIndex = 4
        '
        'CtrlSeparator_Standard1
        '
        Me.CtrlSeparator_Standard1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CtrlSeparator_Standard1.Location = New System.Drawing.Point(3, 72)
        Me.CtrlSeparator_Standard1.Name = "CtrlSeparator_Standard1"
        Me.CtrlSeparator_Standard1.Size = New System.Drawing.Size(109, 14)
        Me.CtrlSeparator_Standard1.TabIndex = 4
        '
        'pnlMain
        '
        Me.pnlMain.AutoScroll = True
        Me.pnlMain.AutoScrollMinSize = New System.Drawing.Size(450, 371)
        Me.pnlMain.Controls.Add(Me.pnlBottom)
        Me.pnlMain.Controls.Add(Me.pnlTop)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.DockPadding.All = 5
        Me.pnlMain.Location = New System.Drawing.Point(205, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(500, 636)
        Me.pnlMain.TabIndex = 284
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.Panel2)
        Me.pnlBottom.Controls.Add(Me.ctrlHeaderJobResolution)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBottom.Location = New System.Drawing.Point(5, 359)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(490, 272)
        Me.pnlBottom.TabIndex = 243
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ctrlWorkOrderInformation)
        Me.Panel2.Controls.Add(Me.lstDisplay)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 26)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(490, 246)
        Me.Panel2.TabIndex = 241
        '
        'ctrlWorkOrderInformation
        '
        Me.ctrlWorkOrderInformation.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctrlWorkOrderInformation.Location = New System.Drawing.Point(0, 34)
        Me.ctrlWorkOrderInformation.Name = "ctrlWorkOrderInformation"
        Me.ctrlWorkOrderInformation.Size = New System.Drawing.Size(490, 212)
        Me.ctrlWorkOrderInformation.TabIndex = 108
        Me.ctrlWorkOrderInformation.WorkOrderInformationMode = TheWorkOrderInformationMode.Comments
        Me.ctrlWorkOrderInformation.WorkOrderParent = Nothing
        '
        'lstDisplay
        '
        Me.lstDisplay.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDisplay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDisplay.Items.AddRange(New Object() {"Job Resolution (Date Completed, Charge, Hours, and Comments)", "Itemized Task List"})
        Me.lstDisplay.Location = New System.Drawing.Point(96, 8)
        Me.lstDisplay.Name = "lstDisplay"
        Me.lstDisplay.Size = New System.Drawing.Size(386, 21)
        Me.lstDisplay.TabIndex = 107
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 20)
        Me.Label10.TabIndex = 239
        Me.Label10.Text = "Display:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctrlHeaderJobResolution
        '
        Me.ctrlHeaderJobResolution.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ctrlHeaderJobResolution.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlHeaderJobResolution.DockPadding.Left = 9
        Me.ctrlHeaderJobResolution.Inverted = True
        Me.ctrlHeaderJobResolution.Location = New System.Drawing.Point(0, 0)
        Me.ctrlHeaderJobResolution.Name = "ctrlHeaderJobResolution"
        Me.ctrlHeaderJobResolution.ShowCloseBox = False
        Me.ctrlHeaderJobResolution.Size = New System.Drawing.Size(490, 26)
        Me.ctrlHeaderJobResolution.TabIndex = 235
        Me.ctrlHeaderJobResolution.Title = "Job Resolution"
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.pnlJobInformation)
        Me.pnlTop.Controls.Add(Me.ctrlHeaderJobInformation)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(5, 5)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(490, 354)
        Me.pnlTop.TabIndex = 242
        '
        'pnlJobInformation
        '
        Me.pnlJobInformation.Controls.Add(Me.txtDirectory)
        Me.pnlJobInformation.Controls.Add(Me.Label2)
        Me.pnlJobInformation.Controls.Add(Me.Label1)
        Me.pnlJobInformation.Controls.Add(Me.lstPriority)
        Me.pnlJobInformation.Controls.Add(Me.btnBrowseDate)
        Me.pnlJobInformation.Controls.Add(Me.txtDate)
        Me.pnlJobInformation.Controls.Add(Me.Label14)
        Me.pnlJobInformation.Controls.Add(Me.txtProblemDescription)
        Me.pnlJobInformation.Controls.Add(Me.Label6)
        Me.pnlJobInformation.Controls.Add(Me.Label19)
        Me.pnlJobInformation.Controls.Add(Me.lstStatus)
        Me.pnlJobInformation.Controls.Add(Me.Label5)
        Me.pnlJobInformation.Controls.Add(Me.txtSummary)
        Me.pnlJobInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlJobInformation.Enabled = False
        Me.pnlJobInformation.Location = New System.Drawing.Point(0, 26)
        Me.pnlJobInformation.Name = "pnlJobInformation"
        Me.pnlJobInformation.Size = New System.Drawing.Size(490, 328)
        Me.pnlJobInformation.TabIndex = 109
        '
        'txtDirectory
        '
        Me.txtDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDirectory.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDirectory.Location = New System.Drawing.Point(96, 40)
        Me.txtDirectory.Name = "txtDirectory"
        Me.txtDirectory.ReadOnly = True
        Me.txtDirectory.Size = New System.Drawing.Size(185, 21)
        Me.txtDirectory.TabIndex = 900
        Me.txtDirectory.Text = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 20)
        Me.Label2.TabIndex = 104
        Me.Label2.Text = "Folder:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(295, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 21)
        Me.Label1.TabIndex = 103
        Me.Label1.Text = "Priority:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstPriority
        '
        Me.lstPriority.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstPriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstPriority.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstPriority.Items.AddRange(New Object() {"High", "Medium", "Low"})
        Me.lstPriority.Location = New System.Drawing.Point(350, 40)
        Me.lstPriority.Name = "lstPriority"
        Me.lstPriority.Size = New System.Drawing.Size(132, 21)
        Me.lstPriority.TabIndex = 102
        '
        'btnBrowseDate
        '
        Me.btnBrowseDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowseDate.Location = New System.Drawing.Point(459, 72)
        Me.btnBrowseDate.Name = "btnBrowseDate"
        Me.btnBrowseDate.Size = New System.Drawing.Size(23, 20)
        Me.btnBrowseDate.TabIndex = 105
        Me.btnBrowseDate.Text = "..."
        '
        'txtDate
        '
        Me.txtDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDate.Location = New System.Drawing.Point(350, 72)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(102, 20)
        Me.txtDate.TabIndex = 104
        Me.txtDate.Text = ""
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(295, 72)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(44, 20)
        Me.Label14.TabIndex = 99
        Me.Label14.Text = "Date:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtProblemDescription
        '
        Me.txtProblemDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProblemDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProblemDescription.Location = New System.Drawing.Point(96, 104)
        Me.txtProblemDescription.MaxLength = 0
        Me.txtProblemDescription.Multiline = True
        Me.txtProblemDescription.Name = "txtProblemDescription"
        Me.txtProblemDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtProblemDescription.Size = New System.Drawing.Size(386, 216)
        Me.txtProblemDescription.TabIndex = 106
        Me.txtProblemDescription.Text = ""
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 21)
        Me.Label6.TabIndex = 87
        Me.Label6.Text = "Summary:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 104)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(80, 24)
        Me.Label19.TabIndex = 97
        Me.Label19.Text = "Description:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstStatus
        '
        Me.lstStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstStatus.Items.AddRange(New Object() {"Completed", "Started", "Pending"})
        Me.lstStatus.Location = New System.Drawing.Point(96, 72)
        Me.lstStatus.Name = "lstStatus"
        Me.lstStatus.Size = New System.Drawing.Size(185, 21)
        Me.lstStatus.TabIndex = 103
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 21)
        Me.Label5.TabIndex = 88
        Me.Label5.Text = "Status:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSummary
        '
        Me.txtSummary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSummary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSummary.Location = New System.Drawing.Point(96, 8)
        Me.txtSummary.Name = "txtSummary"
        Me.txtSummary.Size = New System.Drawing.Size(386, 20)
        Me.txtSummary.TabIndex = 100
        Me.txtSummary.Text = ""
        '
        'ctrlHeaderJobInformation
        '
        Me.ctrlHeaderJobInformation.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ctrlHeaderJobInformation.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlHeaderJobInformation.DockPadding.Left = 9
        Me.ctrlHeaderJobInformation.Inverted = True
        Me.ctrlHeaderJobInformation.Location = New System.Drawing.Point(0, 0)
        Me.ctrlHeaderJobInformation.Name = "ctrlHeaderJobInformation"
        Me.ctrlHeaderJobInformation.ShowCloseBox = False
        Me.ctrlHeaderJobInformation.Size = New System.Drawing.Size(490, 26)
        Me.ctrlHeaderJobInformation.TabIndex = 236
        Me.ctrlHeaderJobInformation.Title = "Job Information"
        '
        'pnlManagement_WorkOrderInformation
        '
        Me.pnlManagement_WorkOrderInformation.AutoScroll = True
        Me.pnlManagement_WorkOrderInformation.Controls.Add(Me.DataTrackPanel3)
        Me.pnlManagement_WorkOrderInformation.Controls.Add(Me.pnlRequesterInformationBack)
        Me.pnlManagement_WorkOrderInformation.Controls.Add(Me.DataTrackPanel4)
        Me.pnlManagement_WorkOrderInformation.Controls.Add(Me.pnlSecurity)
        Me.pnlManagement_WorkOrderInformation.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlManagement_WorkOrderInformation.Location = New System.Drawing.Point(0, 0)
        Me.pnlManagement_WorkOrderInformation.Name = "pnlManagement_WorkOrderInformation"
        Me.pnlManagement_WorkOrderInformation.Size = New System.Drawing.Size(205, 636)
        Me.pnlManagement_WorkOrderInformation.TabIndex = 351
        '
        'DataTrackPanel3
        '
        Me.DataTrackPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataTrackPanel3.AutoPaintBorder = True
        Me.DataTrackPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.DataTrackPanel3.Controls.Add(Me.pnlMidApproved)
        Me.DataTrackPanel3.Controls.Add(Me.CtrlPanelHeader4)
        Me.DataTrackPanel3.DockPadding.All = 1
        Me.DataTrackPanel3.Location = New System.Drawing.Point(8, 330)
        Me.DataTrackPanel3.MaximumSize = 0
        Me.DataTrackPanel3.MinimizationMode = FenraNor.TheMinimizationMode.MinimumSizeByContent
        Me.DataTrackPanel3.MinimumSize = 32
        Me.DataTrackPanel3.Name = "DataTrackPanel3"
        Me.DataTrackPanel3.Size = New System.Drawing.Size(190, 100)
        Me.DataTrackPanel3.TabIndex = 336
        '
        'pnlMidApproved
        '
        Me.pnlMidApproved.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMidApproved.BackColor = System.Drawing.Color.White
        Me.pnlMidApproved.Controls.Add(Me.chkApproved)
        Me.pnlMidApproved.Controls.Add(Me.CtrlTextSeparator1)
        Me.pnlMidApproved.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidApproved.Name = "pnlMidApproved"
        Me.pnlMidApproved.Size = New System.Drawing.Size(188, 67)
        Me.pnlMidApproved.TabIndex = 0
        '
        'chkApproved
        '
        Me.chkApproved.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkApproved.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkApproved.Location = New System.Drawing.Point(13, 32)
        Me.chkApproved.Name = "chkApproved"
        Me.chkApproved.Size = New System.Drawing.Size(164, 24)
        Me.chkApproved.TabIndex = 303
        Me.chkApproved.Text = "&Work Order Approved"
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(10, 7)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "Approved"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(174, 16)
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
        Me.CtrlPanelHeader4.Size = New System.Drawing.Size(188, 30)
        Me.CtrlPanelHeader4.TabIndex = 1
        Me.CtrlPanelHeader4.Title = "Work Order Approval"
        '
        'pnlRequesterInformationBack
        '
        Me.pnlRequesterInformationBack.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlRequesterInformationBack.AutoPaintBorder = True
        Me.pnlRequesterInformationBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.pnlRequesterInformationBack.Controls.Add(Me.pnlMidRequester)
        Me.pnlRequesterInformationBack.Controls.Add(Me.CtrlPanelHeader5)
        Me.pnlRequesterInformationBack.DockPadding.All = 1
        Me.pnlRequesterInformationBack.Location = New System.Drawing.Point(8, 120)
        Me.pnlRequesterInformationBack.MaximumSize = 0
        Me.pnlRequesterInformationBack.MinimizationMode = FenraNor.TheMinimizationMode.MinimumSizeByContent
        Me.pnlRequesterInformationBack.MinimumSize = 32
        Me.pnlRequesterInformationBack.Name = "pnlRequesterInformationBack"
        Me.pnlRequesterInformationBack.Size = New System.Drawing.Size(190, 200)
        Me.pnlRequesterInformationBack.TabIndex = 65
        '
        'pnlMidRequester
        '
        Me.pnlMidRequester.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMidRequester.BackColor = System.Drawing.Color.White
        Me.pnlMidRequester.Controls.Add(Me.txtDepartment)
        Me.pnlMidRequester.Controls.Add(Me.ctrlTextLocation)
        Me.pnlMidRequester.Controls.Add(Me.ctrlTextDept)
        Me.pnlMidRequester.Controls.Add(Me.ctrlTextRequester)
        Me.pnlMidRequester.Controls.Add(Me.txtRequesterName)
        Me.pnlMidRequester.Controls.Add(Me.txtLocation)
        Me.pnlMidRequester.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidRequester.Name = "pnlMidRequester"
        Me.pnlMidRequester.Size = New System.Drawing.Size(188, 167)
        Me.pnlMidRequester.TabIndex = 0
        '
        'txtDepartment
        '
        Me.txtDepartment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDepartment.Location = New System.Drawing.Point(13, 83)
        Me.txtDepartment.Name = "txtDepartment"
        Me.txtDepartment.Size = New System.Drawing.Size(166, 20)
        Me.txtDepartment.TabIndex = 503
        Me.txtDepartment.Text = ""
        '
        'ctrlTextLocation
        '
        Me.ctrlTextLocation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctrlTextLocation.Location = New System.Drawing.Point(10, 112)
        Me.ctrlTextLocation.Name = "ctrlTextLocation"
        Me.ctrlTextLocation.SeparatorText = "Location"
        Me.ctrlTextLocation.Size = New System.Drawing.Size(174, 16)
        Me.ctrlTextLocation.TabIndex = 275
        '
        'ctrlTextDept
        '
        Me.ctrlTextDept.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctrlTextDept.Location = New System.Drawing.Point(10, 60)
        Me.ctrlTextDept.Name = "ctrlTextDept"
        Me.ctrlTextDept.SeparatorText = "Department"
        Me.ctrlTextDept.Size = New System.Drawing.Size(174, 16)
        Me.ctrlTextDept.TabIndex = 274
        '
        'ctrlTextRequester
        '
        Me.ctrlTextRequester.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctrlTextRequester.Location = New System.Drawing.Point(10, 7)
        Me.ctrlTextRequester.Name = "ctrlTextRequester"
        Me.ctrlTextRequester.SeparatorText = "Requester"
        Me.ctrlTextRequester.Size = New System.Drawing.Size(174, 16)
        Me.ctrlTextRequester.TabIndex = 273
        '
        'txtRequesterName
        '
        Me.txtRequesterName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRequesterName.Location = New System.Drawing.Point(13, 30)
        Me.txtRequesterName.Name = "txtRequesterName"
        Me.txtRequesterName.Size = New System.Drawing.Size(166, 20)
        Me.txtRequesterName.TabIndex = 500
        Me.txtRequesterName.Text = ""
        '
        'txtLocation
        '
        Me.txtLocation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocation.Location = New System.Drawing.Point(13, 135)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(166, 20)
        Me.txtLocation.TabIndex = 502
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
        Me.CtrlPanelHeader5.Size = New System.Drawing.Size(188, 30)
        Me.CtrlPanelHeader5.TabIndex = 1
        Me.CtrlPanelHeader5.Title = "Requester Information"
        '
        'DataTrackPanel4
        '
        Me.DataTrackPanel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataTrackPanel4.AutoPaintBorder = True
        Me.DataTrackPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.DataTrackPanel4.Controls.Add(Me.pnlMidTechnician)
        Me.DataTrackPanel4.Controls.Add(Me.ctrlHeaderTechnician)
        Me.DataTrackPanel4.DockPadding.All = 1
        Me.DataTrackPanel4.Location = New System.Drawing.Point(8, 10)
        Me.DataTrackPanel4.MaximumSize = 0
        Me.DataTrackPanel4.MinimizationMode = FenraNor.TheMinimizationMode.MinimumSizeByContent
        Me.DataTrackPanel4.MinimumSize = 32
        Me.DataTrackPanel4.Name = "DataTrackPanel4"
        Me.DataTrackPanel4.Size = New System.Drawing.Size(190, 100)
        Me.DataTrackPanel4.TabIndex = 335
        '
        'pnlMidTechnician
        '
        Me.pnlMidTechnician.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMidTechnician.BackColor = System.Drawing.Color.White
        Me.pnlMidTechnician.Controls.Add(Me.ctrlTextTechnician)
        Me.pnlMidTechnician.Controls.Add(Me.txtTechnicianName)
        Me.pnlMidTechnician.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidTechnician.Name = "pnlMidTechnician"
        Me.pnlMidTechnician.Size = New System.Drawing.Size(188, 67)
        Me.pnlMidTechnician.TabIndex = 0
        '
        'ctrlTextTechnician
        '
        Me.ctrlTextTechnician.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctrlTextTechnician.Location = New System.Drawing.Point(10, 7)
        Me.ctrlTextTechnician.Name = "ctrlTextTechnician"
        Me.ctrlTextTechnician.SeparatorText = "Technician(s)"
        Me.ctrlTextTechnician.Size = New System.Drawing.Size(174, 16)
        Me.ctrlTextTechnician.TabIndex = 272
        '
        'txtTechnicianName
        '
        Me.txtTechnicianName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTechnicianName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTechnicianName.Location = New System.Drawing.Point(13, 30)
        Me.txtTechnicianName.Name = "txtTechnicianName"
        Me.txtTechnicianName.ReadOnly = True
        Me.txtTechnicianName.Size = New System.Drawing.Size(166, 21)
        Me.txtTechnicianName.TabIndex = 271
        Me.txtTechnicianName.Text = ""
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
        Me.ctrlHeaderTechnician.Size = New System.Drawing.Size(188, 30)
        Me.ctrlHeaderTechnician.TabIndex = 1
        Me.ctrlHeaderTechnician.Title = "Technician Information"
        '
        'pnlSecurity
        '
        Me.pnlSecurity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSecurity.AutoPaintBorder = True
        Me.pnlSecurity.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.pnlSecurity.Controls.Add(Me.pnlMidSecurity)
        Me.pnlSecurity.Controls.Add(Me.CtrlPanelHeader1)
        Me.pnlSecurity.DockPadding.All = 1
        Me.pnlSecurity.Location = New System.Drawing.Point(8, 440)
        Me.pnlSecurity.MaximumSize = 130
        Me.pnlSecurity.MinimizationMode = FenraNor.TheMinimizationMode.MinimumSizeByContent
        Me.pnlSecurity.MinimumSize = 32
        Me.pnlSecurity.Name = "pnlSecurity"
        Me.pnlSecurity.Size = New System.Drawing.Size(190, 156)
        Me.pnlSecurity.TabIndex = 341
        '
        'pnlMidSecurity
        '
        Me.pnlMidSecurity.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMidSecurity.BackColor = System.Drawing.Color.White
        Me.pnlMidSecurity.Controls.Add(Me.lblImportedRestrictions)
        Me.pnlMidSecurity.Controls.Add(Me.CtrlSeparator5)
        Me.pnlMidSecurity.Controls.Add(Me.lblStatus_WorkOrder)
        Me.pnlMidSecurity.Controls.Add(Me.imgWarning2)
        Me.pnlMidSecurity.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidSecurity.Name = "pnlMidSecurity"
        Me.pnlMidSecurity.Size = New System.Drawing.Size(188, 123)
        Me.pnlMidSecurity.TabIndex = 0
        '
        'lblImportedRestrictions
        '
        Me.lblImportedRestrictions.Location = New System.Drawing.Point(10, 86)
        Me.lblImportedRestrictions.Name = "lblImportedRestrictions"
        Me.lblImportedRestrictions.Size = New System.Drawing.Size(164, 27)
        Me.lblImportedRestrictions.TabIndex = 245
        Me.lblImportedRestrictions.Text = "Imported Restrictions From:"
        '
        'CtrlSeparator5
        '
        Me.CtrlSeparator5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator5.BackColor = System.Drawing.Color.White
        Me.CtrlSeparator5.Location = New System.Drawing.Point(4, 67)
        Me.CtrlSeparator5.Name = "CtrlSeparator5"
        Me.CtrlSeparator5.Size = New System.Drawing.Size(176, 16)
        Me.CtrlSeparator5.TabIndex = 244
        '
        'lblStatus_WorkOrder
        '
        Me.lblStatus_WorkOrder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus_WorkOrder.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus_WorkOrder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus_WorkOrder.Location = New System.Drawing.Point(35, 10)
        Me.lblStatus_WorkOrder.Name = "lblStatus_WorkOrder"
        Me.lblStatus_WorkOrder.Size = New System.Drawing.Size(153, 56)
        Me.lblStatus_WorkOrder.TabIndex = 1
        Me.lblStatus_WorkOrder.Text = "Restrictions imposed upon this work order may be preventing you from modifying so" & _
            "me fields."
        '
        'imgWarning2
        '
        Me.imgWarning2.BackColor = System.Drawing.Color.Transparent
        Me.imgWarning2.Image = CType(resources.GetObject("imgWarning2.Image"), System.Drawing.Image)
        Me.imgWarning2.Location = New System.Drawing.Point(13, 14)
        Me.imgWarning2.Name = "imgWarning2"
        Me.imgWarning2.Size = New System.Drawing.Size(16, 16)
        Me.imgWarning2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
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
        'frmOfflineExtension
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(819, 636)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlSide)
        Me.Controls.Add(Me.pnlManagement_WorkOrderInformation)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmOfflineExtension"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmOfflineExtension"
        Me.pnlSide.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlJobInformation.ResumeLayout(False)
        Me.pnlManagement_WorkOrderInformation.ResumeLayout(False)
        Me.DataTrackPanel3.ResumeLayout(False)
        Me.pnlMidApproved.ResumeLayout(False)
        Me.pnlRequesterInformationBack.ResumeLayout(False)
        Me.pnlMidRequester.ResumeLayout(False)
        Me.DataTrackPanel4.ResumeLayout(False)
        Me.pnlMidTechnician.ResumeLayout(False)
        Me.pnlSecurity.ResumeLayout(False)
        Me.pnlMidSecurity.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
