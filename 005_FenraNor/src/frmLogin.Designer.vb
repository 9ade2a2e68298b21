Partial Class frmLogin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents CtrlTextSeparator1 As ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator2 As ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator4 As ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator3 As ctrlTextSeparator
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents btnLogin As System.Windows.Forms.Button
    Friend WithEvents btnConnectionSettings As System.Windows.Forms.Button
    Friend WithEvents pnlLogin As System.Windows.Forms.Panel
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents pnlSide As System.Windows.Forms.Panel
    Friend WithEvents pnlSep As ctrlVerticalSeparator
    Friend WithEvents pnlSepTop As ctrlSeparator_Standard
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents pnlHide As System.Windows.Forms.Panel
    Friend WithEvents ctrlProgress As DraderelProgress
    Friend WithEvents lblStat As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CtrlSeparator_VeryLong1 As ctrlSeparator_VeryLong
    Friend WithEvents lblAppName As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmLogin))
        Me.pnlHeader = New System.Windows.Forms.Panel
        Me.pnlSepTop = New FenraNor.ctrlSeparator_Standard
        Me.imgLogo = New System.Windows.Forms.PictureBox
        Me.btnLogin = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.pnlSide = New System.Windows.Forms.Panel
        Me.pnlSep = New FenraNor.ctrlVerticalSeparator
        Me.btnConnectionSettings = New System.Windows.Forms.Button
        Me.CtrlTextSeparator4 = New FenraNor.ctrlTextSeparator
        Me.CtrlTextSeparator3 = New FenraNor.ctrlTextSeparator
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.pnlLogin = New System.Windows.Forms.Panel
        Me.CtrlSeparator_VeryLong1 = New FenraNor.ctrlSeparator_VeryLong
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblAppName = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.pnlHide = New System.Windows.Forms.Panel
        Me.lblStat = New System.Windows.Forms.Label
        Me.ctrlProgress = New FenraNor.DraderelProgress
        Me.DraderelBalloon = New FenraNor.DraderelBalloon.BalloonManager
        Me.pnlHeader.SuspendLayout()
        Me.pnlSide.SuspendLayout()
        Me.pnlLogin.SuspendLayout()
        Me.pnlHide.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(177, Byte), CType(200, Byte), CType(241, Byte))
        Me.pnlHeader.Controls.Add(Me.pnlSepTop)
        Me.pnlHeader.Controls.Add(Me.imgLogo)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(494, 60)
        Me.pnlHeader.TabIndex = 11
        '
        'pnlSepTop
        '
        Me.pnlSepTop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSepTop.BackColor = System.Drawing.Color.FromArgb(CType(177, Byte), CType(200, Byte), CType(241, Byte))
        Me.pnlSepTop.Location = New System.Drawing.Point(-8, 52)
        Me.pnlSepTop.Name = "pnlSepTop"
        Me.pnlSepTop.Size = New System.Drawing.Size(510, 14)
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
        'btnLogin
        '
        Me.btnLogin.BackColor = System.Drawing.Color.Transparent
        Me.btnLogin.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLogin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogin.Location = New System.Drawing.Point(13, 14)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(115, 23)
        Me.btnLogin.TabIndex = 10
        Me.btnLogin.Text = "&Log In"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(13, 44)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(115, 23)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "&Close"
        '
        'pnlSide
        '
        Me.pnlSide.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSide.BackColor = System.Drawing.Color.FromArgb(CType(235, Byte), CType(241, Byte), CType(254, Byte))
        Me.pnlSide.Controls.Add(Me.pnlSep)
        Me.pnlSide.Controls.Add(Me.btnConnectionSettings)
        Me.pnlSide.Controls.Add(Me.btnLogin)
        Me.pnlSide.Controls.Add(Me.btnCancel)
        Me.pnlSide.Location = New System.Drawing.Point(354, 59)
        Me.pnlSide.Name = "pnlSide"
        Me.pnlSide.Size = New System.Drawing.Size(140, 527)
        Me.pnlSide.TabIndex = 223
        '
        'pnlSep
        '
        Me.pnlSep.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlSep.BackColor = System.Drawing.Color.FromArgb(CType(235, Byte), CType(241, Byte), CType(254, Byte))
        Me.pnlSep.Location = New System.Drawing.Point(-6, -4)
        Me.pnlSep.Name = "pnlSep"
        Me.pnlSep.Size = New System.Drawing.Size(16, 537)
        Me.pnlSep.TabIndex = 278
        '
        'btnConnectionSettings
        '
        Me.btnConnectionSettings.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnConnectionSettings.Location = New System.Drawing.Point(13, 106)
        Me.btnConnectionSettings.Name = "btnConnectionSettings"
        Me.btnConnectionSettings.Size = New System.Drawing.Size(115, 23)
        Me.btnConnectionSettings.TabIndex = 277
        Me.btnConnectionSettings.Text = "Connection &Settings"
        '
        'CtrlTextSeparator4
        '
        Me.CtrlTextSeparator4.Location = New System.Drawing.Point(33, 177)
        Me.CtrlTextSeparator4.Name = "CtrlTextSeparator4"
        Me.CtrlTextSeparator4.SeparatorText = "Password"
        Me.CtrlTextSeparator4.Size = New System.Drawing.Size(274, 16)
        Me.CtrlTextSeparator4.TabIndex = 242
        '
        'CtrlTextSeparator3
        '
        Me.CtrlTextSeparator3.Location = New System.Drawing.Point(33, 101)
        Me.CtrlTextSeparator3.Name = "CtrlTextSeparator3"
        Me.CtrlTextSeparator3.SeparatorText = "Username"
        Me.CtrlTextSeparator3.Size = New System.Drawing.Size(274, 16)
        Me.CtrlTextSeparator3.TabIndex = 241
        '
        'txtUserName
        '
        Me.txtUserName.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserName.Location = New System.Drawing.Point(45, 127)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(255, 28)
        Me.txtUserName.TabIndex = 0
        Me.txtUserName.Text = ""
        '
        'txtPassword
        '
        Me.txtPassword.AcceptsReturn = True
        Me.txtPassword.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(45, 203)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(255, 28)
        Me.txtPassword.TabIndex = 1
        Me.txtPassword.Text = ""
        '
        'pnlLogin
        '
        Me.pnlLogin.Controls.Add(Me.CtrlSeparator_VeryLong1)
        Me.pnlLogin.Controls.Add(Me.Label2)
        Me.pnlLogin.Controls.Add(Me.lblAppName)
        Me.pnlLogin.Controls.Add(Me.PictureBox2)
        Me.pnlLogin.Controls.Add(Me.txtPassword)
        Me.pnlLogin.Controls.Add(Me.CtrlTextSeparator4)
        Me.pnlLogin.Controls.Add(Me.CtrlTextSeparator3)
        Me.pnlLogin.Controls.Add(Me.txtUserName)
        Me.pnlLogin.Location = New System.Drawing.Point(8, 71)
        Me.pnlLogin.Name = "pnlLogin"
        Me.pnlLogin.Size = New System.Drawing.Size(343, 249)
        Me.pnlLogin.TabIndex = 243
        '
        'CtrlSeparator_VeryLong1
        '
        Me.CtrlSeparator_VeryLong1.BackColor = System.Drawing.Color.White
        Me.CtrlSeparator_VeryLong1.Location = New System.Drawing.Point(1, 68)
        Me.CtrlSeparator_VeryLong1.Name = "CtrlSeparator_VeryLong1"
        Me.CtrlSeparator_VeryLong1.Size = New System.Drawing.Size(339, 16)
        Me.CtrlSeparator_VeryLong1.TabIndex = 246
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(64, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(243, 26)
        Me.Label2.TabIndex = 245
        Me.Label2.Text = "Please enter your username and password to connect."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.UseMnemonic = False
        '
        'lblAppName
        '
        Me.lblAppName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppName.Location = New System.Drawing.Point(64, 7)
        Me.lblAppName.Name = "lblAppName"
        Me.lblAppName.Size = New System.Drawing.Size(266, 16)
        Me.lblAppName.TabIndex = 244
        Me.lblAppName.Text = "FenraNor DataTrack 2003"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(7, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 243
        Me.PictureBox2.TabStop = False
        '
        'pnlHide
        '
        Me.pnlHide.Controls.Add(Me.lblStat)
        Me.pnlHide.Controls.Add(Me.ctrlProgress)
        Me.pnlHide.Location = New System.Drawing.Point(15, 331)
        Me.pnlHide.Name = "pnlHide"
        Me.pnlHide.Size = New System.Drawing.Size(330, 193)
        Me.pnlHide.TabIndex = 321
        Me.pnlHide.Visible = False
        '
        'lblStat
        '
        Me.lblStat.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStat.Location = New System.Drawing.Point(48, 65)
        Me.lblStat.Name = "lblStat"
        Me.lblStat.Size = New System.Drawing.Size(234, 24)
        Me.lblStat.TabIndex = 1
        Me.lblStat.Text = "Connecting to the server..."
        Me.lblStat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctrlProgress
        '
        Me.ctrlProgress.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ctrlProgress.Animated = False
        Me.ctrlProgress.Location = New System.Drawing.Point(50, 91)
        Me.ctrlProgress.Name = "ctrlProgress"
        Me.ctrlProgress.Size = New System.Drawing.Size(232, 23)
        Me.ctrlProgress.TabIndex = 0
        '
        'frmLogin
        '
        Me.AcceptButton = Me.btnLogin
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(494, 586)
        Me.Controls.Add(Me.pnlHide)
        Me.Controls.Add(Me.pnlLogin)
        Me.Controls.Add(Me.pnlSide)
        Me.Controls.Add(Me.pnlHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlSide.ResumeLayout(False)
        Me.pnlLogin.ResumeLayout(False)
        Me.pnlHide.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend DraderelBalloon As FenraNor.DraderelBalloon.BalloonManager

End Class
