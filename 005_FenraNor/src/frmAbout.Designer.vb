Partial Class frmAbout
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator2 As FenraNor.ctrlTextSeparator
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents pnlSepTop As FenraNor.ctrlSeparator_Standard
    Friend WithEvents pnlSide As System.Windows.Forms.Panel
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents pnlSep As FenraNor.ctrlVerticalSeparator
    Friend WithEvents lblReleasedDate As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.TextBox
    Friend WithEvents txtLegalNotice As System.Windows.Forms.TextBox
    Friend WithEvents lblAppName As System.Windows.Forms.Label
    Friend WithEvents btnContactInfo As System.Windows.Forms.Button
    Friend WithEvents CtrlTextSeparator1 As FenraNor.ctrlTextSeparator
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAbout))
        Me.pnlSide = New System.Windows.Forms.Panel()
        Me.btnContactInfo = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.pnlSep = New FenraNor.ctrlVerticalSeparator()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.pnlSepTop = New FenraNor.ctrlSeparator_Standard()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblAppName = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CtrlTextSeparator2 = New FenraNor.ctrlTextSeparator()
        Me.txtLegalNotice = New System.Windows.Forms.TextBox()
        Me.lblReleasedDate = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.TextBox()
        Me.CtrlTextSeparator1 = New FenraNor.ctrlTextSeparator()
        Me.pnlSide.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSide
        '
        Me.pnlSide.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.pnlSide.BackColor = System.Drawing.Color.FromArgb(CType(235, Byte), CType(241, Byte), CType(254, Byte))
        Me.pnlSide.Controls.Add(Me.btnContactInfo)
        Me.pnlSide.Controls.Add(Me.btnOK)
        Me.pnlSide.Controls.Add(Me.pnlSep)
        Me.pnlSide.Location = New System.Drawing.Point(312, 59)
        Me.pnlSide.Name = "pnlSide"
        Me.pnlSide.Size = New System.Drawing.Size(140, 242)
        Me.pnlSide.TabIndex = 225
        '
        'btnContactInfo
        '
        Me.btnContactInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnContactInfo.Location = New System.Drawing.Point(13, 48)
        Me.btnContactInfo.Name = "btnContactInfo"
        Me.btnContactInfo.Size = New System.Drawing.Size(115, 23)
        Me.btnContactInfo.TabIndex = 12
        Me.btnContactInfo.Text = "Contact Information"
        '
        'btnOK
        '
        Me.btnOK.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(13, 14)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(115, 23)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "&OK"
        '
        'pnlSep
        '
        Me.pnlSep.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left)
        Me.pnlSep.BackColor = System.Drawing.Color.FromArgb(CType(235, Byte), CType(241, Byte), CType(254, Byte))
        Me.pnlSep.Location = New System.Drawing.Point(-6, -8)
        Me.pnlSep.Name = "pnlSep"
        Me.pnlSep.Size = New System.Drawing.Size(16, 260)
        Me.pnlSep.TabIndex = 11
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(177, Byte), CType(200, Byte), CType(241, Byte))
        Me.pnlHeader.Controls.Add(Me.pnlSepTop)
        Me.pnlHeader.Controls.Add(Me.PictureBox1)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(450, 60)
        Me.pnlHeader.TabIndex = 224
        '
        'pnlSepTop
        '
        Me.pnlSepTop.Anchor = ((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.pnlSepTop.BackColor = System.Drawing.Color.FromArgb(CType(177, Byte), CType(200, Byte), CType(241, Byte))
        Me.pnlSepTop.Location = New System.Drawing.Point(-8, 52)
        Me.pnlSepTop.Name = "pnlSepTop"
        Me.pnlSepTop.Size = New System.Drawing.Size(472, 14)
        Me.pnlSepTop.TabIndex = 2
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(258, 50)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lblAppName
        '
        Me.lblAppName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppName.Location = New System.Drawing.Point(74, 81)
        Me.lblAppName.Name = "lblAppName"
        Me.lblAppName.Size = New System.Drawing.Size(234, 27)
        Me.lblAppName.TabIndex = 226
        Me.lblAppName.Text = "FenraNor, Inc. DataTrack 2003"
        Me.lblAppName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(10, 72)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 228
        Me.PictureBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(74, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(222, 33)
        Me.Label3.TabIndex = 229
        Me.Label3.Text = "Copyright © 2003 FenraNor Software Systems"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(18, 146)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Legal Notice"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(278, 16)
        Me.CtrlTextSeparator2.TabIndex = 232
        '
        'txtLegalNotice
        '
        Me.txtLegalNotice.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLegalNotice.Location = New System.Drawing.Point(26, 168)
        Me.txtLegalNotice.Multiline = True
        Me.txtLegalNotice.Name = "txtLegalNotice"
        Me.txtLegalNotice.Size = New System.Drawing.Size(254, 46)
        Me.txtLegalNotice.TabIndex = 233
        Me.txtLegalNotice.Text = "This computer software, as well as all of its components, is the property of Magn" & _
        "oSoft Software Systems."
        '
        'lblReleasedDate
        '
        Me.lblReleasedDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblReleasedDate.Location = New System.Drawing.Point(26, 267)
        Me.lblReleasedDate.Name = "lblReleasedDate"
        Me.lblReleasedDate.Size = New System.Drawing.Size(277, 20)
        Me.lblReleasedDate.TabIndex = 238
        Me.lblReleasedDate.Text = "Released ########"
        Me.lblReleasedDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.White
        Me.lblVersion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblVersion.Location = New System.Drawing.Point(26, 244)
        Me.lblVersion.Multiline = True
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.ReadOnly = True
        Me.lblVersion.Size = New System.Drawing.Size(274, 18)
        Me.lblVersion.TabIndex = 239
        Me.lblVersion.Text = "Client Version"
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(18, 218)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "Version Information"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(278, 16)
        Me.CtrlTextSeparator1.TabIndex = 240
        '
        'frmAbout
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(450, 300)
        Me.Controls.Add(Me.CtrlTextSeparator1)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblReleasedDate)
        Me.Controls.Add(Me.txtLegalNotice)
        Me.Controls.Add(Me.CtrlTextSeparator2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.lblAppName)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.pnlSide)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "About"
        Me.pnlSide.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
