Partial Class ctrlWorkOrder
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctrlWorkOrder))
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtProblemDescription = New System.Windows.Forms.TextBox()
        Me.lstStatus = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtSummary = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pnlJobInformation = New System.Windows.Forms.Panel()
        Me.btnDirectory = New System.Windows.Forms.Button()
        Me.txtDirectory = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstPriority = New System.Windows.Forms.ComboBox()
        Me.btnBrowseDate = New System.Windows.Forms.Button()
        Me.txtDate = New System.Windows.Forms.TextBox()
        Me.pnlSide = New System.Windows.Forms.Panel()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.pnlSep = New FenraNor.ctrlVerticalSeparator()
        Me.CtrlSeparator_Standard1 = New FenraNor.ctrlSeparator_Standard()
        Me.ctrlHeaderJobResolution = New FenraNor.ctrlPanelHeader()
        Me.ctrlHeaderJobInformation = New FenraNor.ctrlPanelHeader()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ctrlWorkOrderInformation = New FenraNor.ctrlWorkOrderDetailedInformation()
        Me.lstDisplay = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.pnlStat = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.imgWarning = New System.Windows.Forms.PictureBox()
        Me.lblStat = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.DraderelBalloon = New FenraNor.DraderelBalloon.BalloonManager()
        Me.pnlJobInformation.SuspendLayout()
        Me.pnlSide.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        Me.pnlStat.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(334, 72)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(44, 20)
        Me.Label14.TabIndex = 99
        Me.Label14.Text = "Date:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.txtProblemDescription.Size = New System.Drawing.Size(425, 216)
        Me.txtProblemDescription.TabIndex = 106
        Me.txtProblemDescription.Text = ""
        '
        'lstStatus
        '
        Me.lstStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstStatus.Items.AddRange(New Object() {"Completed", "Started", "Pending"})
        Me.lstStatus.Location = New System.Drawing.Point(96, 72)
        Me.lstStatus.Name = "lstStatus"
        Me.lstStatus.Size = New System.Drawing.Size(224, 21)
        Me.lstStatus.TabIndex = 103
        Me.ToolTip.SetToolTip(Me.lstStatus, "The status field represents the current status of the work order.")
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
        Me.txtSummary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSummary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSummary.Location = New System.Drawing.Point(96, 8)
        Me.txtSummary.Name = "txtSummary"
        Me.txtSummary.Size = New System.Drawing.Size(425, 20)
        Me.txtSummary.TabIndex = 100
        Me.txtSummary.Text = ""
        Me.ToolTip.SetToolTip(Me.txtSummary, "The summary field gives a brief description of the work order.  It's the only req" & _
                "uired field.")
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
        'pnlJobInformation
        '
        Me.pnlJobInformation.Controls.Add(Me.btnDirectory)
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
        Me.pnlJobInformation.Size = New System.Drawing.Size(529, 328)
        Me.pnlJobInformation.TabIndex = 109
        '
        'btnDirectory
        '
        Me.btnDirectory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDirectory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDirectory.Location = New System.Drawing.Point(297, 40)
        Me.btnDirectory.Name = "btnDirectory"
        Me.btnDirectory.Size = New System.Drawing.Size(23, 20)
        Me.btnDirectory.TabIndex = 101
        Me.btnDirectory.Text = "..."
        Me.ToolTip.SetToolTip(Me.btnDirectory, "Click here to change the folder this work order is in.  When you create/save the " & _
                "work order, it will go into the folder you select.")
        '
        'txtDirectory
        '
        Me.txtDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDirectory.Location = New System.Drawing.Point(96, 40)
        Me.txtDirectory.Name = "txtDirectory"
        Me.txtDirectory.ReadOnly = True
        Me.txtDirectory.Size = New System.Drawing.Size(193, 20)
        Me.txtDirectory.TabIndex = 900
        Me.txtDirectory.Text = ""
        Me.ToolTip.SetToolTip(Me.txtDirectory, "This field shows the folder in which the work order is placed.  To save the work " & _
                "order into a different folder, click the button next to this field.")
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
        Me.Label1.Location = New System.Drawing.Point(334, 40)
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
        Me.lstPriority.Location = New System.Drawing.Point(389, 40)
        Me.lstPriority.Name = "lstPriority"
        Me.lstPriority.Size = New System.Drawing.Size(132, 21)
        Me.lstPriority.TabIndex = 102
        '
        'btnBrowseDate
        '
        Me.btnBrowseDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowseDate.Location = New System.Drawing.Point(498, 72)
        Me.btnBrowseDate.Name = "btnBrowseDate"
        Me.btnBrowseDate.Size = New System.Drawing.Size(23, 20)
        Me.btnBrowseDate.TabIndex = 105
        Me.btnBrowseDate.Text = "..."
        '
        'txtDate
        '
        Me.txtDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDate.Location = New System.Drawing.Point(389, 72)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(102, 20)
        Me.txtDate.TabIndex = 104
        Me.txtDate.Text = ""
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
        Me.pnlSide.Location = New System.Drawing.Point(539, 0)
        Me.pnlSide.Name = "pnlSide"
        Me.pnlSide.Size = New System.Drawing.Size(114, 581)
        Me.pnlSide.TabIndex = 229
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
        Me.ToolTip.SetToolTip(Me.btnPrint, "Click here to print a report of this work order.")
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
        Me.btnOK.Text = "Add"
        Me.ToolTip.SetToolTip(Me.btnOK, "This button adds or modifies the current work order.")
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
        Me.ToolTip.SetToolTip(Me.btnClose, "This button closes the work order.  If you've made changes, it'll prompt you to s" & _
                "ave them.")
        '
        'pnlSep
        '
        Me.pnlSep.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlSep.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlSep.Location = New System.Drawing.Point(-7, -7)
        Me.pnlSep.Name = "pnlSep"
        Me.pnlSep.Size = New System.Drawing.Size(16, 596)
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
        'ctrlHeaderJobResolution
        '
        Me.ctrlHeaderJobResolution.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ctrlHeaderJobResolution.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlHeaderJobResolution.DockPadding.Left = 9
        Me.ctrlHeaderJobResolution.Inverted = True
        Me.ctrlHeaderJobResolution.Location = New System.Drawing.Point(0, 0)
        Me.ctrlHeaderJobResolution.Name = "ctrlHeaderJobResolution"
        Me.ctrlHeaderJobResolution.ShowCloseBox = False
        Me.ctrlHeaderJobResolution.Size = New System.Drawing.Size(529, 26)
        Me.ctrlHeaderJobResolution.TabIndex = 235
        Me.ctrlHeaderJobResolution.Title = "Job Resolution"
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
        Me.ctrlHeaderJobInformation.Size = New System.Drawing.Size(529, 26)
        Me.ctrlHeaderJobInformation.TabIndex = 236
        Me.ctrlHeaderJobInformation.Title = "Job Information"
        '
        'pnlMain
        '
        Me.pnlMain.AutoScroll = True
        Me.pnlMain.AutoScrollMinSize = New System.Drawing.Size(450, 371)
        Me.pnlMain.Controls.Add(Me.pnlBottom)
        Me.pnlMain.Controls.Add(Me.pnlTop)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.DockPadding.All = 5
        Me.pnlMain.Enabled = False
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(539, 581)
        Me.pnlMain.TabIndex = 237
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.Panel2)
        Me.pnlBottom.Controls.Add(Me.ctrlHeaderJobResolution)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBottom.Location = New System.Drawing.Point(5, 359)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(529, 217)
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
        Me.Panel2.Size = New System.Drawing.Size(529, 191)
        Me.Panel2.TabIndex = 241
        '
        'ctrlWorkOrderInformation
        '
        Me.ctrlWorkOrderInformation.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctrlWorkOrderInformation.Location = New System.Drawing.Point(0, 34)
        Me.ctrlWorkOrderInformation.Name = "ctrlWorkOrderInformation"
        Me.ctrlWorkOrderInformation.Size = New System.Drawing.Size(529, 157)
        Me.ctrlWorkOrderInformation.TabIndex = 108
        Me.ctrlWorkOrderInformation.WorkOrderInformationMode = FenraNor.TheWorkOrderInformationMode.Comments
        Me.ctrlWorkOrderInformation.WorkOrderParent = Nothing
        '
        'lstDisplay
        '
        Me.lstDisplay.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDisplay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDisplay.Items.AddRange(New Object() {"Job Resolution (Date Completed, Charge, Hours, and Comments)", "Itemized Task List"})
        Me.lstDisplay.Location = New System.Drawing.Point(96, 8)
        Me.lstDisplay.Name = "lstDisplay"
        Me.lstDisplay.Size = New System.Drawing.Size(425, 21)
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
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.pnlJobInformation)
        Me.pnlTop.Controls.Add(Me.ctrlHeaderJobInformation)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(5, 5)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(529, 354)
        Me.pnlTop.TabIndex = 242
        '
        'pnlStat
        '
        Me.pnlStat.Controls.Add(Me.Panel1)
        Me.pnlStat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlStat.Location = New System.Drawing.Point(0, 0)
        Me.pnlStat.Name = "pnlStat"
        Me.pnlStat.Size = New System.Drawing.Size(539, 581)
        Me.pnlStat.TabIndex = 281
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel1.Controls.Add(Me.imgWarning)
        Me.Panel1.Controls.Add(Me.lblStat)
        Me.Panel1.Location = New System.Drawing.Point(87, 254)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(365, 73)
        Me.Panel1.TabIndex = 2
        '
        'imgWarning
        '
        Me.imgWarning.Image = CType(resources.GetObject("imgWarning.Image"), System.Drawing.Image)
        Me.imgWarning.Location = New System.Drawing.Point(8, 20)
        Me.imgWarning.Name = "imgWarning"
        Me.imgWarning.Size = New System.Drawing.Size(32, 32)
        Me.imgWarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgWarning.TabIndex = 6
        Me.imgWarning.TabStop = False
        Me.imgWarning.Visible = False
        '
        'lblStat
        '
        Me.lblStat.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStat.Location = New System.Drawing.Point(50, 13)
        Me.lblStat.Name = "lblStat"
        Me.lblStat.Size = New System.Drawing.Size(307, 46)
        Me.lblStat.TabIndex = 7
        Me.lblStat.Text = "Retrieving Work Order.  Please standby..."
        Me.lblStat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctrlWorkOrder
        '
        Me.Controls.Add(Me.pnlStat)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlSide)
        Me.Name = "ctrlWorkOrder"
        Me.Size = New System.Drawing.Size(653, 581)
        Me.pnlJobInformation.ResumeLayout(False)
        Me.pnlSide.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlStat.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSummary As System.Windows.Forms.TextBox
    Friend WithEvents txtProblemDescription As System.Windows.Forms.TextBox
    Friend WithEvents lstStatus As System.Windows.Forms.ComboBox
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowseDate As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend DraderelBalloon As FenraNor.DraderelBalloon.BalloonManager
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstPriority As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnDirectory As System.Windows.Forms.Button
    Friend WithEvents txtDirectory As System.Windows.Forms.TextBox
    Friend WithEvents pnlSep As FenraNor.ctrlVerticalSeparator
    Friend WithEvents pnlSide As System.Windows.Forms.Panel
    Friend WithEvents ctrlHeaderJobResolution As FenraNor.ctrlPanelHeader
    Friend WithEvents ctrlHeaderJobInformation As FenraNor.ctrlPanelHeader
    Friend WithEvents pnlJobInformation As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lstDisplay As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ctrlWorkOrderInformation As FenraNor.ctrlWorkOrderDetailedInformation
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents CtrlSeparator_Standard1 As FenraNor.ctrlSeparator_Standard
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents pnlStat As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents imgWarning As System.Windows.Forms.PictureBox
    Friend WithEvents lblStat As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
