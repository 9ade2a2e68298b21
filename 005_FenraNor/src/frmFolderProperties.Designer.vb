Partial Class frmFolderProperties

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
    Friend WithEvents tbPermissions As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lstPermissions As DraderelListBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents tbMain As System.Windows.Forms.TabControl
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnRestrictions As System.Windows.Forms.Button
    Friend WithEvents chkWrite As DraderelDescriptionCheck
    Friend WithEvents chkListContents As DraderelDescriptionCheck
    Friend WithEvents chkRead As DraderelDescriptionCheck
    Friend WithEvents chkModify As DraderelDescriptionCheck
    Friend WithEvents chkDelete As DraderelDescriptionCheck
    Friend WithEvents tbGeneral As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFolderContains As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtFolderDate As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtFolderType As System.Windows.Forms.TextBox
    Friend WithEvents txtFolderPath As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents txtFolderName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFolderProperties))
        Me.tbMain = New System.Windows.Forms.TabControl
        Me.tbGeneral = New System.Windows.Forms.TabPage
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtFolderContains = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtFolderDate = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtFolderType = New System.Windows.Forms.TextBox
        Me.txtFolderPath = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.txtFolderName = New System.Windows.Forms.TextBox
        Me.lstPermissions = New DraderelListBox
        Me.tbPermissions = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnRestrictions = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkWrite = New DraderelDescriptionCheck
        Me.chkListContents = New DraderelDescriptionCheck
        Me.chkRead = New DraderelDescriptionCheck
        Me.chkModify = New DraderelDescriptionCheck
        Me.chkDelete = New DraderelDescriptionCheck
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.tbMain.SuspendLayout()
        Me.tbGeneral.SuspendLayout()
        Me.tbPermissions.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbMain
        '
        Me.tbMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbMain.Controls.Add(Me.tbGeneral)
        Me.tbMain.Controls.Add(Me.tbPermissions)
        Me.tbMain.Location = New System.Drawing.Point(5, 6)
        Me.tbMain.Name = "tbMain"
        Me.tbMain.SelectedIndex = 0
        Me.tbMain.Size = New System.Drawing.Size(354, 411)
        Me.tbMain.TabIndex = 0
        '
        'tbGeneral
        '
        Me.tbGeneral.Controls.Add(Me.Label7)
        Me.tbGeneral.Controls.Add(Me.GroupBox4)
        Me.tbGeneral.Controls.Add(Me.GroupBox5)
        Me.tbGeneral.Controls.Add(Me.txtFolderContains)
        Me.tbGeneral.Controls.Add(Me.Label6)
        Me.tbGeneral.Controls.Add(Me.GroupBox6)
        Me.tbGeneral.Controls.Add(Me.Label4)
        Me.tbGeneral.Controls.Add(Me.txtFolderDate)
        Me.tbGeneral.Controls.Add(Me.Label5)
        Me.tbGeneral.Controls.Add(Me.txtFolderType)
        Me.tbGeneral.Controls.Add(Me.txtFolderPath)
        Me.tbGeneral.Controls.Add(Me.Label8)
        Me.tbGeneral.Controls.Add(Me.PictureBox3)
        Me.tbGeneral.Controls.Add(Me.txtFolderName)
        Me.tbGeneral.Controls.Add(Me.lstPermissions)
        Me.tbGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tbGeneral.Name = "tbGeneral"
        Me.tbGeneral.Size = New System.Drawing.Size(346, 385)
        Me.tbGeneral.TabIndex = 2
        Me.tbGeneral.Text = "General"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 201)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(313, 20)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "Access List:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 188)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(326, 4)
        Me.GroupBox4.TabIndex = 30
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "GroupBox4"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 144)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(326, 4)
        Me.GroupBox5.TabIndex = 29
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "GroupBox5"
        '
        'txtFolderContains
        '
        Me.txtFolderContains.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFolderContains.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolderContains.Location = New System.Drawing.Point(78, 118)
        Me.txtFolderContains.Name = "txtFolderContains"
        Me.txtFolderContains.ReadOnly = True
        Me.txtFolderContains.Size = New System.Drawing.Size(256, 13)
        Me.txtFolderContains.TabIndex = 28
        Me.txtFolderContains.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 114)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 20)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Contains:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 40)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(326, 4)
        Me.GroupBox6.TabIndex = 26
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "GroupBox6"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 158)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 20)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Created:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFolderDate
        '
        Me.txtFolderDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFolderDate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolderDate.Location = New System.Drawing.Point(78, 162)
        Me.txtFolderDate.Name = "txtFolderDate"
        Me.txtFolderDate.ReadOnly = True
        Me.txtFolderDate.Size = New System.Drawing.Size(256, 13)
        Me.txtFolderDate.TabIndex = 25
        Me.txtFolderDate.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 20)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Type:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFolderType
        '
        Me.txtFolderType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFolderType.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolderType.Location = New System.Drawing.Point(78, 56)
        Me.txtFolderType.Name = "txtFolderType"
        Me.txtFolderType.ReadOnly = True
        Me.txtFolderType.Size = New System.Drawing.Size(256, 13)
        Me.txtFolderType.TabIndex = 23
        Me.txtFolderType.Text = ""
        '
        'txtFolderPath
        '
        Me.txtFolderPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFolderPath.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFolderPath.Location = New System.Drawing.Point(78, 86)
        Me.txtFolderPath.Name = "txtFolderPath"
        Me.txtFolderPath.ReadOnly = True
        Me.txtFolderPath.Size = New System.Drawing.Size(256, 13)
        Me.txtFolderPath.TabIndex = 21
        Me.txtFolderPath.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 82)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 20)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Path:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(16, 8)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 20
        Me.PictureBox3.TabStop = False
        '
        'txtFolderName
        '
        Me.txtFolderName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFolderName.Location = New System.Drawing.Point(54, 12)
        Me.txtFolderName.Name = "txtFolderName"
        Me.txtFolderName.ReadOnly = True
        Me.txtFolderName.Size = New System.Drawing.Size(280, 20)
        Me.txtFolderName.TabIndex = 18
        Me.txtFolderName.Text = ""
        '
        'lstPermissions
        '
        Me.lstPermissions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstPermissions.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstPermissions.EnableAdvancedObject = True
        Me.lstPermissions.EnableSubText = True
        Me.lstPermissions.Image = CType(resources.GetObject("lstPermissions.Image"), System.Drawing.Image)
        Me.lstPermissions.Location = New System.Drawing.Point(16, 229)
        Me.lstPermissions.Name = "lstPermissions"
        Me.lstPermissions.Size = New System.Drawing.Size(315, 143)
        Me.lstPermissions.TabIndex = 24
        '
        'tbPermissions
        '
        Me.tbPermissions.Controls.Add(Me.GroupBox3)
        Me.tbPermissions.Controls.Add(Me.GroupBox1)
        Me.tbPermissions.Location = New System.Drawing.Point(4, 22)
        Me.tbPermissions.Name = "tbPermissions"
        Me.tbPermissions.Size = New System.Drawing.Size(346, 385)
        Me.tbPermissions.TabIndex = 0
        Me.tbPermissions.Text = "Permissions"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnRestrictions)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(6, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(334, 63)
        Me.GroupBox3.TabIndex = 21
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Current Session Restrictions/Permissions"
        '
        'btnRestrictions
        '
        Me.btnRestrictions.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRestrictions.Location = New System.Drawing.Point(234, 25)
        Me.btnRestrictions.Name = "btnRestrictions"
        Me.btnRestrictions.Size = New System.Drawing.Size(90, 23)
        Me.btnRestrictions.TabIndex = 1
        Me.btnRestrictions.Text = "&Restrictions"
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(10, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(186, 36)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Click Restrictions to view the current session's restrictions."
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(6, 70)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(334, 308)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Folder Permissions"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.chkWrite)
        Me.Panel1.Controls.Add(Me.chkListContents)
        Me.Panel1.Controls.Add(Me.chkRead)
        Me.Panel1.Controls.Add(Me.chkModify)
        Me.Panel1.Controls.Add(Me.chkDelete)
        Me.Panel1.Location = New System.Drawing.Point(11, 45)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(313, 251)
        Me.Panel1.TabIndex = 20
        '
        'chkWrite
        '
        Me.chkWrite.CheckDescription = "If this option is checked, you may create new work orders in this folder."
        Me.chkWrite.Checked = False
        Me.chkWrite.CheckText = "Write"
        Me.chkWrite.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkWrite.Enabled = False
        Me.chkWrite.Location = New System.Drawing.Point(0, 264)
        Me.chkWrite.Name = "chkWrite"
        Me.chkWrite.Size = New System.Drawing.Size(293, 66)
        Me.chkWrite.TabIndex = 29
        '
        'chkListContents
        '
        Me.chkListContents.CheckDescription = "If this option is checked, you have access to list the contents of this folder"
        Me.chkListContents.Checked = False
        Me.chkListContents.CheckText = "List Contents"
        Me.chkListContents.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkListContents.Enabled = False
        Me.chkListContents.Location = New System.Drawing.Point(0, 198)
        Me.chkListContents.Name = "chkListContents"
        Me.chkListContents.Size = New System.Drawing.Size(293, 66)
        Me.chkListContents.TabIndex = 28
        '
        'chkRead
        '
        Me.chkRead.CheckDescription = "If this option is checked, you have access to view work orders in this folder."
        Me.chkRead.Checked = False
        Me.chkRead.CheckText = "Read"
        Me.chkRead.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkRead.Enabled = False
        Me.chkRead.Location = New System.Drawing.Point(0, 132)
        Me.chkRead.Name = "chkRead"
        Me.chkRead.Size = New System.Drawing.Size(293, 66)
        Me.chkRead.TabIndex = 27
        '
        'chkModify
        '
        Me.chkModify.CheckDescription = "If this option is checked, you may both modify work orders as well as move work " & _
        "orders into and out of this folder."
        Me.chkModify.Checked = False
        Me.chkModify.CheckText = "Modify"
        Me.chkModify.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkModify.Enabled = False
        Me.chkModify.Location = New System.Drawing.Point(0, 66)
        Me.chkModify.Name = "chkModify"
        Me.chkModify.Size = New System.Drawing.Size(293, 66)
        Me.chkModify.TabIndex = 26
        '
        'chkDelete
        '
        Me.chkDelete.CheckDescription = "If this option is checked, you have access to delete work orders within this fol" & _
        "der."
        Me.chkDelete.Checked = False
        Me.chkDelete.CheckText = "Delete"
        Me.chkDelete.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkDelete.Enabled = False
        Me.chkDelete.Location = New System.Drawing.Point(0, 0)
        Me.chkDelete.Name = "chkDelete"
        Me.chkDelete.Size = New System.Drawing.Size(293, 66)
        Me.chkDelete.TabIndex = 25
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(11, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 18
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(31, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(291, 17)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "You have the following permissions for this folder:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(284, 426)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "&Close"
        '
        'frmFolderProperties
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(366, 457)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.tbMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFolderProperties"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Folder Properties"
        Me.tbMain.ResumeLayout(False)
        Me.tbGeneral.ResumeLayout(False)
        Me.tbPermissions.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
