Partial Public Class frmSearchDate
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


    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lstDate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lstDate2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkDate1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDate2 As System.Windows.Forms.CheckBox
    Friend WithEvents pnlDate2 As System.Windows.Forms.Panel
    Friend WithEvents pnlDate1 As System.Windows.Forms.Panel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lstDate1 = New System.Windows.Forms.DateTimePicker
        Me.lstDate2 = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkDate1 = New System.Windows.Forms.CheckBox
        Me.chkDate2 = New System.Windows.Forms.CheckBox
        Me.pnlDate2 = New System.Windows.Forms.Panel
        Me.pnlDate1 = New System.Windows.Forms.Panel
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstDate1
        '
        Me.lstDate1.Enabled = False
        Me.lstDate1.Location = New System.Drawing.Point(84, 59)
        Me.lstDate1.Name = "lstDate1"
        Me.lstDate1.Size = New System.Drawing.Size(211, 20)
        Me.lstDate1.TabIndex = 2
        '
        'lstDate2
        '
        Me.lstDate2.Enabled = False
        Me.lstDate2.Location = New System.Drawing.Point(84, 90)
        Me.lstDate2.Name = "lstDate2"
        Me.lstDate2.Size = New System.Drawing.Size(211, 20)
        Me.lstDate2.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(295, 32)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "To search between a range of dates, specify two dates below."
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(130, 142)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 23)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(226, 142)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "&Cancel"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pnlDate1)
        Me.GroupBox1.Controls.Add(Me.pnlDate2)
        Me.GroupBox1.Controls.Add(Me.chkDate2)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.lstDate1)
        Me.GroupBox1.Controls.Add(Me.lstDate2)
        Me.GroupBox1.Controls.Add(Me.chkDate1)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(308, 126)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Date Range Search"
        '
        'chkDate1
        '
        Me.chkDate1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDate1.Location = New System.Drawing.Point(14, 57)
        Me.chkDate1.Name = "chkDate1"
        Me.chkDate1.Size = New System.Drawing.Size(67, 24)
        Me.chkDate1.TabIndex = 12
        Me.chkDate1.Text = "Date 1:"
        '
        'chkDate2
        '
        Me.chkDate2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDate2.Location = New System.Drawing.Point(14, 88)
        Me.chkDate2.Name = "chkDate2"
        Me.chkDate2.Size = New System.Drawing.Size(67, 24)
        Me.chkDate2.TabIndex = 13
        Me.chkDate2.Text = "Date 2:"
        '
        'pnlDate2
        '
        Me.pnlDate2.Location = New System.Drawing.Point(88, 93)
        Me.pnlDate2.Name = "pnlDate2"
        Me.pnlDate2.Size = New System.Drawing.Size(187, 14)
        Me.pnlDate2.TabIndex = 14
        '
        'pnlDate1
        '
        Me.pnlDate1.Location = New System.Drawing.Point(88, 62)
        Me.pnlDate1.Name = "pnlDate1"
        Me.pnlDate1.Size = New System.Drawing.Size(187, 14)
        Me.pnlDate1.TabIndex = 15
        '
        'frmSearchDate
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(325, 174)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearchDate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Date Search Options"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
