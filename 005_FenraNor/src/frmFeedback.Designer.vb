<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFeedback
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
    Friend WithEvents pnlSide As System.Windows.Forms.Panel
    Friend WithEvents CtrlVerticalSeparator1 As FenraNor.ctrlVerticalSeparator
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents pnlSep As FenraNor.ctrlSeparator_Standard
    Friend WithEvents lblheader As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator1 As FenraNor.ctrlTextSeparator
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator2 As FenraNor.ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator3 As FenraNor.ctrlTextSeparator
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents lstOperatingSystem As System.Windows.Forms.ComboBox
    Friend WithEvents lstType As System.Windows.Forms.ComboBox
    Friend WithEvents txtSummary As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents pnlSubmit As System.Windows.Forms.Panel
    Friend DraderelBalloon As FenraNor.DraderelBalloon.BalloonManager

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFeedback))
        Me.pnlSide = New System.Windows.Forms.Panel
        Me.CtrlVerticalSeparator1 = New FenraNor.ctrlVerticalSeparator
        Me.btnSubmit = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.pnlHeader = New System.Windows.Forms.Panel
        Me.lblDescription = New System.Windows.Forms.Label
        Me.pnlSep = New FenraNor.ctrlSeparator_Standard
        Me.lblheader = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator1 = New FenraNor.ctrlTextSeparator
        Me.lstType = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSummary = New System.Windows.Forms.TextBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lstOperatingSystem = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator2 = New FenraNor.ctrlTextSeparator
        Me.CtrlTextSeparator3 = New FenraNor.ctrlTextSeparator
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.pnlSubmit = New System.Windows.Forms.Panel
        Me.DraderelBalloon = New FenraNor.DraderelBalloon.BalloonManager
        Me.pnlSide.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        Me.pnlSubmit.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSide
        '
        Me.pnlSide.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlSide.Controls.Add(Me.CtrlVerticalSeparator1)
        Me.pnlSide.Controls.Add(Me.btnSubmit)
        Me.pnlSide.Controls.Add(Me.btnCancel)
        Me.pnlSide.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlSide.Location = New System.Drawing.Point(401, 56)
        Me.pnlSide.Name = "pnlSide"
        Me.pnlSide.Size = New System.Drawing.Size(99, 367)
        Me.pnlSide.TabIndex = 287
        '
        'CtrlVerticalSeparator1
        '
        Me.CtrlVerticalSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CtrlVerticalSeparator1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CtrlVerticalSeparator1.Location = New System.Drawing.Point(-6, -4)
        Me.CtrlVerticalSeparator1.Name = "CtrlVerticalSeparator1"
        Me.CtrlVerticalSeparator1.Size = New System.Drawing.Size(16, 377)
        Me.CtrlVerticalSeparator1.TabIndex = 3
        '
        'btnSubmit
        '
        Me.btnSubmit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSubmit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSubmit.Location = New System.Drawing.Point(12, 12)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.TabIndex = 505
        Me.btnSubmit.Text = "&Submit"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(12, 42)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 281
        Me.btnCancel.Text = "&Cancel"
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlHeader.Controls.Add(Me.lblDescription)
        Me.pnlHeader.Controls.Add(Me.pnlSep)
        Me.pnlHeader.Controls.Add(Me.lblheader)
        Me.pnlHeader.Controls.Add(Me.PictureBox1)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(500, 56)
        Me.pnlHeader.TabIndex = 286
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(54, 29)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(421, 20)
        Me.lblDescription.TabIndex = 3
        Me.lblDescription.Text = "Allows you to submit feedback regarding the DataTrack System 2003."
        '
        'pnlSep
        '
        Me.pnlSep.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSep.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlSep.Location = New System.Drawing.Point(-8, 48)
        Me.pnlSep.Name = "pnlSep"
        Me.pnlSep.Size = New System.Drawing.Size(522, 14)
        Me.pnlSep.TabIndex = 2
        '
        'lblheader
        '
        Me.lblheader.BackColor = System.Drawing.Color.Transparent
        Me.lblheader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblheader.ForeColor = System.Drawing.Color.White
        Me.lblheader.Location = New System.Drawing.Point(54, 9)
        Me.lblheader.Name = "lblheader"
        Me.lblheader.Size = New System.Drawing.Size(236, 18)
        Me.lblheader.TabIndex = 1
        Me.lblheader.Text = "Submit Feedback"
        Me.lblheader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(8, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 17)
        Me.Label1.TabIndex = 288
        Me.Label1.Text = "Type:"
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(8, 9)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "General"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(380, 16)
        Me.CtrlTextSeparator1.TabIndex = 289
        '
        'lstType
        '
        Me.lstType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstType.Items.AddRange(New Object() {"Questions or Comments", "Request for New Feature", "Problem With Software"})
        Me.lstType.Location = New System.Drawing.Point(80, 36)
        Me.lstType.Name = "lstType"
        Me.lstType.Size = New System.Drawing.Size(301, 21)
        Me.lstType.TabIndex = 500
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(8, 138)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 17)
        Me.Label2.TabIndex = 291
        Me.Label2.Text = "Summary:"
        '
        'txtSummary
        '
        Me.txtSummary.Location = New System.Drawing.Point(82, 138)
        Me.txtSummary.MaxLength = 255
        Me.txtSummary.Name = "txtSummary"
        Me.txtSummary.Size = New System.Drawing.Size(301, 20)
        Me.txtSummary.TabIndex = 502
        Me.txtSummary.Text = ""
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(82, 173)
        Me.txtDescription.MaxLength = 1000
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(301, 106)
        Me.txtDescription.TabIndex = 503
        Me.txtDescription.Text = ""
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(8, 171)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 17)
        Me.Label3.TabIndex = 293
        Me.Label3.Text = "Description:"
        '
        'lstOperatingSystem
        '
        Me.lstOperatingSystem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstOperatingSystem.Items.AddRange(New Object() {"Microsoft Windows Server 2003", "Microsoft Windows XP", "Microsoft Windows 2000", "Microsoft Windows Me", "Microsoft Windows 98", "Microsoft Windows 95", "Other"})
        Me.lstOperatingSystem.Location = New System.Drawing.Point(80, 69)
        Me.lstOperatingSystem.Name = "lstOperatingSystem"
        Me.lstOperatingSystem.Size = New System.Drawing.Size(301, 21)
        Me.lstOperatingSystem.TabIndex = 501
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(8, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 30)
        Me.Label5.TabIndex = 296
        Me.Label5.Text = "Operating System:"
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(8, 109)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Summary and Description"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(380, 16)
        Me.CtrlTextSeparator2.TabIndex = 298
        '
        'CtrlTextSeparator3
        '
        Me.CtrlTextSeparator3.Location = New System.Drawing.Point(8, 296)
        Me.CtrlTextSeparator3.Name = "CtrlTextSeparator3"
        Me.CtrlTextSeparator3.SeparatorText = "Contact Information"
        Me.CtrlTextSeparator3.Size = New System.Drawing.Size(380, 16)
        Me.CtrlTextSeparator3.TabIndex = 299
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(82, 325)
        Me.txtEmail.MaxLength = 255
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(301, 20)
        Me.txtEmail.TabIndex = 504
        Me.txtEmail.Text = ""
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(8, 325)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 17)
        Me.Label4.TabIndex = 300
        Me.Label4.Text = "Email:"
        '
        'pnlSubmit
        '
        Me.pnlSubmit.Controls.Add(Me.lstType)
        Me.pnlSubmit.Controls.Add(Me.Label2)
        Me.pnlSubmit.Controls.Add(Me.txtSummary)
        Me.pnlSubmit.Controls.Add(Me.txtDescription)
        Me.pnlSubmit.Controls.Add(Me.Label3)
        Me.pnlSubmit.Controls.Add(Me.lstOperatingSystem)
        Me.pnlSubmit.Controls.Add(Me.Label5)
        Me.pnlSubmit.Controls.Add(Me.CtrlTextSeparator2)
        Me.pnlSubmit.Controls.Add(Me.CtrlTextSeparator3)
        Me.pnlSubmit.Controls.Add(Me.txtEmail)
        Me.pnlSubmit.Controls.Add(Me.Label4)
        Me.pnlSubmit.Controls.Add(Me.Label1)
        Me.pnlSubmit.Controls.Add(Me.CtrlTextSeparator1)
        Me.pnlSubmit.Location = New System.Drawing.Point(4, 60)
        Me.pnlSubmit.Name = "pnlSubmit"
        Me.pnlSubmit.Size = New System.Drawing.Size(393, 356)
        Me.pnlSubmit.TabIndex = 302
        '
        'frmFeedback
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(500, 423)
        Me.Controls.Add(Me.pnlSide)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.pnlSubmit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFeedback"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Submit Feedback"
        Me.pnlSide.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlSubmit.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
