Partial Class frmSetup
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSetup))
        Me.pnlStep2 = New System.Windows.Forms.Panel
        Me.txtCompanyName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtComputerName = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator2 = New FenraNor.ctrlTextSeparator
        Me.pnl2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lbl2 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnBack = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.CtrlSeparator_Standard1 = New FenraNor.ctrlSeparator_Standard
        Me.pnlHeader = New System.Windows.Forms.Panel
        Me.pnlSepTop = New FenraNor.ctrlSeparator_Standard
        Me.imgLogo = New System.Windows.Forms.PictureBox
        Me.pnlStep1 = New System.Windows.Forms.Panel
        Me.CtrlTextSeparator5 = New FenraNor.ctrlTextSeparator
        Me.lblPrivacyPolicy = New FenraNor.ctrlLinkLabel
        Me.txtWelcome = New System.Windows.Forms.TextBox
        Me.CtrlTextSeparator4 = New FenraNor.ctrlTextSeparator
        Me.pnl1 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.lbl1 = New System.Windows.Forms.Label
        Me.pnlStep2.SuspendLayout()
        Me.pnl2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        Me.pnlStep1.SuspendLayout()
        Me.pnl1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlStep2
        '
        Me.pnlStep2.Controls.Add(Me.txtCompanyName)
        Me.pnlStep2.Controls.Add(Me.Label4)
        Me.pnlStep2.Controls.Add(Me.txtDescription)
        Me.pnlStep2.Controls.Add(Me.Label19)
        Me.pnlStep2.Controls.Add(Me.txtComputerName)
        Me.pnlStep2.Controls.Add(Me.Label17)
        Me.pnlStep2.Controls.Add(Me.CtrlTextSeparator2)
        Me.pnlStep2.Controls.Add(Me.pnl2)
        Me.pnlStep2.Location = New System.Drawing.Point(6, 260)
        Me.pnlStep2.Name = "pnlStep2"
        Me.pnlStep2.Size = New System.Drawing.Size(500, 192)
        Me.pnlStep2.TabIndex = 264
        Me.pnlStep2.Visible = False
        '
        'txtCompanyName
        '
        Me.txtCompanyName.Location = New System.Drawing.Point(200, 36)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(288, 20)
        Me.txtCompanyName.TabIndex = 70
        Me.txtCompanyName.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(110, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 20)
        Me.Label4.TabIndex = 85
        Me.Label4.Text = "Company:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(200, 90)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(288, 93)
        Me.txtDescription.TabIndex = 72
        Me.txtDescription.Text = ""
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(110, 88)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(84, 20)
        Me.Label19.TabIndex = 79
        Me.Label19.Text = "Description"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtComputerName
        '
        Me.txtComputerName.Location = New System.Drawing.Point(200, 63)
        Me.txtComputerName.Name = "txtComputerName"
        Me.txtComputerName.Size = New System.Drawing.Size(288, 20)
        Me.txtComputerName.TabIndex = 71
        Me.txtComputerName.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(110, 63)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(92, 20)
        Me.Label17.TabIndex = 77
        Me.Label17.Text = "Computer Name:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(108, 9)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Identification Information"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(388, 16)
        Me.CtrlTextSeparator2.TabIndex = 76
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
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(218, 693)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 23)
        Me.btnCancel.TabIndex = 266
        Me.btnCancel.Text = "Cancel"
        '
        'btnBack
        '
        Me.btnBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBack.Enabled = False
        Me.btnBack.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBack.Location = New System.Drawing.Point(314, 693)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(90, 23)
        Me.btnBack.TabIndex = 267
        Me.btnBack.Text = "< &Back"
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.Enabled = False
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNext.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.Location = New System.Drawing.Point(410, 693)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(90, 23)
        Me.btnNext.TabIndex = 268
        Me.btnNext.Text = "&Next >"
        '
        'CtrlSeparator_Standard1
        '
        Me.CtrlSeparator_Standard1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator_Standard1.BackColor = System.Drawing.Color.White
        Me.CtrlSeparator_Standard1.Location = New System.Drawing.Point(-12, 677)
        Me.CtrlSeparator_Standard1.Name = "CtrlSeparator_Standard1"
        Me.CtrlSeparator_Standard1.Size = New System.Drawing.Size(534, 14)
        Me.CtrlSeparator_Standard1.TabIndex = 269
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.pnlHeader.Controls.Add(Me.pnlSepTop)
        Me.pnlHeader.Controls.Add(Me.imgLogo)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(512, 60)
        Me.pnlHeader.TabIndex = 270
        '
        'pnlSepTop
        '
        Me.pnlSepTop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSepTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.pnlSepTop.Location = New System.Drawing.Point(-8, 52)
        Me.pnlSepTop.Name = "pnlSepTop"
        Me.pnlSepTop.Size = New System.Drawing.Size(528, 14)
        Me.pnlSepTop.TabIndex = 1
        '
        'imgLogo
        '
        Me.imgLogo.Image = CType(resources.GetObject("imgLogo.Image"), System.Drawing.Image)
        Me.imgLogo.Location = New System.Drawing.Point(10, 6)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(258, 50)
        Me.imgLogo.TabIndex = 0
        Me.imgLogo.TabStop = False
        '
        'pnlStep1
        '
        Me.pnlStep1.Controls.Add(Me.CtrlTextSeparator5)
        Me.pnlStep1.Controls.Add(Me.lblPrivacyPolicy)
        Me.pnlStep1.Controls.Add(Me.txtWelcome)
        Me.pnlStep1.Controls.Add(Me.CtrlTextSeparator4)
        Me.pnlStep1.Controls.Add(Me.pnl1)
        Me.pnlStep1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlStep1.Location = New System.Drawing.Point(0, 60)
        Me.pnlStep1.Name = "pnlStep1"
        Me.pnlStep1.Size = New System.Drawing.Size(512, 192)
        Me.pnlStep1.TabIndex = 271
        '
        'CtrlTextSeparator5
        '
        Me.CtrlTextSeparator5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator5.Location = New System.Drawing.Point(108, 130)
        Me.CtrlTextSeparator5.Name = "CtrlTextSeparator5"
        Me.CtrlTextSeparator5.SeparatorText = "Privacy Policy"
        Me.CtrlTextSeparator5.Size = New System.Drawing.Size(388, 16)
        Me.CtrlTextSeparator5.TabIndex = 273
        '
        'lblPrivacyPolicy
        '
        Me.lblPrivacyPolicy.BackColor = System.Drawing.Color.White
        Me.lblPrivacyPolicy.LinkImage = CType(resources.GetObject("lblPrivacyPolicy.LinkImage"), System.Drawing.Image)
        Me.lblPrivacyPolicy.LinkText = "FenraNor is devoted to protecting your privacy.  To view the privacy policy, cli" & _
            "ck here."
        Me.lblPrivacyPolicy.Location = New System.Drawing.Point(101, 152)
        Me.lblPrivacyPolicy.Name = "lblPrivacyPolicy"
        Me.lblPrivacyPolicy.Size = New System.Drawing.Size(384, 30)
        Me.lblPrivacyPolicy.TabIndex = 274
        '
        'txtWelcome
        '
        Me.txtWelcome.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWelcome.Location = New System.Drawing.Point(113, 33)
        Me.txtWelcome.Multiline = True
        Me.txtWelcome.Name = "txtWelcome"
        Me.txtWelcome.ReadOnly = True
        Me.txtWelcome.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWelcome.Size = New System.Drawing.Size(372, 87)
        Me.txtWelcome.TabIndex = 78
        Me.txtWelcome.Text = "Welcome to the <<ApplicationName>>." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Offering " & _
            "an unmatched solution to work order management, the FenraNor DataTrack System" & _
            " 2003 is a suite of distributed applications consisting of the Server, Desktop C" & _
            "lient, and Web Client.  These interconnected set of applications operate as your" & _
            " organization’s help desk, technical support center, work order administration c" & _
            "enter, and staff-management center." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "With its advanced, y" & _
            "et easy-to-use features, the FenraNor DataTrack Desktop Client offers the most " & _
            "capable work order and job-management solution to date." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This short, three-" & _
            "step wizard will assist you in completing the setup process."
        '
        'CtrlTextSeparator4
        '
        Me.CtrlTextSeparator4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator4.Location = New System.Drawing.Point(108, 9)
        Me.CtrlTextSeparator4.Name = "CtrlTextSeparator4"
        Me.CtrlTextSeparator4.SeparatorText = "Welcome"
        Me.CtrlTextSeparator4.Size = New System.Drawing.Size(400, 16)
        Me.CtrlTextSeparator4.TabIndex = 76
        '
        'pnl1
        '
        Me.pnl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.pnl1.Controls.Add(Me.Panel4)
        Me.pnl1.DockPadding.All = 1
        Me.pnl1.Location = New System.Drawing.Point(8, 9)
        Me.pnl1.Name = "pnl1"
        Me.pnl1.Size = New System.Drawing.Size(92, 174)
        Me.pnl1.TabIndex = 75
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Panel4.Controls.Add(Me.lbl1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(1, 1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(90, 172)
        Me.Panel4.TabIndex = 0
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
        'frmSetup
        '
        Me.AcceptButton = Me.btnNext
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(512, 725)
        Me.Controls.Add(Me.pnlStep1)
        Me.Controls.Add(Me.CtrlSeparator_Standard1)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.pnlStep2)
        Me.Controls.Add(Me.pnlHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmSetup"
        Me.pnlStep2.ResumeLayout(False)
        Me.pnl2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlStep1.ResumeLayout(False)
        Me.pnl1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents CtrlTextSeparator2 As FenraNor.ctrlTextSeparator
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtComputerName As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents pnl2 As System.Windows.Forms.Panel
    Friend WithEvents CtrlSeparator_Standard1 As FenraNor.ctrlSeparator_Standard
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents pnlStep2 As System.Windows.Forms.Panel
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents pnlSepTop As FenraNor.ctrlSeparator_Standard
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator4 As FenraNor.ctrlTextSeparator
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents pnlStep1 As System.Windows.Forms.Panel
    Friend WithEvents pnl1 As System.Windows.Forms.Panel
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents txtWelcome As System.Windows.Forms.TextBox
    Friend WithEvents CtrlTextSeparator5 As ctrlTextSeparator
    Friend WithEvents lblPrivacyPolicy As ctrlLinkLabel
End Class
