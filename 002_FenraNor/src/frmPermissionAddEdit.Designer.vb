Partial Class frmPermissionAddEdit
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

    friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    friend WithEvents btnBrowse As System.Windows.Forms.Button
    friend WithEvents Label1 As System.Windows.Forms.Label
    friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    friend WithEvents Label3 As System.Windows.Forms.Label
    friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents chkWrite As FenraNor.DraderelDescriptionCheck
    Friend WithEvents chkListContents As FenraNor.DraderelDescriptionCheck
    Friend WithEvents chkRead As FenraNor.DraderelDescriptionCheck
    Friend WithEvents chkModify As FenraNor.DraderelDescriptionCheck
    Friend WithEvents chkDelete As FenraNor.DraderelDescriptionCheck
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPermissionAddEdit))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.txtName = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkWrite = New FenraNor.DraderelDescriptionCheck
        Me.chkListContents = New FenraNor.DraderelDescriptionCheck
        Me.chkRead = New FenraNor.DraderelDescriptionCheck
        Me.chkModify = New FenraNor.DraderelDescriptionCheck
        Me.chkDelete = New FenraNor.DraderelDescriptionCheck
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnBrowse)
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(352, 67)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "General"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Username:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBrowse
        '
        Me.btnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowse.Location = New System.Drawing.Point(265, 25)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Text = "&Browse"
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(90, 26)
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(168, 21)
        Me.txtName.TabIndex = 0
        Me.txtName.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(6, 79)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(352, 384)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "User Permissions"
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
        Me.Panel1.Location = New System.Drawing.Point(11, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(329, 307)
        Me.Panel1.TabIndex = 16
        '
        'chkWrite
        '
        Me.chkWrite.CheckDescription = "Check this option if you would like to give this user the ability to create new " & _
            "work orders within this folder."
        Me.chkWrite.Checked = False
        Me.chkWrite.CheckText = "Write"
        Me.chkWrite.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkWrite.Location = New System.Drawing.Point(0, 264)
        Me.chkWrite.Name = "chkWrite"
        Me.chkWrite.Size = New System.Drawing.Size(309, 66)
        Me.chkWrite.TabIndex = 24
        '
        'chkListContents
        '
        Me.chkListContents.CheckDescription = "Check this option if you would like to grant this user permission to list the con" & _
            "tents within this folder."
        Me.chkListContents.Checked = False
        Me.chkListContents.CheckText = "List Contents"
        Me.chkListContents.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkListContents.Location = New System.Drawing.Point(0, 198)
        Me.chkListContents.Name = "chkListContents"
        Me.chkListContents.Size = New System.Drawing.Size(309, 66)
        Me.chkListContents.TabIndex = 23
        '
        'chkRead
        '
        Me.chkRead.CheckDescription = "Check this option if you would like to grant this user the ability to read and op" & _
            "en this folder's contents."
        Me.chkRead.Checked = False
        Me.chkRead.CheckText = "Read"
        Me.chkRead.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkRead.Location = New System.Drawing.Point(0, 132)
        Me.chkRead.Name = "chkRead"
        Me.chkRead.Size = New System.Drawing.Size(309, 66)
        Me.chkRead.TabIndex = 22
        '
        'chkModify
        '
        Me.chkModify.CheckDescription = "Check this option if you would like to grant this user permission to modify or ed" & _
            "it Work Orders within this folder."
        Me.chkModify.Checked = False
        Me.chkModify.CheckText = "Modify"
        Me.chkModify.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkModify.Location = New System.Drawing.Point(0, 66)
        Me.chkModify.Name = "chkModify"
        Me.chkModify.Size = New System.Drawing.Size(309, 66)
        Me.chkModify.TabIndex = 21
        '
        'chkDelete
        '
        Me.chkDelete.CheckDescription = "Check this option if you would like to grant this user permission to delete Work" & _
            " Orders within this folder."
        Me.chkDelete.Checked = False
        Me.chkDelete.CheckText = "Delete"
        Me.chkDelete.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkDelete.Location = New System.Drawing.Point(0, 0)
        Me.chkDelete.Name = "chkDelete"
        Me.chkDelete.Size = New System.Drawing.Size(309, 66)
        Me.chkDelete.TabIndex = 20
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(11, 25)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(48, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(293, 34)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Select the permissions you would like to grant to this user."
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(202, 474)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(283, 474)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "&Cancel"
        '
        'frmPermissionAddEdit
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(366, 507)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(374, 453)
        Me.Name = "frmPermissionAddEdit"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Add/Edit Permission Entry"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
