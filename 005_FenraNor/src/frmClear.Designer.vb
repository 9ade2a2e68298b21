Partial Class frmClear
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkClearDepartment As System.Windows.Forms.CheckBox
    Friend WithEvents chkClearRecentItems As System.Windows.Forms.CheckBox
    Friend WithEvents chkClearHosts As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkClearHosts = New System.Windows.Forms.CheckBox
        Me.chkClearRecentItems = New System.Windows.Forms.CheckBox
        Me.chkClearDepartment = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkClearHosts)
        Me.GroupBox1.Controls.Add(Me.chkClearRecentItems)
        Me.GroupBox1.Controls.Add(Me.chkClearDepartment)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(6, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(231, 133)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Clear Items"
        '
        'chkClearHosts
        '
        Me.chkClearHosts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkClearHosts.Location = New System.Drawing.Point(12, 95)
        Me.chkClearHosts.Name = "chkClearHosts"
        Me.chkClearHosts.Size = New System.Drawing.Size(190, 24)
        Me.chkClearHosts.TabIndex = 3
        Me.chkClearHosts.Text = "Clear hosts drop down list"
        '
        'chkClearRecentItems
        '
        Me.chkClearRecentItems.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkClearRecentItems.Location = New System.Drawing.Point(12, 70)
        Me.chkClearRecentItems.Name = "chkClearRecentItems"
        Me.chkClearRecentItems.Size = New System.Drawing.Size(190, 24)
        Me.chkClearRecentItems.TabIndex = 2
        Me.chkClearRecentItems.Text = "Clear Recent Items menu"
        '
        'chkClearDepartment
        '
        Me.chkClearDepartment.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkClearDepartment.Location = New System.Drawing.Point(12, 45)
        Me.chkClearDepartment.Name = "chkClearDepartment"
        Me.chkClearDepartment.Size = New System.Drawing.Size(190, 24)
        Me.chkClearDepartment.TabIndex = 1
        Me.chkClearDepartment.Text = "Clear Department drop down lists"
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(12, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(209, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "To clear the following items, check them."
        '
        'btnClear
        '
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Location = New System.Drawing.Point(80, 146)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.TabIndex = 1
        Me.btnClear.Text = "Cle&ar"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(162, 146)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        '
        'frmClear
        '
        Me.AcceptButton = Me.btnClear
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(243, 180)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClear"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Clear Items"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
