Partial Class ctrlAuthentication
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents imgError As System.Windows.Forms.PictureBox
    Friend WithEvents imgMain As System.Windows.Forms.PictureBox

    'UserControl1 overrides dispose to clean up the component list.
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctrlAuthentication))
        Me.imgMain = New System.Windows.Forms.PictureBox
        Me.lblHeader = New System.Windows.Forms.Label
        Me.lblText = New System.Windows.Forms.Label
        Me.imgError = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'imgMain
        '
        Me.imgMain.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.imgMain.Image = CType(resources.GetObject("imgMain.Image"), System.Drawing.Image)
        Me.imgMain.Location = New System.Drawing.Point(137, 143)
        Me.imgMain.Name = "imgMain"
        Me.imgMain.Size = New System.Drawing.Size(32, 32)
        Me.imgMain.TabIndex = 0
        Me.imgMain.TabStop = False
        '
        'lblHeader
        '
        Me.lblHeader.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(172, 144)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(223, 17)
        Me.lblHeader.TabIndex = 1
        Me.lblHeader.Text = "Authentication Required"
        '
        'lblText
        '
        Me.lblText.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.Location = New System.Drawing.Point(172, 161)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(223, 17)
        Me.lblText.TabIndex = 2
        Me.lblText.Text = "You have been denied access to this folder."
        '
        'imgError
        '
        Me.imgError.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.imgError.Image = CType(resources.GetObject("imgError.Image"), System.Drawing.Image)
        Me.imgError.Location = New System.Drawing.Point(194, 240)
        Me.imgError.Name = "imgError"
        Me.imgError.Size = New System.Drawing.Size(32, 32)
        Me.imgError.TabIndex = 3
        Me.imgError.TabStop = False
        Me.imgError.Visible = False
        '
        'ctrlAuthentication
        '
        Me.Controls.Add(Me.imgError)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.imgMain)
        Me.Name = "ctrlAuthentication"
        Me.Size = New System.Drawing.Size(534, 323)
        Me.ResumeLayout(False)

    End Sub

End Class
