Partial Public Class ctrlTextField

    'UserControl overrides dispose to clean up the component list.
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
    Friend WithEvents lblLabel As System.Windows.Forms.Label
    Friend WithEvents txtField As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblLabel = New System.Windows.Forms.Label
        Me.txtField = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        'lblLabel
        Me.lblLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLabel.Location = New System.Drawing.Point(8, 12)
        Me.lblLabel.Name = "lblLabel"
        Me.lblLabel.Size = New System.Drawing.Size(103, 21)
        Me.lblLabel.TabIndex = 0
        Me.lblLabel.Text = "Label1"
        'txtField
        Me.txtField.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtField.Location = New System.Drawing.Point(115, 9)
        Me.txtField.Name = "txtField"
        Me.txtField.Size = New System.Drawing.Size(315, 20)
        Me.txtField.TabIndex = 1
        Me.txtField.Text = ""
        'ctrlTextField
        Me.Controls.Add(Me.txtField)
        Me.Controls.Add(Me.lblLabel)
        Me.Name = "ctrlTextField"
        Me.Size = New System.Drawing.Size(443, 40)
        Me.ResumeLayout(False)

    End Sub

End Class
