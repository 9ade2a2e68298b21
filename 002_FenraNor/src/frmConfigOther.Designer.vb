Partial Class frmConfigOther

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
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMaxShadowCopies As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMaxLogEntries As System.Windows.Forms.TextBox
    Friend WithEvents txtRecycleBinMax As System.Windows.Forms.TextBox
    Friend WithEvents chkMaxRecycleBin As System.Windows.Forms.RadioButton
    Friend WithEvents chkClearRecyleBin As System.Windows.Forms.RadioButton
    Friend WithEvents chkEnableRecycle As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtArchivePath As System.Windows.Forms.TextBox
    Friend WithEvents btnChange As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnChange2 As System.Windows.Forms.Button
    Friend WithEvents txtDefaultIncomingFolder As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtRecycleBinMax = New System.Windows.Forms.TextBox
        Me.chkMaxRecycleBin = New System.Windows.Forms.RadioButton
        Me.chkClearRecyleBin = New System.Windows.Forms.RadioButton
        Me.chkEnableRecycle = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtMaxShadowCopies = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtMaxLogEntries = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnChange = New System.Windows.Forms.Button
        Me.txtArchivePath = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnChange2 = New System.Windows.Forms.Button
        Me.txtDefaultIncomingFolder = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtRecycleBinMax)
        Me.GroupBox3.Controls.Add(Me.chkMaxRecycleBin)
        Me.GroupBox3.Controls.Add(Me.chkClearRecyleBin)
        Me.GroupBox3.Controls.Add(Me.chkEnableRecycle)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(358, 111)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Recycle Bin Settings"
        '
        'txtRecycleBinMax
        '
        Me.txtRecycleBinMax.Enabled = False
        Me.txtRecycleBinMax.Location = New System.Drawing.Point(246, 76)
        Me.txtRecycleBinMax.Name = "txtRecycleBinMax"
        Me.txtRecycleBinMax.TabIndex = 6
        Me.txtRecycleBinMax.Text = "1000"
        '
        'chkMaxRecycleBin
        '
        Me.chkMaxRecycleBin.Checked = True
        Me.chkMaxRecycleBin.Enabled = False
        Me.chkMaxRecycleBin.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMaxRecycleBin.Location = New System.Drawing.Point(12, 74)
        Me.chkMaxRecycleBin.Name = "chkMaxRecycleBin"
        Me.chkMaxRecycleBin.Size = New System.Drawing.Size(338, 24)
        Me.chkMaxRecycleBin.TabIndex = 5
        Me.chkMaxRecycleBin.TabStop = True
        Me.chkMaxRecycleBin.Text = "Clear the recycle bin once it reaches:"
        '
        'chkClearRecyleBin
        '
        Me.chkClearRecyleBin.Enabled = False
        Me.chkClearRecyleBin.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkClearRecyleBin.Location = New System.Drawing.Point(12, 48)
        Me.chkClearRecyleBin.Name = "chkClearRecyleBin"
        Me.chkClearRecyleBin.Size = New System.Drawing.Size(338, 24)
        Me.chkClearRecyleBin.TabIndex = 4
        Me.chkClearRecyleBin.Text = "Clear the recycle bin when this program exits."
        '
        'chkEnableRecycle
        '
        Me.chkEnableRecycle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnableRecycle.Location = New System.Drawing.Point(12, 22)
        Me.chkEnableRecycle.Name = "chkEnableRecycle"
        Me.chkEnableRecycle.Size = New System.Drawing.Size(340, 22)
        Me.chkEnableRecycle.TabIndex = 0
        Me.chkEnableRecycle.Text = "Enable Recycle Bin"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtMaxShadowCopies)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtMaxLogEntries)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 118)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(358, 76)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Shadow Copies and Logs"
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(12, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(226, 23)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Maximum number of log entries:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMaxShadowCopies
        '
        Me.txtMaxShadowCopies.Location = New System.Drawing.Point(246, 18)
        Me.txtMaxShadowCopies.Name = "txtMaxShadowCopies"
        Me.txtMaxShadowCopies.Size = New System.Drawing.Size(101, 20)
        Me.txtMaxShadowCopies.TabIndex = 8
        Me.txtMaxShadowCopies.Text = "8"
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(12, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(226, 23)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Maximum number of shadow copies:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMaxLogEntries
        '
        Me.txtMaxLogEntries.Location = New System.Drawing.Point(246, 44)
        Me.txtMaxLogEntries.Name = "txtMaxLogEntries"
        Me.txtMaxLogEntries.Size = New System.Drawing.Size(101, 20)
        Me.txtMaxLogEntries.TabIndex = 10
        Me.txtMaxLogEntries.Text = "1000"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(180, 457)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 23)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(276, 457)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "&Cancel"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnChange)
        Me.GroupBox2.Controls.Add(Me.txtArchivePath)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(8, 198)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(358, 123)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Archive Settings"
        '
        'btnChange
        '
        Me.btnChange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange.Location = New System.Drawing.Point(257, 89)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New System.Drawing.Size(90, 23)
        Me.btnChange.TabIndex = 14
        Me.btnChange.Text = "C&hange"
        '
        'txtArchivePath
        '
        Me.txtArchivePath.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArchivePath.Location = New System.Drawing.Point(13, 60)
        Me.txtArchivePath.Name = "txtArchivePath"
        Me.txtArchivePath.ReadOnly = True
        Me.txtArchivePath.Size = New System.Drawing.Size(334, 21)
        Me.txtArchivePath.TabIndex = 13
        Me.txtArchivePath.Text = "C:\Program Files\My Archives"
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(12, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(336, 34)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Archiving requires you to specify a folder on this computer into which new archiv" & _
        "es will be placed when they are created."
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnChange2)
        Me.GroupBox4.Controls.Add(Me.txtDefaultIncomingFolder)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Location = New System.Drawing.Point(8, 325)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(358, 123)
        Me.GroupBox4.TabIndex = 14
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Incoming Work Orders Folder"
        '
        'btnChange2
        '
        Me.btnChange2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange2.Location = New System.Drawing.Point(257, 89)
        Me.btnChange2.Name = "btnChange2"
        Me.btnChange2.Size = New System.Drawing.Size(90, 23)
        Me.btnChange2.TabIndex = 14
        Me.btnChange2.Text = "C&hange"
        '
        'txtDefaultIncomingFolder
        '
        Me.txtDefaultIncomingFolder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefaultIncomingFolder.Location = New System.Drawing.Point(13, 60)
        Me.txtDefaultIncomingFolder.Name = "txtDefaultIncomingFolder"
        Me.txtDefaultIncomingFolder.ReadOnly = True
        Me.txtDefaultIncomingFolder.Size = New System.Drawing.Size(334, 21)
        Me.txtDefaultIncomingFolder.TabIndex = 13
        Me.txtDefaultIncomingFolder.Text = "\Work Orders"
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(12, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(336, 34)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "You can specify a folder into which incoming Work Orders will go when they are sub" & _
        "mitted by requesters using the Web Client."
        '
        'frmConfigOther
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(375, 489)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigOther"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Other Configuration Settings"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
