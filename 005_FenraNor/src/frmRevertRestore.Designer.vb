Partial Public Class frmRevertRestore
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

    Friend WithEvents btnYes As System.Windows.Forms.Button
    Friend WithEvents btnNo As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grpInfo As System.Windows.Forms.GroupBox
    Friend WithEvents grpRevert As System.Windows.Forms.GroupBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents grpDone As System.Windows.Forms.GroupBox
    Friend WithEvents lblFinalization As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents progMain As FenraNor.DraderelProgress
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRevertRestore))
        Me.grpInfo = New System.Windows.Forms.GroupBox()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.btnYes = New System.Windows.Forms.Button()
        Me.btnNo = New System.Windows.Forms.Button()
        Me.grpRevert = New System.Windows.Forms.GroupBox()
        Me.progMain = New FenraNor.DraderelProgress()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.grpDone = New System.Windows.Forms.GroupBox()
        Me.lblFinalization = New System.Windows.Forms.Label()
        Me.grpInfo.SuspendLayout()
        Me.grpRevert.SuspendLayout()
        Me.grpDone.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpInfo
        '
        Me.grpInfo.Controls.Add(Me.lblDate)
        Me.grpInfo.Controls.Add(Me.Label2)
        Me.grpInfo.Controls.Add(Me.PictureBox1)
        Me.grpInfo.Controls.Add(Me.lblInfo)
        Me.grpInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpInfo.Location = New System.Drawing.Point(8, 5)
        Me.grpInfo.Name = "grpInfo"
        Me.grpInfo.Size = New System.Drawing.Size(328, 130)
        Me.grpInfo.TabIndex = 0
        Me.grpInfo.TabStop = False
        Me.grpInfo.Text = "Revert"
        '
        'lblDate
        '
        Me.lblDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(18, 63)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(292, 22)
        Me.lblDate.TabIndex = 3
        Me.lblDate.Text = "06/25/03 12:15 PM"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(210, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Are you sure you'd like to continue?"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 21)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(37, 36)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(54, 21)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(262, 30)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "Reverting to the shadow copy will restore the work order to the following date an" & _
        "d time:"
        '
        'btnYes
        '
        Me.btnYes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnYes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnYes.Location = New System.Drawing.Point(148, 144)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.Size = New System.Drawing.Size(90, 23)
        Me.btnYes.TabIndex = 1
        Me.btnYes.Text = "&Yes"
        '
        'btnNo
        '
        Me.btnNo.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnNo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNo.Location = New System.Drawing.Point(245, 144)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Size = New System.Drawing.Size(90, 23)
        Me.btnNo.TabIndex = 2
        Me.btnNo.Text = "&No"
        '
        'grpRevert
        '
        Me.grpRevert.Controls.Add(Me.progMain)
        Me.grpRevert.Controls.Add(Me.lblStatus)
        Me.grpRevert.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpRevert.Location = New System.Drawing.Point(10, 188)
        Me.grpRevert.Name = "grpRevert"
        Me.grpRevert.Size = New System.Drawing.Size(328, 130)
        Me.grpRevert.TabIndex = 3
        Me.grpRevert.TabStop = False
        Me.grpRevert.Text = "Revert"
        '
        'progMain
        '
        Me.progMain.Animated = False
        Me.progMain.Location = New System.Drawing.Point(71, 70)
        Me.progMain.Name = "progMain"
        Me.progMain.Size = New System.Drawing.Size(186, 23)
        Me.progMain.TabIndex = 5
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(19, 44)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(292, 22)
        Me.lblStatus.TabIndex = 4
        Me.lblStatus.Text = "Revert in Progress..."
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpDone
        '
        Me.grpDone.Controls.Add(Me.lblFinalization)
        Me.grpDone.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDone.Location = New System.Drawing.Point(11, 342)
        Me.grpDone.Name = "grpDone"
        Me.grpDone.Size = New System.Drawing.Size(328, 130)
        Me.grpDone.TabIndex = 4
        Me.grpDone.TabStop = False
        Me.grpDone.Text = "Revert"
        '
        'lblFinalization
        '
        Me.lblFinalization.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinalization.Location = New System.Drawing.Point(19, 50)
        Me.lblFinalization.Name = "lblFinalization"
        Me.lblFinalization.Size = New System.Drawing.Size(286, 30)
        Me.lblFinalization.TabIndex = 3
        Me.lblFinalization.Text = "Shadow copy restore was completed successfully."
        Me.lblFinalization.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmRevertRestore
        '
        Me.AcceptButton = Me.btnYes
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnNo
        Me.ClientSize = New System.Drawing.Size(345, 177)
        Me.Controls.Add(Me.grpDone)
        Me.Controls.Add(Me.grpRevert)
        Me.Controls.Add(Me.btnNo)
        Me.Controls.Add(Me.btnYes)
        Me.Controls.Add(Me.grpInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRevertRestore"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Revert Work Order"
        Me.TopMost = True
        Me.grpInfo.ResumeLayout(False)
        Me.grpRevert.ResumeLayout(False)
        Me.grpDone.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
