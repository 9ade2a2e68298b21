Partial Class frmWorkOrderRestore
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

    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents pnlSep As FenraNor.ctrlSeparator_Standard
    Friend WithEvents lblheader As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlStep1 As System.Windows.Forms.Panel
    Friend WithEvents CtrlTextSeparator4 As FenraNor.ctrlTextSeparator
    Friend WithEvents pnl1 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator1 As FenraNor.ctrlTextSeparator
    Friend WithEvents chkByWoID As System.Windows.Forms.RadioButton
    Friend WithEvents chkBySearch As System.Windows.Forms.RadioButton
    Friend WithEvents CtrlSeparator_Standard1 As FenraNor.ctrlSeparator_Standard
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents pnlStep2 As System.Windows.Forms.Panel
    Friend WithEvents pnl2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents txtWoID As System.Windows.Forms.TextBox
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents lblWoID As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator2 As FenraNor.ctrlTextSeparator
    Friend WithEvents btnRestore As System.Windows.Forms.Button
    Friend WithEvents btnDetails As System.Windows.Forms.Button
    Friend WithEvents colWoID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSummary As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDateCached As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstMain As System.Windows.Forms.ListView
    Friend WithEvents pnlHide As System.Windows.Forms.Panel
    Friend WithEvents lblStat As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmWorkOrderRestore))
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.pnlSep = New FenraNor.ctrlSeparator_Standard()
        Me.lblheader = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pnlStep1 = New System.Windows.Forms.Panel()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.txtWoID = New System.Windows.Forms.TextBox()
        Me.lblSearch = New System.Windows.Forms.Label()
        Me.lblWoID = New System.Windows.Forms.Label()
        Me.chkBySearch = New System.Windows.Forms.RadioButton()
        Me.CtrlTextSeparator1 = New FenraNor.ctrlTextSeparator()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkByWoID = New System.Windows.Forms.RadioButton()
        Me.CtrlTextSeparator4 = New FenraNor.ctrlTextSeparator()
        Me.pnl1 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.CtrlSeparator_Standard1 = New FenraNor.ctrlSeparator_Standard()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.pnlStep2 = New System.Windows.Forms.Panel()
        Me.pnlHide = New System.Windows.Forms.Panel()
        Me.lblStat = New System.Windows.Forms.Label()
        Me.btnDetails = New System.Windows.Forms.Button()
        Me.btnRestore = New System.Windows.Forms.Button()
        Me.CtrlTextSeparator2 = New FenraNor.ctrlTextSeparator()
        Me.lstMain = New System.Windows.Forms.ListView()
        Me.colWoID = New System.Windows.Forms.ColumnHeader()
        Me.colSummary = New System.Windows.Forms.ColumnHeader()
        Me.colDateCached = New System.Windows.Forms.ColumnHeader()
        Me.pnl2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.pnlHeader.SuspendLayout()
        Me.pnlStep1.SuspendLayout()
        Me.pnl1.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.pnlStep2.SuspendLayout()
        Me.pnlHide.SuspendLayout()
        Me.pnl2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(235, Byte), CType(241, Byte), CType(254, Byte))
        Me.pnlHeader.Controls.Add(Me.pnlSep)
        Me.pnlHeader.Controls.Add(Me.lblheader)
        Me.pnlHeader.Controls.Add(Me.PictureBox1)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(495, 56)
        Me.pnlHeader.TabIndex = 231
        '
        'pnlSep
        '
        Me.pnlSep.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSep.BackColor = System.Drawing.Color.FromArgb(CType(235, Byte), CType(241, Byte), CType(254, Byte))
        Me.pnlSep.Location = New System.Drawing.Point(-8, 48)
        Me.pnlSep.Name = "pnlSep"
        Me.pnlSep.Size = New System.Drawing.Size(517, 14)
        Me.pnlSep.TabIndex = 2
        '
        'lblheader
        '
        Me.lblheader.BackColor = System.Drawing.Color.Transparent
        Me.lblheader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblheader.ForeColor = System.Drawing.Color.White
        Me.lblheader.Location = New System.Drawing.Point(54, 18)
        Me.lblheader.Name = "lblheader"
        Me.lblheader.Size = New System.Drawing.Size(236, 18)
        Me.lblheader.TabIndex = 1
        Me.lblheader.Text = "Work Order Restore"
        Me.lblheader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'pnlStep1
        '
        Me.pnlStep1.Controls.Add(Me.txtSearch)
        Me.pnlStep1.Controls.Add(Me.txtWoID)
        Me.pnlStep1.Controls.Add(Me.lblSearch)
        Me.pnlStep1.Controls.Add(Me.lblWoID)
        Me.pnlStep1.Controls.Add(Me.chkBySearch)
        Me.pnlStep1.Controls.Add(Me.CtrlTextSeparator1)
        Me.pnlStep1.Controls.Add(Me.Label2)
        Me.pnlStep1.Controls.Add(Me.Label1)
        Me.pnlStep1.Controls.Add(Me.chkByWoID)
        Me.pnlStep1.Controls.Add(Me.CtrlTextSeparator4)
        Me.pnlStep1.Controls.Add(Me.pnl1)
        Me.pnlStep1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlStep1.Location = New System.Drawing.Point(0, 56)
        Me.pnlStep1.Name = "pnlStep1"
        Me.pnlStep1.Size = New System.Drawing.Size(495, 240)
        Me.pnlStep1.TabIndex = 265
        '
        'txtSearch
        '
        Me.txtSearch.Enabled = False
        Me.txtSearch.Location = New System.Drawing.Point(240, 200)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(242, 20)
        Me.txtSearch.TabIndex = 85
        Me.txtSearch.Text = ""
        '
        'txtWoID
        '
        Me.txtWoID.Location = New System.Drawing.Point(240, 151)
        Me.txtWoID.Name = "txtWoID"
        Me.txtWoID.Size = New System.Drawing.Size(242, 20)
        Me.txtWoID.TabIndex = 84
        Me.txtWoID.Text = ""
        '
        'lblSearch
        '
        Me.lblSearch.Enabled = False
        Me.lblSearch.Location = New System.Drawing.Point(124, 201)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(120, 19)
        Me.lblSearch.TabIndex = 83
        Me.lblSearch.Text = "Enter search criteria:"
        Me.lblSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWoID
        '
        Me.lblWoID.Location = New System.Drawing.Point(124, 152)
        Me.lblWoID.Name = "lblWoID"
        Me.lblWoID.Size = New System.Drawing.Size(101, 19)
        Me.lblWoID.TabIndex = 82
        Me.lblWoID.Text = "Work Order ID:"
        Me.lblWoID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkBySearch
        '
        Me.chkBySearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkBySearch.Location = New System.Drawing.Point(108, 174)
        Me.chkBySearch.Name = "chkBySearch"
        Me.chkBySearch.Size = New System.Drawing.Size(364, 24)
        Me.chkBySearch.TabIndex = 81
        Me.chkBySearch.Text = "Retrieve recently-deleted work order by search:"
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(108, 67)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "Options"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(383, 16)
        Me.CtrlTextSeparator1.TabIndex = 80
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(107, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(374, 32)
        Me.Label2.TabIndex = 79
        Me.Label2.Text = "The Work Order Restore feature makes possible the restoration of mistakenly-delet" & _
        "ed work orders which are not in the Recycle Bin."
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(108, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(374, 32)
        Me.Label1.TabIndex = 78
        Me.Label1.Text = "Please select a method below to most easily locate the work order.  If you are su" & _
        "re of the work order ID, select the first option."
        '
        'chkByWoID
        '
        Me.chkByWoID.Checked = True
        Me.chkByWoID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkByWoID.Location = New System.Drawing.Point(108, 124)
        Me.chkByWoID.Name = "chkByWoID"
        Me.chkByWoID.Size = New System.Drawing.Size(364, 24)
        Me.chkByWoID.TabIndex = 77
        Me.chkByWoID.TabStop = True
        Me.chkByWoID.Text = "Retrieve recently-deleted work order by ID:"
        '
        'CtrlTextSeparator4
        '
        Me.CtrlTextSeparator4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator4.Location = New System.Drawing.Point(108, 9)
        Me.CtrlTextSeparator4.Name = "CtrlTextSeparator4"
        Me.CtrlTextSeparator4.SeparatorText = "Description"
        Me.CtrlTextSeparator4.Size = New System.Drawing.Size(383, 16)
        Me.CtrlTextSeparator4.TabIndex = 76
        '
        'pnl1
        '
        Me.pnl1.BackColor = System.Drawing.Color.FromArgb(CType(85, Byte), CType(130, Byte), CType(210, Byte))
        Me.pnl1.Controls.Add(Me.Panel18)
        Me.pnl1.DockPadding.All = 1
        Me.pnl1.Location = New System.Drawing.Point(8, 9)
        Me.pnl1.Name = "pnl1"
        Me.pnl1.Size = New System.Drawing.Size(92, 227)
        Me.pnl1.TabIndex = 75
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(231, Byte), CType(237, Byte), CType(249, Byte))
        Me.Panel18.Controls.Add(Me.lbl1)
        Me.Panel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel18.Location = New System.Drawing.Point(1, 1)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(90, 225)
        Me.Panel18.TabIndex = 0
        '
        'lbl1
        '
        Me.lbl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl1.Font = New System.Drawing.Font("Times New Roman", 99.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.ForeColor = System.Drawing.Color.FromArgb(CType(177, Byte), CType(200, Byte), CType(241, Byte))
        Me.lbl1.Location = New System.Drawing.Point(0, 0)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(90, 225)
        Me.lbl1.TabIndex = 0
        Me.lbl1.Text = "1"
        Me.lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CtrlSeparator_Standard1
        '
        Me.CtrlSeparator_Standard1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator_Standard1.BackColor = System.Drawing.Color.White
        Me.CtrlSeparator_Standard1.Location = New System.Drawing.Point(-39, 661)
        Me.CtrlSeparator_Standard1.Name = "CtrlSeparator_Standard1"
        Me.CtrlSeparator_Standard1.Size = New System.Drawing.Size(546, 14)
        Me.CtrlSeparator_Standard1.TabIndex = 277
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.Enabled = False
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNext.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.Location = New System.Drawing.Point(395, 678)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(90, 23)
        Me.btnNext.TabIndex = 276
        Me.btnNext.Text = "&Next >"
        '
        'btnBack
        '
        Me.btnBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBack.Enabled = False
        Me.btnBack.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBack.Location = New System.Drawing.Point(299, 678)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(90, 23)
        Me.btnBack.TabIndex = 275
        Me.btnBack.Text = "< &Back"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(203, 678)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 23)
        Me.btnCancel.TabIndex = 274
        Me.btnCancel.Text = "Cancel"
        '
        'pnlStep2
        '
        Me.pnlStep2.Controls.Add(Me.pnlHide)
        Me.pnlStep2.Controls.Add(Me.btnDetails)
        Me.pnlStep2.Controls.Add(Me.btnRestore)
        Me.pnlStep2.Controls.Add(Me.CtrlTextSeparator2)
        Me.pnlStep2.Controls.Add(Me.lstMain)
        Me.pnlStep2.Controls.Add(Me.pnl2)
        Me.pnlStep2.Location = New System.Drawing.Point(0, 360)
        Me.pnlStep2.Name = "pnlStep2"
        Me.pnlStep2.Size = New System.Drawing.Size(500, 240)
        Me.pnlStep2.TabIndex = 278
        Me.pnlStep2.Visible = False
        '
        'pnlHide
        '
        Me.pnlHide.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlHide.Controls.Add(Me.lblStat)
        Me.pnlHide.Location = New System.Drawing.Point(109, 35)
        Me.pnlHide.Name = "pnlHide"
        Me.pnlHide.Size = New System.Drawing.Size(289, 197)
        Me.pnlHide.TabIndex = 305
        '
        'lblStat
        '
        Me.lblStat.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStat.Location = New System.Drawing.Point(16, 50)
        Me.lblStat.Name = "lblStat"
        Me.lblStat.Size = New System.Drawing.Size(256, 98)
        Me.lblStat.TabIndex = 3
        Me.lblStat.Text = "Retrieving Work Orders..."
        Me.lblStat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDetails
        '
        Me.btnDetails.Enabled = False
        Me.btnDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDetails.Location = New System.Drawing.Point(409, 66)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.TabIndex = 79
        Me.btnDetails.Text = "&Details"
        '
        'btnRestore
        '
        Me.btnRestore.Enabled = False
        Me.btnRestore.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRestore.Location = New System.Drawing.Point(409, 34)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.TabIndex = 78
        Me.btnRestore.Text = "&Restore"
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(108, 9)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Restorable Work Orders"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(383, 16)
        Me.CtrlTextSeparator2.TabIndex = 77
        '
        'lstMain
        '
        Me.lstMain.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colWoID, Me.colSummary, Me.colDateCached})
        Me.lstMain.FullRowSelect = True
        Me.lstMain.HideSelection = False
        Me.lstMain.Location = New System.Drawing.Point(108, 34)
        Me.lstMain.MultiSelect = False
        Me.lstMain.Name = "lstMain"
        Me.lstMain.Size = New System.Drawing.Size(292, 200)
        Me.lstMain.TabIndex = 76
        Me.lstMain.View = System.Windows.Forms.View.Details
        '
        'colWoID
        '
        Me.colWoID.Text = "WO #"
        Me.colWoID.Width = 65
        '
        'colSummary
        '
        Me.colSummary.Text = "Summary"
        Me.colSummary.Width = 200
        '
        'colDateCached
        '
        Me.colDateCached.Text = "Date Cached"
        Me.colDateCached.Width = 135
        '
        'pnl2
        '
        Me.pnl2.BackColor = System.Drawing.Color.FromArgb(CType(85, Byte), CType(130, Byte), CType(210, Byte))
        Me.pnl2.Controls.Add(Me.Panel3)
        Me.pnl2.DockPadding.All = 1
        Me.pnl2.Location = New System.Drawing.Point(8, 9)
        Me.pnl2.Name = "pnl2"
        Me.pnl2.Size = New System.Drawing.Size(92, 227)
        Me.pnl2.TabIndex = 75
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(231, Byte), CType(237, Byte), CType(249, Byte))
        Me.Panel3.Controls.Add(Me.lbl2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(1, 1)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(90, 225)
        Me.Panel3.TabIndex = 0
        '
        'lbl2
        '
        Me.lbl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl2.Font = New System.Drawing.Font("Times New Roman", 99.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.ForeColor = System.Drawing.Color.FromArgb(CType(177, Byte), CType(200, Byte), CType(241, Byte))
        Me.lbl2.Location = New System.Drawing.Point(0, 0)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(90, 225)
        Me.lbl2.TabIndex = 0
        Me.lbl2.Text = "2"
        Me.lbl2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmWorkOrderRestore
        '
        Me.AcceptButton = Me.btnNext
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(495, 711)
        Me.Controls.Add(Me.pnlStep2)
        Me.Controls.Add(Me.CtrlSeparator_Standard1)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.pnlStep1)
        Me.Controls.Add(Me.pnlHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWorkOrderRestore"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Work Order Restore"
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlStep1.ResumeLayout(False)
        Me.pnl1.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.pnlStep2.ResumeLayout(False)
        Me.pnlHide.ResumeLayout(False)
        Me.pnl2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
