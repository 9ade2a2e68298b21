Partial Public Class frmEdit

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
    Friend WithEvents txtKeywords As FenraNor.ctrlTextField
    Friend WithEvents txtDescription As FenraNor.ctrlTextField
    Friend WithEvents btnOK As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtKeywords = New FenraNor.ctrlTextField
        Me.txtDescription = New FenraNor.ctrlTextField
        Me.btnOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        'txtKeywords
        Me.txtKeywords.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtKeywords.FieldLabel = "Keywords:"
        Me.txtKeywords.FieldText = ""
        Me.txtKeywords.Location = New System.Drawing.Point(0, 0)
        Me.txtKeywords.Name = "txtKeywords"
        Me.txtKeywords.Size = New System.Drawing.Size(360, 40)
        Me.txtKeywords.TabIndex = 0
        'txtDescription
        Me.txtDescription.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtDescription.FieldLabel = "Description:"
        Me.txtDescription.FieldText = ""
        Me.txtDescription.Location = New System.Drawing.Point(0, 40)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(360, 138)
        Me.txtDescription.TabIndex = 1
        'btnOK
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(271, 179)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "&OK"
        'frmEdit
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(360, 213)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtKeywords)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEdit"
        Me.ShowInTaskbar = False
        Me.Text = "Edit"
        Me.ResumeLayout(False)

    End Sub

End Class
