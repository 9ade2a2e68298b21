Partial Class ctrlSeparator_VeryLong
    Inherits System.Windows.Forms.UserControl
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents pnlTopRight As System.Windows.Forms.Panel
    Friend WithEvents pnlTopLeft As System.Windows.Forms.Panel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.pnlTopRight = New System.Windows.Forms.Panel
        Me.pnlTopLeft = New System.Windows.Forms.Panel
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.Color.White
        Me.pnlBottom.Location = New System.Drawing.Point(8, 7)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(324, 1)
        Me.pnlBottom.TabIndex = 0
        '
        'pnlTopRight
        '
        Me.pnlTopRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlTopRight.Location = New System.Drawing.Point(172, 6)
        Me.pnlTopRight.Name = "pnlTopRight"
        Me.pnlTopRight.Size = New System.Drawing.Size(159, 1)
        Me.pnlTopRight.TabIndex = 1
        '
        'pnlTopLeft
        '
        Me.pnlTopLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlTopLeft.Location = New System.Drawing.Point(8, 6)
        Me.pnlTopLeft.Name = "pnlTopLeft"
        Me.pnlTopLeft.Size = New System.Drawing.Size(164, 1)
        Me.pnlTopLeft.TabIndex = 2
        '
        'ctrlSeparator_VeryLong
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.pnlTopLeft)
        Me.Controls.Add(Me.pnlTopRight)
        Me.Controls.Add(Me.pnlBottom)
        Me.Name = "ctrlSeparator_VeryLong"
        Me.Size = New System.Drawing.Size(339, 16)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
