Partial Class frmUserAddEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtPass2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPass1 As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents tbInformation As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents chkUserAdministrator As System.Windows.Forms.RadioButton
    Friend WithEvents chkUserTechnician As System.Windows.Forms.RadioButton
    Friend WithEvents chkUserStandard As System.Windows.Forms.RadioButton
    Friend WithEvents ctrlTab As System.Windows.Forms.TabControl
    Friend WithEvents grpPassword As System.Windows.Forms.GroupBox
    Friend WithEvents grpName As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnRestrictions As System.Windows.Forms.Button
    Friend WithEvents lblPass2 As System.Windows.Forms.Label
    Friend WithEvents lblPass1 As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmUserAddEdit))
        Me.ctrlTab = New System.Windows.Forms.TabControl()
        Me.tbInformation = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnRestrictions = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.chkUserTechnician = New System.Windows.Forms.RadioButton()
        Me.chkUserAdministrator = New System.Windows.Forms.RadioButton()
        Me.chkUserStandard = New System.Windows.Forms.RadioButton()
        Me.grpPassword = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtPass2 = New System.Windows.Forms.TextBox()
        Me.lblPass2 = New System.Windows.Forms.Label()
        Me.txtPass1 = New System.Windows.Forms.TextBox()
        Me.lblPass1 = New System.Windows.Forms.Label()
        Me.grpName = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.ctrlTab.SuspendLayout()
        Me.tbInformation.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.grpPassword.SuspendLayout()
        Me.grpName.SuspendLayout()
        Me.SuspendLayout()
        '
        'ctrlTab
        '
        Me.ctrlTab.Controls.Add(Me.tbInformation)
        Me.ctrlTab.Location = New System.Drawing.Point(6, 7)
        Me.ctrlTab.Name = "ctrlTab"
        Me.ctrlTab.SelectedIndex = 0
        Me.ctrlTab.Size = New System.Drawing.Size(333, 406)
        Me.ctrlTab.TabIndex = 0
        '
        'tbInformation
        '
        Me.tbInformation.Controls.Add(Me.GroupBox1)
        Me.tbInformation.Controls.Add(Me.GroupBox5)
        Me.tbInformation.Controls.Add(Me.grpPassword)
        Me.tbInformation.Controls.Add(Me.grpName)
        Me.tbInformation.Location = New System.Drawing.Point(4, 22)
        Me.tbInformation.Name = "tbInformation"
        Me.tbInformation.Size = New System.Drawing.Size(325, 380)
        Me.tbInformation.TabIndex = 0
        Me.tbInformation.Text = "User Information"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnRestrictions)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.PictureBox3)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(6, 273)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(313, 98)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "User Security Restrictions && Permissions"
        '
        'btnRestrictions
        '
        Me.btnRestrictions.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRestrictions.Location = New System.Drawing.Point(212, 62)
        Me.btnRestrictions.Name = "btnRestrictions"
        Me.btnRestrictions.Size = New System.Drawing.Size(90, 23)
        Me.btnRestrictions.TabIndex = 6
        Me.btnRestrictions.Text = "&Restrictions"
        '
        'Label6
        '
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(51, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(255, 46)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "You may change the default security restrictions/permissions for this user by cl" & _
                         "icking Restrictions."
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(10, 24)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.TabIndex = 4
        Me.PictureBox3.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkUserTechnician)
        Me.GroupBox5.Controls.Add(Me.chkUserAdministrator)
        Me.GroupBox5.Controls.Add(Me.chkUserStandard)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox5.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(313, 46)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Type of User"
        '
        'chkUserTechnician
        '
        Me.chkUserTechnician.Checked = True
        Me.chkUserTechnician.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUserTechnician.Location = New System.Drawing.Point(222, 14)
        Me.chkUserTechnician.Name = "chkUserTechnician"
        Me.chkUserTechnician.Size = New System.Drawing.Size(82, 24)
        Me.chkUserTechnician.TabIndex = 2
        Me.chkUserTechnician.TabStop = True
        Me.chkUserTechnician.Text = "&Technician"
        '
        'chkUserAdministrator
        '
        Me.chkUserAdministrator.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUserAdministrator.Location = New System.Drawing.Point(116, 14)
        Me.chkUserAdministrator.Name = "chkUserAdministrator"
        Me.chkUserAdministrator.TabIndex = 1
        Me.chkUserAdministrator.Text = "&Administrator"
        '
        'chkUserStandard
        '
        Me.chkUserStandard.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUserStandard.Location = New System.Drawing.Point(12, 14)
        Me.chkUserStandard.Name = "chkUserStandard"
        Me.chkUserStandard.TabIndex = 0
        Me.chkUserStandard.Text = "&Staff Member"
        '
        'grpPassword
        '
        Me.grpPassword.Controls.Add(Me.Label4)
        Me.grpPassword.Controls.Add(Me.PictureBox1)
        Me.grpPassword.Controls.Add(Me.txtPass2)
        Me.grpPassword.Controls.Add(Me.lblPass2)
        Me.grpPassword.Controls.Add(Me.txtPass1)
        Me.grpPassword.Controls.Add(Me.lblPass1)
        Me.grpPassword.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpPassword.Location = New System.Drawing.Point(6, 138)
        Me.grpPassword.Name = "grpPassword"
        Me.grpPassword.Size = New System.Drawing.Size(313, 129)
        Me.grpPassword.TabIndex = 1
        Me.grpPassword.TabStop = False
        Me.grpPassword.Text = "User Password"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(48, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(256, 23)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Please specify a password for this User"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'txtPass2
        '
        Me.txtPass2.Location = New System.Drawing.Point(76, 96)
        Me.txtPass2.Name = "txtPass2"
        Me.txtPass2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass2.Size = New System.Drawing.Size(227, 20)
        Me.txtPass2.TabIndex = 3
        Me.txtPass2.Text = ""
        '
        'lblPass2
        '
        Me.lblPass2.Location = New System.Drawing.Point(12, 95)
        Me.lblPass2.Name = "lblPass2"
        Me.lblPass2.Size = New System.Drawing.Size(72, 23)
        Me.lblPass2.TabIndex = 2
        Me.lblPass2.Text = "Re-&enter Password:"
        Me.lblPass2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPass1
        '
        Me.txtPass1.Location = New System.Drawing.Point(76, 63)
        Me.txtPass1.Name = "txtPass1"
        Me.txtPass1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass1.Size = New System.Drawing.Size(227, 20)
        Me.txtPass1.TabIndex = 1
        Me.txtPass1.Text = ""
        '
        'lblPass1
        '
        Me.lblPass1.Location = New System.Drawing.Point(12, 62)
        Me.lblPass1.Name = "lblPass1"
        Me.lblPass1.Size = New System.Drawing.Size(72, 23)
        Me.lblPass1.TabIndex = 0
        Me.lblPass1.Text = "&Password:"
        Me.lblPass1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpName
        '
        Me.grpName.Controls.Add(Me.Label5)
        Me.grpName.Controls.Add(Me.PictureBox2)
        Me.grpName.Controls.Add(Me.txtName)
        Me.grpName.Controls.Add(Me.lblName)
        Me.grpName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpName.Location = New System.Drawing.Point(6, 53)
        Me.grpName.Name = "grpName"
        Me.grpName.Size = New System.Drawing.Size(313, 81)
        Me.grpName.TabIndex = 0
        Me.grpName.TabStop = False
        Me.grpName.Text = "User Name"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(48, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(256, 23)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Please specify a username for this user"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(10, 16)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.TabIndex = 6
        Me.PictureBox2.TabStop = False
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(76, 48)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(227, 20)
        Me.txtName.TabIndex = 1
        Me.txtName.Text = ""
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(12, 48)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(63, 23)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "&Username:"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(264, 422)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(183, 422)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "&OK"
        '
        'frmUserAddEdit
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(346, 454)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.ctrlTab)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUserAddEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmUserAddEdit"
        Me.ctrlTab.ResumeLayout(False)
        Me.tbInformation.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.grpPassword.ResumeLayout(False)
        Me.grpName.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
