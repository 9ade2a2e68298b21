Partial Class frmArchiveAddEdit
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtArchiveName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlStep1 As System.Windows.Forms.Panel
    Friend WithEvents CtrlTextSeparator4 As FenraNor.ctrlTextSeparator
    Friend WithEvents pnl1 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents chkArchiveSendTo As System.Windows.Forms.CheckBox
    Friend WithEvents pnlSep As FenraNor.ctrlSeparator_Standard
    Friend WithEvents CtrlSeparator_Standard1 As FenraNor.ctrlSeparator_Standard
    Friend WithEvents lblChangePass As System.Windows.Forms.Label
    Friend WithEvents txtArchiveTypeDescription As System.Windows.Forms.TextBox
    Friend WithEvents pnlStep2 As System.Windows.Forms.Panel
    Friend WithEvents chkPassword As System.Windows.Forms.CheckBox
    Friend WithEvents pnl2 As System.Windows.Forms.Panel
    Friend WithEvents txtArchiveDescription As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lstArchiveType As System.Windows.Forms.ComboBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lbl3 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator5 As FenraNor.ctrlTextSeparator
    Friend WithEvents pnlStep3 As System.Windows.Forms.Panel
    Friend WithEvents CtrlTextSeparator1 As FenraNor.ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator2 As FenraNor.ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator6 As FenraNor.ctrlTextSeparator
    Friend WithEvents pnl3 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents lblheader As System.Windows.Forms.Label
    Friend WithEvents btnChangePassword As System.Windows.Forms.Button
    Friend WithEvents lblSendTo As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmArchiveAddEdit))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtArchiveDescription = New System.Windows.Forms.TextBox()
        Me.txtArchiveName = New System.Windows.Forms.TextBox()
        Me.lstArchiveType = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlStep1 = New System.Windows.Forms.Panel()
        Me.lblChangePass = New System.Windows.Forms.Label()
        Me.btnChangePassword = New System.Windows.Forms.Button()
        Me.chkPassword = New System.Windows.Forms.CheckBox()
        Me.CtrlTextSeparator2 = New FenraNor.ctrlTextSeparator()
        Me.CtrlTextSeparator4 = New FenraNor.ctrlTextSeparator()
        Me.pnl1 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.pnlSep = New FenraNor.ctrlSeparator_Standard()
        Me.lblheader = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pnlStep2 = New System.Windows.Forms.Panel()
        Me.CtrlTextSeparator5 = New FenraNor.ctrlTextSeparator()
        Me.txtArchiveTypeDescription = New System.Windows.Forms.TextBox()
        Me.CtrlTextSeparator1 = New FenraNor.ctrlTextSeparator()
        Me.pnl2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.pnlStep3 = New System.Windows.Forms.Panel()
        Me.lblSendTo = New System.Windows.Forms.Label()
        Me.chkArchiveSendTo = New System.Windows.Forms.CheckBox()
        Me.CtrlTextSeparator6 = New FenraNor.ctrlTextSeparator()
        Me.pnl3 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lbl3 = New System.Windows.Forms.Label()
        Me.CtrlSeparator_Standard1 = New FenraNor.ctrlSeparator_Standard()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.pnlStep1.SuspendLayout()
        Me.pnl1.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        Me.pnlStep2.SuspendLayout()
        Me.pnl2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlStep3.SuspendLayout()
        Me.pnl3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(108, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Archive Name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(108, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Archive Description:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtArchiveDescription
        '
        Me.txtArchiveDescription.AcceptsReturn = True
        Me.txtArchiveDescription.Location = New System.Drawing.Point(200, 61)
        Me.txtArchiveDescription.Multiline = True
        Me.txtArchiveDescription.Name = "txtArchiveDescription"
        Me.txtArchiveDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtArchiveDescription.Size = New System.Drawing.Size(285, 52)
        Me.txtArchiveDescription.TabIndex = 1
        Me.txtArchiveDescription.Text = ""
        '
        'txtArchiveName
        '
        Me.txtArchiveName.Location = New System.Drawing.Point(200, 32)
        Me.txtArchiveName.Name = "txtArchiveName"
        Me.txtArchiveName.Size = New System.Drawing.Size(285, 20)
        Me.txtArchiveName.TabIndex = 0
        Me.txtArchiveName.Text = ""
        '
        'lstArchiveType
        '
        Me.lstArchiveType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstArchiveType.Items.AddRange(New Object() {"Work Order Archive"})
        Me.lstArchiveType.Location = New System.Drawing.Point(200, 32)
        Me.lstArchiveType.Name = "lstArchiveType"
        Me.lstArchiveType.Size = New System.Drawing.Size(285, 21)
        Me.lstArchiveType.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(114, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 23)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Type:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlStep1
        '
        Me.pnlStep1.Controls.Add(Me.lblChangePass)
        Me.pnlStep1.Controls.Add(Me.btnChangePassword)
        Me.pnlStep1.Controls.Add(Me.chkPassword)
        Me.pnlStep1.Controls.Add(Me.CtrlTextSeparator2)
        Me.pnlStep1.Controls.Add(Me.CtrlTextSeparator4)
        Me.pnlStep1.Controls.Add(Me.pnl1)
        Me.pnlStep1.Controls.Add(Me.Label1)
        Me.pnlStep1.Controls.Add(Me.txtArchiveName)
        Me.pnlStep1.Controls.Add(Me.Label2)
        Me.pnlStep1.Controls.Add(Me.txtArchiveDescription)
        Me.pnlStep1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlStep1.Location = New System.Drawing.Point(0, 56)
        Me.pnlStep1.Name = "pnlStep1"
        Me.pnlStep1.Size = New System.Drawing.Size(498, 192)
        Me.pnlStep1.TabIndex = 264
        '
        'lblChangePass
        '
        Me.lblChangePass.Enabled = False
        Me.lblChangePass.Location = New System.Drawing.Point(108, 160)
        Me.lblChangePass.Name = "lblChangePass"
        Me.lblChangePass.Size = New System.Drawing.Size(254, 21)
        Me.lblChangePass.TabIndex = 80
        Me.lblChangePass.Text = "To change the archive password, click Change."
        Me.lblChangePass.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnChangePassword
        '
        Me.btnChangePassword.Enabled = False
        Me.btnChangePassword.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChangePassword.Location = New System.Drawing.Point(395, 159)
        Me.btnChangePassword.Name = "btnChangePassword"
        Me.btnChangePassword.Size = New System.Drawing.Size(90, 23)
        Me.btnChangePassword.TabIndex = 79
        Me.btnChangePassword.Text = "&Change"
        '
        'chkPassword
        '
        Me.chkPassword.Enabled = False
        Me.chkPassword.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPassword.Location = New System.Drawing.Point(108, 137)
        Me.chkPassword.Name = "chkPassword"
        Me.chkPassword.Size = New System.Drawing.Size(168, 24)
        Me.chkPassword.TabIndex = 78
        Me.chkPassword.Text = "Enable Archive Password"
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(108, 115)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Security"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(386, 16)
        Me.CtrlTextSeparator2.TabIndex = 77
        '
        'CtrlTextSeparator4
        '
        Me.CtrlTextSeparator4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator4.Location = New System.Drawing.Point(108, 9)
        Me.CtrlTextSeparator4.Name = "CtrlTextSeparator4"
        Me.CtrlTextSeparator4.SeparatorText = "General"
        Me.CtrlTextSeparator4.Size = New System.Drawing.Size(386, 16)
        Me.CtrlTextSeparator4.TabIndex = 76
        '
        'pnl1
        '
        Me.pnl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.pnl1.Controls.Add(Me.Panel18)
        Me.pnl1.DockPadding.All = 1
        Me.pnl1.Location = New System.Drawing.Point(8, 9)
        Me.pnl1.Name = "pnl1"
        Me.pnl1.Size = New System.Drawing.Size(92, 174)
        Me.pnl1.TabIndex = 75
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Panel18.Controls.Add(Me.lbl1)
        Me.Panel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel18.Location = New System.Drawing.Point(1, 1)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(90, 172)
        Me.Panel18.TabIndex = 0
        '
        'lbl1
        '
        Me.lbl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl1.Font = New System.Drawing.Font("Times New Roman", 99.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lbl1.Location = New System.Drawing.Point(0, 0)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(90, 172)
        Me.lbl1.TabIndex = 0
        Me.lbl1.Text = "1"
        Me.lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlHeader.Controls.Add(Me.pnlSep)
        Me.pnlHeader.Controls.Add(Me.lblheader)
        Me.pnlHeader.Controls.Add(Me.PictureBox1)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(498, 56)
        Me.pnlHeader.TabIndex = 265
        '
        'pnlSep
        '
        Me.pnlSep.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSep.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlSep.Location = New System.Drawing.Point(-8, 48)
        Me.pnlSep.Name = "pnlSep"
        Me.pnlSep.Size = New System.Drawing.Size(520, 14)
        Me.pnlSep.TabIndex = 2
        '
        'lblheader
        '
        Me.lblheader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblheader.ForeColor = System.Drawing.Color.White
        Me.lblheader.Location = New System.Drawing.Point(54, 18)
        Me.lblheader.Name = "lblheader"
        Me.lblheader.Size = New System.Drawing.Size(236, 18)
        Me.lblheader.TabIndex = 1
        Me.lblheader.Text = "Create New Archive"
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
        'pnlStep2
        '
        Me.pnlStep2.Controls.Add(Me.CtrlTextSeparator5)
        Me.pnlStep2.Controls.Add(Me.txtArchiveTypeDescription)
        Me.pnlStep2.Controls.Add(Me.CtrlTextSeparator1)
        Me.pnlStep2.Controls.Add(Me.pnl2)
        Me.pnlStep2.Controls.Add(Me.lstArchiveType)
        Me.pnlStep2.Controls.Add(Me.Label3)
        Me.pnlStep2.Location = New System.Drawing.Point(-4, 314)
        Me.pnlStep2.Name = "pnlStep2"
        Me.pnlStep2.Size = New System.Drawing.Size(500, 192)
        Me.pnlStep2.TabIndex = 266
        Me.pnlStep2.Visible = False
        '
        'CtrlTextSeparator5
        '
        Me.CtrlTextSeparator5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator5.Location = New System.Drawing.Point(108, 60)
        Me.CtrlTextSeparator5.Name = "CtrlTextSeparator5"
        Me.CtrlTextSeparator5.SeparatorText = "Description"
        Me.CtrlTextSeparator5.Size = New System.Drawing.Size(388, 16)
        Me.CtrlTextSeparator5.TabIndex = 78
        '
        'txtArchiveTypeDescription
        '
        Me.txtArchiveTypeDescription.BackColor = System.Drawing.Color.White
        Me.txtArchiveTypeDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtArchiveTypeDescription.Location = New System.Drawing.Point(114, 85)
        Me.txtArchiveTypeDescription.Multiline = True
        Me.txtArchiveTypeDescription.Name = "txtArchiveTypeDescription"
        Me.txtArchiveTypeDescription.ReadOnly = True
        Me.txtArchiveTypeDescription.Size = New System.Drawing.Size(369, 95)
        Me.txtArchiveTypeDescription.TabIndex = 77
        Me.txtArchiveTypeDescription.Text = "Archiving work orders can dramatically increase overall performance by allowing y" & _
        "ou to store obsolete work orders in a separate compacted file system on the serv" & _
        "er." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "These work" & _
        " orders can later be referred to, and if need be, reinserted into the DataTrack " & _
        "File System. "
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(108, 9)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "Archive Type"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(388, 16)
        Me.CtrlTextSeparator1.TabIndex = 76
        '
        'pnl2
        '
        Me.pnl2.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.pnl2.Controls.Add(Me.Panel3)
        Me.pnl2.DockPadding.All = 1
        Me.pnl2.Location = New System.Drawing.Point(8, 9)
        Me.pnl2.Name = "pnl2"
        Me.pnl2.Size = New System.Drawing.Size(92, 174)
        Me.pnl2.TabIndex = 75
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Panel3.Controls.Add(Me.lbl2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(1, 1)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(90, 172)
        Me.Panel3.TabIndex = 0
        '
        'lbl2
        '
        Me.lbl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl2.Font = New System.Drawing.Font("Times New Roman", 99.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lbl2.Location = New System.Drawing.Point(0, 0)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(90, 172)
        Me.lbl2.TabIndex = 0
        Me.lbl2.Text = "2"
        Me.lbl2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlStep3
        '
        Me.pnlStep3.Controls.Add(Me.lblSendTo)
        Me.pnlStep3.Controls.Add(Me.chkArchiveSendTo)
        Me.pnlStep3.Controls.Add(Me.CtrlTextSeparator6)
        Me.pnlStep3.Controls.Add(Me.pnl3)
        Me.pnlStep3.Location = New System.Drawing.Point(-4, 526)
        Me.pnlStep3.Name = "pnlStep3"
        Me.pnlStep3.Size = New System.Drawing.Size(500, 192)
        Me.pnlStep3.TabIndex = 267
        Me.pnlStep3.Visible = False
        '
        'lblSendTo
        '
        Me.lblSendTo.Location = New System.Drawing.Point(114, 57)
        Me.lblSendTo.Name = "lblSendTo"
        Me.lblSendTo.Size = New System.Drawing.Size(360, 28)
        Me.lblSendTo.TabIndex = 78
        Me.lblSendTo.Text = "Placing archives in the Send To menu allows you to easily append to archives."
        '
        'chkArchiveSendTo
        '
        Me.chkArchiveSendTo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkArchiveSendTo.Location = New System.Drawing.Point(114, 32)
        Me.chkArchiveSendTo.Name = "chkArchiveSendTo"
        Me.chkArchiveSendTo.Size = New System.Drawing.Size(225, 24)
        Me.chkArchiveSendTo.TabIndex = 77
        Me.chkArchiveSendTo.Text = "Place archives in the Send To menu."
        '
        'CtrlTextSeparator6
        '
        Me.CtrlTextSeparator6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator6.Location = New System.Drawing.Point(108, 9)
        Me.CtrlTextSeparator6.Name = "CtrlTextSeparator6"
        Me.CtrlTextSeparator6.SeparatorText = "Finalization"
        Me.CtrlTextSeparator6.Size = New System.Drawing.Size(388, 16)
        Me.CtrlTextSeparator6.TabIndex = 76
        '
        'pnl3
        '
        Me.pnl3.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.pnl3.Controls.Add(Me.Panel6)
        Me.pnl3.DockPadding.All = 1
        Me.pnl3.Location = New System.Drawing.Point(8, 9)
        Me.pnl3.Name = "pnl3"
        Me.pnl3.Size = New System.Drawing.Size(92, 174)
        Me.pnl3.TabIndex = 75
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Panel6.Controls.Add(Me.lbl3)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(1, 1)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(90, 172)
        Me.Panel6.TabIndex = 0
        '
        'lbl3
        '
        Me.lbl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl3.Font = New System.Drawing.Font("Times New Roman", 99.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lbl3.Location = New System.Drawing.Point(0, 0)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(90, 172)
        Me.lbl3.TabIndex = 0
        Me.lbl3.Text = "3"
        Me.lbl3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CtrlSeparator_Standard1
        '
        Me.CtrlSeparator_Standard1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator_Standard1.BackColor = System.Drawing.Color.White
        Me.CtrlSeparator_Standard1.Location = New System.Drawing.Point(-36, 709)
        Me.CtrlSeparator_Standard1.Name = "CtrlSeparator_Standard1"
        Me.CtrlSeparator_Standard1.Size = New System.Drawing.Size(546, 14)
        Me.CtrlSeparator_Standard1.TabIndex = 273
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.Enabled = False
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNext.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.Location = New System.Drawing.Point(398, 725)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(90, 23)
        Me.btnNext.TabIndex = 272
        Me.btnNext.Text = "&Next >"
        '
        'btnBack
        '
        Me.btnBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBack.Enabled = False
        Me.btnBack.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBack.Location = New System.Drawing.Point(302, 725)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(90, 23)
        Me.btnBack.TabIndex = 271
        Me.btnBack.Text = "< &Back"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(206, 725)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 23)
        Me.btnCancel.TabIndex = 270
        Me.btnCancel.Text = "Cancel"
        '
        'frmArchiveAddEdit
        '
        Me.AcceptButton = Me.btnNext
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(498, 755)
        Me.Controls.Add(Me.CtrlSeparator_Standard1)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.pnlStep3)
        Me.Controls.Add(Me.pnlStep2)
        Me.Controls.Add(Me.pnlStep1)
        Me.Controls.Add(Me.pnlHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmArchiveAddEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Create New Archive"
        Me.pnlStep1.ResumeLayout(False)
        Me.pnl1.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlStep2.ResumeLayout(False)
        Me.pnl2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.pnlStep3.ResumeLayout(False)
        Me.pnl3.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
