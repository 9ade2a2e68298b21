<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdate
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

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents pnlSep As ctrlSeparator_Standard
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ctrlProgress As DraderelProgress
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnDownload As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents pnlScan As System.Windows.Forms.Panel
    Friend WithEvents btnCancel2 As System.Windows.Forms.Button
    Friend WithEvents pnlUpdatesFound As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents pnlError As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents pnlNoUpdates As System.Windows.Forms.Panel
    Friend WithEvents progMain As System.Windows.Forms.ProgressBar
    Friend WithEvents lblStat As System.Windows.Forms.Label
    Friend WithEvents pnlDownload As System.Windows.Forms.Panel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnCancel3 As System.Windows.Forms.Button
    Friend WithEvents pnlCompleted As System.Windows.Forms.Panel
    Friend WithEvents btnCancel4 As System.Windows.Forms.Button
    Friend WithEvents btnInstall As System.Windows.Forms.Button
    Friend WithEvents btnInformation As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmUpdate))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.pnlHeader = New System.Windows.Forms.Panel
        Me.pnlSep = New ctrlSeparator_Standard
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.pnlScan = New System.Windows.Forms.Panel
        Me.btnCancel2 = New System.Windows.Forms.Button
        Me.ctrlProgress = New DraderelProgress
        Me.Label2 = New System.Windows.Forms.Label
        Me.pnlNoUpdates = New System.Windows.Forms.Panel
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.pnlUpdatesFound = New System.Windows.Forms.Panel
        Me.btnInformation = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnDownload = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.pnlError = New System.Windows.Forms.Panel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.pnlDownload = New System.Windows.Forms.Panel
        Me.btnCancel3 = New System.Windows.Forms.Button
        Me.lblStat = New System.Windows.Forms.Label
        Me.progMain = New System.Windows.Forms.ProgressBar
        Me.pnlCompleted = New System.Windows.Forms.Panel
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnCancel4 = New System.Windows.Forms.Button
        Me.btnInstall = New System.Windows.Forms.Button
        Me.pnlHeader.SuspendLayout()
        Me.pnlScan.SuspendLayout()
        Me.pnlNoUpdates.SuspendLayout()
        Me.pnlUpdatesFound.SuspendLayout()
        Me.pnlError.SuspendLayout()
        Me.pnlDownload.SuspendLayout()
        Me.pnlCompleted.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(34, 38)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(235, Byte), CType(241, Byte), CType(254, Byte))
        Me.pnlHeader.Controls.Add(Me.pnlSep)
        Me.pnlHeader.Controls.Add(Me.PictureBox1)
        Me.pnlHeader.Controls.Add(Me.PictureBox2)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(410, 54)
        Me.pnlHeader.TabIndex = 261
        '
        'pnlSep
        '
        Me.pnlSep.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSep.BackColor = System.Drawing.Color.FromArgb(CType(235, Byte), CType(241, Byte), CType(254, Byte))
        Me.pnlSep.Location = New System.Drawing.Point(-8, 46)
        Me.pnlSep.Name = "pnlSep"
        Me.pnlSep.Size = New System.Drawing.Size(428, 14)
        Me.pnlSep.TabIndex = 256
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(46, 6)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(186, 42)
        Me.PictureBox2.TabIndex = 262
        Me.PictureBox2.TabStop = False
        '
        'pnlScan
        '
        Me.pnlScan.BackColor = System.Drawing.Color.White
        Me.pnlScan.Controls.Add(Me.btnCancel2)
        Me.pnlScan.Controls.Add(Me.ctrlProgress)
        Me.pnlScan.Controls.Add(Me.Label2)
        Me.pnlScan.Location = New System.Drawing.Point(4, 58)
        Me.pnlScan.Name = "pnlScan"
        Me.pnlScan.Size = New System.Drawing.Size(400, 142)
        Me.pnlScan.TabIndex = 262
        '
        'btnCancel2
        '
        Me.btnCancel2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel2.Location = New System.Drawing.Point(292, 110)
        Me.btnCancel2.Name = "btnCancel2"
        Me.btnCancel2.Size = New System.Drawing.Size(90, 23)
        Me.btnCancel2.TabIndex = 267
        Me.btnCancel2.Text = "&Cancel"
        '
        'ctrlProgress
        '
        Me.ctrlProgress.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ctrlProgress.Animated = False
        Me.ctrlProgress.Location = New System.Drawing.Point(47, 58)
        Me.ctrlProgress.Name = "ctrlProgress"
        Me.ctrlProgress.Size = New System.Drawing.Size(306, 23)
        Me.ctrlProgress.TabIndex = 261
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(47, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(331, 14)
        Me.Label2.TabIndex = 262
        Me.Label2.Text = "FenraNor autoUpdate is looking for available updates..."
        '
        'pnlNoUpdates
        '
        Me.pnlNoUpdates.BackColor = System.Drawing.Color.White
        Me.pnlNoUpdates.Controls.Add(Me.btnClose)
        Me.pnlNoUpdates.Controls.Add(Me.Label3)
        Me.pnlNoUpdates.Controls.Add(Me.Label1)
        Me.pnlNoUpdates.Location = New System.Drawing.Point(4, 214)
        Me.pnlNoUpdates.Name = "pnlNoUpdates"
        Me.pnlNoUpdates.Size = New System.Drawing.Size(400, 142)
        Me.pnlNoUpdates.TabIndex = 263
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(292, 110)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 23)
        Me.btnClose.TabIndex = 266
        Me.btnClose.Text = "&Close"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(47, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(327, 32)
        Me.Label3.TabIndex = 263
        Me.Label3.Text = "You currently have the latest version of the FenraNor DataTrack."
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(47, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(306, 14)
        Me.Label1.TabIndex = 262
        Me.Label1.Text = "No updates available"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(47, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(287, 16)
        Me.Label4.TabIndex = 263
        Me.Label4.Text = "There is currently one update available for your system."
        '
        'pnlUpdatesFound
        '
        Me.pnlUpdatesFound.BackColor = System.Drawing.Color.White
        Me.pnlUpdatesFound.Controls.Add(Me.btnInformation)
        Me.pnlUpdatesFound.Controls.Add(Me.btnCancel)
        Me.pnlUpdatesFound.Controls.Add(Me.btnDownload)
        Me.pnlUpdatesFound.Controls.Add(Me.Label4)
        Me.pnlUpdatesFound.Controls.Add(Me.Label5)
        Me.pnlUpdatesFound.Location = New System.Drawing.Point(4, 366)
        Me.pnlUpdatesFound.Name = "pnlUpdatesFound"
        Me.pnlUpdatesFound.Size = New System.Drawing.Size(400, 142)
        Me.pnlUpdatesFound.TabIndex = 264
        '
        'btnInformation
        '
        Me.btnInformation.Enabled = False
        Me.btnInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnInformation.Location = New System.Drawing.Point(196, 110)
        Me.btnInformation.Name = "btnInformation"
        Me.btnInformation.Size = New System.Drawing.Size(90, 23)
        Me.btnInformation.TabIndex = 266
        Me.btnInformation.Text = "Information"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(292, 110)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 23)
        Me.btnCancel.TabIndex = 265
        Me.btnCancel.Text = "&Cancel"
        '
        'btnDownload
        '
        Me.btnDownload.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDownload.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDownload.Location = New System.Drawing.Point(100, 110)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(90, 23)
        Me.btnDownload.TabIndex = 264
        Me.btnDownload.Text = "&Download"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(47, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(267, 14)
        Me.Label5.TabIndex = 262
        Me.Label5.Text = "Updates available!"
        '
        'pnlError
        '
        Me.pnlError.BackColor = System.Drawing.Color.White
        Me.pnlError.Controls.Add(Me.PictureBox3)
        Me.pnlError.Controls.Add(Me.Label6)
        Me.pnlError.Controls.Add(Me.Label7)
        Me.pnlError.Controls.Add(Me.btnOK)
        Me.pnlError.Location = New System.Drawing.Point(4, 524)
        Me.pnlError.Name = "pnlError"
        Me.pnlError.Size = New System.Drawing.Size(400, 142)
        Me.pnlError.TabIndex = 265
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(33, 38)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(34, 38)
        Me.PictureBox3.TabIndex = 269
        Me.PictureBox3.TabStop = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(73, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(294, 28)
        Me.Label6.TabIndex = 268
        Me.Label6.Text = "FenraNor autoUpdate was unable to retrieve the information from the server."
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(73, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(272, 14)
        Me.Label7.TabIndex = 267
        Me.Label7.Text = "Error!"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(292, 110)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 23)
        Me.btnOK.TabIndex = 265
        Me.btnOK.Text = "OK"
        '
        'pnlDownload
        '
        Me.pnlDownload.BackColor = System.Drawing.Color.White
        Me.pnlDownload.Controls.Add(Me.btnCancel3)
        Me.pnlDownload.Controls.Add(Me.lblStat)
        Me.pnlDownload.Controls.Add(Me.progMain)
        Me.pnlDownload.Location = New System.Drawing.Point(4, 678)
        Me.pnlDownload.Name = "pnlDownload"
        Me.pnlDownload.Size = New System.Drawing.Size(400, 142)
        Me.pnlDownload.TabIndex = 266
        '
        'btnCancel3
        '
        Me.btnCancel3.BackColor = System.Drawing.Color.White
        Me.btnCancel3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel3.Location = New System.Drawing.Point(292, 110)
        Me.btnCancel3.Name = "btnCancel3"
        Me.btnCancel3.Size = New System.Drawing.Size(90, 23)
        Me.btnCancel3.TabIndex = 268
        Me.btnCancel3.Text = "&Cancel"
        '
        'lblStat
        '
        Me.lblStat.Location = New System.Drawing.Point(47, 36)
        Me.lblStat.Name = "lblStat"
        Me.lblStat.Size = New System.Drawing.Size(307, 23)
        Me.lblStat.TabIndex = 267
        Me.lblStat.Text = "Establishing connection to server..."
        Me.lblStat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'progMain
        '
        Me.progMain.Location = New System.Drawing.Point(47, 66)
        Me.progMain.Name = "progMain"
        Me.progMain.Size = New System.Drawing.Size(306, 23)
        Me.progMain.TabIndex = 266
        '
        'pnlCompleted
        '
        Me.pnlCompleted.BackColor = System.Drawing.Color.White
        Me.pnlCompleted.Controls.Add(Me.PictureBox4)
        Me.pnlCompleted.Controls.Add(Me.Label8)
        Me.pnlCompleted.Controls.Add(Me.Label9)
        Me.pnlCompleted.Controls.Add(Me.btnCancel4)
        Me.pnlCompleted.Controls.Add(Me.btnInstall)
        Me.pnlCompleted.Location = New System.Drawing.Point(2, 798)
        Me.pnlCompleted.Name = "pnlCompleted"
        Me.pnlCompleted.Size = New System.Drawing.Size(400, 142)
        Me.pnlCompleted.TabIndex = 267
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(33, 38)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(34, 38)
        Me.PictureBox4.TabIndex = 271
        Me.PictureBox4.TabStop = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(73, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(294, 28)
        Me.Label8.TabIndex = 270
        Me.Label8.Text = "The download was successfully completed.  Please save any changes made during your session."
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(73, 42)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(272, 14)
        Me.Label9.TabIndex = 269
        Me.Label9.Text = "Download Complete!"
        '
        'btnCancel4
        '
        Me.btnCancel4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel4.Location = New System.Drawing.Point(292, 110)
        Me.btnCancel4.Name = "btnCancel4"
        Me.btnCancel4.Size = New System.Drawing.Size(90, 23)
        Me.btnCancel4.TabIndex = 268
        Me.btnCancel4.Text = "&Cancel"
        '
        'btnInstall
        '
        Me.btnInstall.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnInstall.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInstall.Location = New System.Drawing.Point(196, 110)
        Me.btnInstall.Name = "btnInstall"
        Me.btnInstall.Size = New System.Drawing.Size(90, 23)
        Me.btnInstall.TabIndex = 265
        Me.btnInstall.Text = "&Install"
        '
        'frmUpdate
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(410, 947)
        Me.Controls.Add(Me.pnlCompleted)
        Me.Controls.Add(Me.pnlDownload)
        Me.Controls.Add(Me.pnlError)
        Me.Controls.Add(Me.pnlUpdatesFound)
        Me.Controls.Add(Me.pnlNoUpdates)
        Me.Controls.Add(Me.pnlScan)
        Me.Controls.Add(Me.pnlHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmUpdate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "FenraNor autoUpdate"
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlScan.ResumeLayout(False)
        Me.pnlNoUpdates.ResumeLayout(False)
        Me.pnlUpdatesFound.ResumeLayout(False)
        Me.pnlError.ResumeLayout(False)
        Me.pnlDownload.ResumeLayout(False)
        Me.pnlCompleted.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
