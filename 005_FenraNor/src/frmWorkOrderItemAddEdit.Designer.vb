Partial Class frmWorkOrderItemAddEdit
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
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents CtrlVerticalSeparator1 As ctrlVerticalSeparator
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents pnlSep As ctrlSeparator_Standard
    Friend WithEvents lblheader As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator3 As ctrlTextSeparator
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator1 As ctrlTextSeparator
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator2 As ctrlTextSeparator
    Friend WithEvents txtTime2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtTime1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtItemDetails As System.Windows.Forms.TextBox
    Friend WithEvents chkEnd As System.Windows.Forms.CheckBox
    Friend WithEvents chkStart As System.Windows.Forms.CheckBox
    Friend WithEvents lblFinish As System.Windows.Forms.Label
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents txtItemTask As System.Windows.Forms.TextBox
    Friend WithEvents txtItemDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents txtTechnician As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmWorkOrderItemAddEdit))
        Me.pnlSide = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.CtrlVerticalSeparator1 = New ctrlVerticalSeparator()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.pnlSep = New ctrlSeparator_Standard()
        Me.lblheader = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtItemTask = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtItemDate = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblFinish = New System.Windows.Forms.Label()
        Me.txtTime2 = New System.Windows.Forms.DateTimePicker()
        Me.CtrlTextSeparator3 = New ctrlTextSeparator()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CtrlTextSeparator1 = New ctrlTextSeparator()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkEnd = New System.Windows.Forms.CheckBox()
        Me.txtTime1 = New System.Windows.Forms.DateTimePicker()
        Me.chkStart = New System.Windows.Forms.CheckBox()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.CtrlTextSeparator2 = New ctrlTextSeparator()
        Me.txtItemDetails = New System.Windows.Forms.TextBox()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.txtTechnician = New System.Windows.Forms.TextBox()
        Me.pnlSide.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSide
        '
        Me.pnlSide.BackColor = System.Drawing.Color.FromArgb(CType(235, Byte), CType(241, Byte), CType(254, Byte))
        Me.pnlSide.Controls.Add(Me.btnOK)
        Me.pnlSide.Controls.Add(Me.btnCancel)
        Me.pnlSide.Controls.Add(Me.CtrlVerticalSeparator1)
        Me.pnlSide.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlSide.Location = New System.Drawing.Point(371, 42)
        Me.pnlSide.Name = "pnlSide"
        Me.pnlSide.Size = New System.Drawing.Size(98, 393)
        Me.pnlSide.TabIndex = 289
        '
        'btnOK
        '
        Me.btnOK.Enabled = False
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(12, 13)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 282
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(12, 43)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 283
        Me.btnCancel.Text = "&Cancel"
        '
        'CtrlVerticalSeparator1
        '
        Me.CtrlVerticalSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CtrlVerticalSeparator1.BackColor = System.Drawing.Color.FromArgb(CType(235, Byte), CType(241, Byte), CType(254, Byte))
        Me.CtrlVerticalSeparator1.Location = New System.Drawing.Point(-6, -4)
        Me.CtrlVerticalSeparator1.Name = "CtrlVerticalSeparator1"
        Me.CtrlVerticalSeparator1.Size = New System.Drawing.Size(16, 403)
        Me.CtrlVerticalSeparator1.TabIndex = 3
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(235, Byte), CType(241, Byte), CType(254, Byte))
        Me.pnlHeader.Controls.Add(Me.pnlSep)
        Me.pnlHeader.Controls.Add(Me.lblheader)
        Me.pnlHeader.Controls.Add(Me.PictureBox2)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(469, 42)
        Me.pnlHeader.TabIndex = 288
        '
        'pnlSep
        '
        Me.pnlSep.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSep.BackColor = System.Drawing.Color.FromArgb(CType(235, Byte), CType(241, Byte), CType(254, Byte))
        Me.pnlSep.Location = New System.Drawing.Point(-8, 34)
        Me.pnlSep.Name = "pnlSep"
        Me.pnlSep.Size = New System.Drawing.Size(491, 14)
        Me.pnlSep.TabIndex = 2
        '
        'lblheader
        '
        Me.lblheader.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblheader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblheader.ForeColor = System.Drawing.Color.White
        Me.lblheader.Location = New System.Drawing.Point(54, 11)
        Me.lblheader.Name = "lblheader"
        Me.lblheader.Size = New System.Drawing.Size(405, 18)
        Me.lblheader.TabIndex = 1
        Me.lblheader.Text = "Create a New Item for Work Order"
        Me.lblheader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(12, 4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'txtItemTask
        '
        Me.txtItemTask.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtItemTask.Location = New System.Drawing.Point(86, 69)
        Me.txtItemTask.Name = "txtItemTask"
        Me.txtItemTask.Size = New System.Drawing.Size(271, 20)
        Me.txtItemTask.TabIndex = 0
        Me.txtItemTask.Text = ""
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(3, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 20)
        Me.Label2.TabIndex = 290
        Me.Label2.Text = "Task:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtItemDate
        '
        Me.txtItemDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtItemDate.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.txtItemDate.Location = New System.Drawing.Point(86, 100)
        Me.txtItemDate.Name = "txtItemDate"
        Me.txtItemDate.Size = New System.Drawing.Size(271, 20)
        Me.txtItemDate.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(3, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 20)
        Me.Label3.TabIndex = 292
        Me.Label3.Text = "Date:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFinish
        '
        Me.lblFinish.Enabled = False
        Me.lblFinish.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFinish.Location = New System.Drawing.Point(164, 215)
        Me.lblFinish.Name = "lblFinish"
        Me.lblFinish.Size = New System.Drawing.Size(129, 15)
        Me.lblFinish.TabIndex = 301
        Me.lblFinish.Text = "Specify the time finished:"
        '
        'txtTime2
        '
        Me.txtTime2.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.txtTime2.Enabled = False
        Me.txtTime2.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.txtTime2.Location = New System.Drawing.Point(164, 237)
        Me.txtTime2.Name = "txtTime2"
        Me.txtTime2.ShowUpDown = True
        Me.txtTime2.Size = New System.Drawing.Size(120, 20)
        Me.txtTime2.TabIndex = 299
        '
        'CtrlTextSeparator3
        '
        Me.CtrlTextSeparator3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator3.Location = New System.Drawing.Point(3, 7)
        Me.CtrlTextSeparator3.Name = "CtrlTextSeparator3"
        Me.CtrlTextSeparator3.SeparatorText = "General"
        Me.CtrlTextSeparator3.Size = New System.Drawing.Size(357, 16)
        Me.CtrlTextSeparator3.TabIndex = 302
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(3, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(357, 29)
        Me.Label5.TabIndex = 303
        Me.Label5.Text = "Item entries can be used to further organize the tasks performed for a certain Wo" & _
            "rk Order."
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(3, 168)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "Times Started/Finished"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(357, 16)
        Me.CtrlTextSeparator1.TabIndex = 304
        '
        'Label6
        '
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(3, 131)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 20)
        Me.Label6.TabIndex = 305
        Me.Label6.Text = "Technician(s):"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkEnd
        '
        Me.chkEnd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnd.Location = New System.Drawing.Point(164, 191)
        Me.chkEnd.Name = "chkEnd"
        Me.chkEnd.Size = New System.Drawing.Size(50, 24)
        Me.chkEnd.TabIndex = 4
        Me.chkEnd.Text = "End:"
        '
        'txtTime1
        '
        Me.txtTime1.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.txtTime1.Enabled = False
        Me.txtTime1.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.txtTime1.Location = New System.Drawing.Point(5, 237)
        Me.txtTime1.Name = "txtTime1"
        Me.txtTime1.ShowUpDown = True
        Me.txtTime1.Size = New System.Drawing.Size(120, 20)
        Me.txtTime1.TabIndex = 309
        '
        'chkStart
        '
        Me.chkStart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkStart.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStart.Location = New System.Drawing.Point(5, 191)
        Me.chkStart.Name = "chkStart"
        Me.chkStart.Size = New System.Drawing.Size(55, 24)
        Me.chkStart.TabIndex = 3
        Me.chkStart.Text = "Start:"
        '
        'lblStart
        '
        Me.lblStart.Enabled = False
        Me.lblStart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStart.Location = New System.Drawing.Point(5, 215)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(140, 15)
        Me.lblStart.TabIndex = 310
        Me.lblStart.Text = "Specify the time started:"
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(3, 270)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Details"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(357, 16)
        Me.CtrlTextSeparator2.TabIndex = 312
        '
        'txtItemDetails
        '
        Me.txtItemDetails.AcceptsReturn = True
        Me.txtItemDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtItemDetails.Location = New System.Drawing.Point(5, 300)
        Me.txtItemDetails.Multiline = True
        Me.txtItemDetails.Name = "txtItemDetails"
        Me.txtItemDetails.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtItemDetails.Size = New System.Drawing.Size(352, 83)
        Me.txtItemDetails.TabIndex = 5
        Me.txtItemDetails.Text = ""
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.txtTechnician)
        Me.pnlMain.Controls.Add(Me.chkStart)
        Me.pnlMain.Controls.Add(Me.lblStart)
        Me.pnlMain.Controls.Add(Me.CtrlTextSeparator2)
        Me.pnlMain.Controls.Add(Me.txtItemDetails)
        Me.pnlMain.Controls.Add(Me.txtTime1)
        Me.pnlMain.Controls.Add(Me.chkEnd)
        Me.pnlMain.Controls.Add(Me.Label6)
        Me.pnlMain.Controls.Add(Me.CtrlTextSeparator1)
        Me.pnlMain.Controls.Add(Me.Label5)
        Me.pnlMain.Controls.Add(Me.CtrlTextSeparator3)
        Me.pnlMain.Controls.Add(Me.txtTime2)
        Me.pnlMain.Controls.Add(Me.lblFinish)
        Me.pnlMain.Controls.Add(Me.Label3)
        Me.pnlMain.Controls.Add(Me.txtItemDate)
        Me.pnlMain.Controls.Add(Me.Label2)
        Me.pnlMain.Controls.Add(Me.txtItemTask)
        Me.pnlMain.Location = New System.Drawing.Point(4, 44)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(363, 386)
        Me.pnlMain.TabIndex = 316
        '
        'txtTechnician
        '
        Me.txtTechnician.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTechnician.Location = New System.Drawing.Point(86, 129)
        Me.txtTechnician.Name = "txtTechnician"
        Me.txtTechnician.Size = New System.Drawing.Size(271, 20)
        Me.txtTechnician.TabIndex = 2
        Me.txtTechnician.Text = ""
        '
        'frmWorkOrderItemAddEdit
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(469, 435)
        Me.Controls.Add(Me.pnlSide)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWorkOrderItemAddEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmWorkOrderItemAddEdit"
        Me.pnlSide.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
