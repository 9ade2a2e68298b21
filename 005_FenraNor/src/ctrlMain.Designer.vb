Partial Class ctrlMain
    Inherits System.Windows.Forms.UserControl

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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctrlMain))
        Me.pnlInformation = New System.Windows.Forms.Panel
        Me.lblInfoCaption = New FenraNor.ctrlTextSeparator
        Me.lblInfoText = New System.Windows.Forms.Label
        Me.pnlSummary = New System.Windows.Forms.Panel
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblInformation = New System.Windows.Forms.Label
        Me.imgMain = New System.Windows.Forms.PictureBox
        Me.imgLock = New System.Windows.Forms.PictureBox
        Me.imgError = New System.Windows.Forms.PictureBox
        Me.ctrlSep = New FenraNor.ctrlTextSeparator
        Me.txtViewResolution = New System.Windows.Forms.TextBox
        Me.txtViewDescription = New System.Windows.Forms.TextBox
        Me.lblTaskDescription = New System.Windows.Forms.Label
        Me.lblResolution = New System.Windows.Forms.Label
        Me.txtViewDateCompleted = New System.Windows.Forms.Label
        Me.txtViewDateCreated = New System.Windows.Forms.Label
        Me.txtViewHours = New System.Windows.Forms.Label
        Me.txtViewDepartment = New System.Windows.Forms.Label
        Me.txtViewLocation = New System.Windows.Forms.Label
        Me.lblHours = New System.Windows.Forms.Label
        Me.lblDateCompleted = New System.Windows.Forms.Label
        Me.lblDateAssigned = New System.Windows.Forms.Label
        Me.lblLocation = New System.Windows.Forms.Label
        Me.lbldept = New System.Windows.Forms.Label
        Me.pnlFenraNors = New System.Windows.Forms.Panel
        Me.lstMain = New System.Windows.Forms.ListView
        Me.ctrlDirectory = New FenraNor.ctrlTextSeparator
        Me.pnlInformation.SuspendLayout()
        Me.pnlSummary.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlFenraNors.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlInformation
        '
        Me.pnlInformation.Controls.Add(Me.lblInfoCaption)
        Me.pnlInformation.Controls.Add(Me.lblInfoText)
        Me.pnlInformation.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlInformation.Location = New System.Drawing.Point(0, 0)
        Me.pnlInformation.Name = "pnlInformation"
        Me.pnlInformation.Size = New System.Drawing.Size(567, 60)
        Me.pnlInformation.TabIndex = 322
        '
        'lblInfoCaption
        '
        Me.lblInfoCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInfoCaption.Location = New System.Drawing.Point(9, 9)
        Me.lblInfoCaption.Name = "lblInfoCaption"
        Me.lblInfoCaption.SeparatorText = "Information"
        Me.lblInfoCaption.Size = New System.Drawing.Size(554, 16)
        Me.lblInfoCaption.TabIndex = 321
        '
        'lblInfoText
        '
        Me.lblInfoText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInfoText.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblInfoText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoText.Location = New System.Drawing.Point(12, 31)
        Me.lblInfoText.Name = "lblInfoText"
        Me.lblInfoText.Size = New System.Drawing.Size(543, 37)
        Me.lblInfoText.TabIndex = 322
        Me.lblInfoText.Text = "From here you can manage all Work Orders located on the server.  An advanced virt" & _
            "ual file system allows you to easily organize your Work Orders into different fol" & _
            "ders. "
        '
        'pnlSummary
        '
        Me.pnlSummary.Controls.Add(Me.pnlMain)
        Me.pnlSummary.Controls.Add(Me.ctrlSep)
        Me.pnlSummary.Controls.Add(Me.txtViewResolution)
        Me.pnlSummary.Controls.Add(Me.txtViewDescription)
        Me.pnlSummary.Controls.Add(Me.lblTaskDescription)
        Me.pnlSummary.Controls.Add(Me.lblResolution)
        Me.pnlSummary.Controls.Add(Me.txtViewDateCompleted)
        Me.pnlSummary.Controls.Add(Me.txtViewDateCreated)
        Me.pnlSummary.Controls.Add(Me.txtViewHours)
        Me.pnlSummary.Controls.Add(Me.txtViewDepartment)
        Me.pnlSummary.Controls.Add(Me.txtViewLocation)
        Me.pnlSummary.Controls.Add(Me.lblHours)
        Me.pnlSummary.Controls.Add(Me.lblDateCompleted)
        Me.pnlSummary.Controls.Add(Me.lblDateAssigned)
        Me.pnlSummary.Controls.Add(Me.lblLocation)
        Me.pnlSummary.Controls.Add(Me.lbldept)
        Me.pnlSummary.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlSummary.Location = New System.Drawing.Point(0, 633)
        Me.pnlSummary.Name = "pnlSummary"
        Me.pnlSummary.Size = New System.Drawing.Size(567, 160)
        Me.pnlSummary.TabIndex = 325
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.Controls.Add(Me.Panel2)
        Me.pnlMain.Controls.Add(Me.imgLock)
        Me.pnlMain.Controls.Add(Me.imgError)
        Me.pnlMain.Location = New System.Drawing.Point(4, 22)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(558, 134)
        Me.pnlMain.TabIndex = 352
        '
        'Panel2
        '
        Me.Panel2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel2.Controls.Add(Me.lblInformation)
        Me.Panel2.Controls.Add(Me.imgMain)
        Me.Panel2.DockPadding.All = 10
        Me.Panel2.Location = New System.Drawing.Point(132, 38)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(302, 59)
        Me.Panel2.TabIndex = 339
        '
        'lblInformation
        '
        Me.lblInformation.BackColor = System.Drawing.Color.Transparent
        Me.lblInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInformation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInformation.Location = New System.Drawing.Point(52, 10)
        Me.lblInformation.Name = "lblInformation"
        Me.lblInformation.Size = New System.Drawing.Size(240, 39)
        Me.lblInformation.TabIndex = 317
        Me.lblInformation.Text = "Please make a valid selection from the list above..."
        Me.lblInformation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'imgMain
        '
        Me.imgMain.Dock = System.Windows.Forms.DockStyle.Left
        Me.imgMain.Image = CType(resources.GetObject("imgMain.Image"), System.Drawing.Image)
        Me.imgMain.Location = New System.Drawing.Point(10, 10)
        Me.imgMain.Name = "imgMain"
        Me.imgMain.Size = New System.Drawing.Size(42, 39)
        Me.imgMain.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgMain.TabIndex = 334
        Me.imgMain.TabStop = False
        '
        'imgLock
        '
        Me.imgLock.Image = CType(resources.GetObject("imgLock.Image"), System.Drawing.Image)
        Me.imgLock.Location = New System.Drawing.Point(15, 49)
        Me.imgLock.Name = "imgLock"
        Me.imgLock.Size = New System.Drawing.Size(32, 39)
        Me.imgLock.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgLock.TabIndex = 338
        Me.imgLock.TabStop = False
        Me.imgLock.Visible = False
        '
        'imgError
        '
        Me.imgError.Image = CType(resources.GetObject("imgError.Image"), System.Drawing.Image)
        Me.imgError.Location = New System.Drawing.Point(13, 6)
        Me.imgError.Name = "imgError"
        Me.imgError.Size = New System.Drawing.Size(32, 39)
        Me.imgError.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgError.TabIndex = 337
        Me.imgError.TabStop = False
        Me.imgError.Visible = False
        '
        'ctrlSep
        '
        Me.ctrlSep.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctrlSep.Location = New System.Drawing.Point(9, 2)
        Me.ctrlSep.Name = "ctrlSep"
        Me.ctrlSep.SeparatorText = "Selected Item Summary"
        Me.ctrlSep.Size = New System.Drawing.Size(554, 16)
        Me.ctrlSep.TabIndex = 350
        '
        'txtViewResolution
        '
        Me.txtViewResolution.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtViewResolution.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtViewResolution.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtViewResolution.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtViewResolution.Location = New System.Drawing.Point(327, 112)
        Me.txtViewResolution.Multiline = True
        Me.txtViewResolution.Name = "txtViewResolution"
        Me.txtViewResolution.ReadOnly = True
        Me.txtViewResolution.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtViewResolution.Size = New System.Drawing.Size(230, 34)
        Me.txtViewResolution.TabIndex = 349
        Me.txtViewResolution.Text = ""
        '
        'txtViewDescription
        '
        Me.txtViewDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtViewDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtViewDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtViewDescription.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtViewDescription.Location = New System.Drawing.Point(327, 45)
        Me.txtViewDescription.Multiline = True
        Me.txtViewDescription.Name = "txtViewDescription"
        Me.txtViewDescription.ReadOnly = True
        Me.txtViewDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtViewDescription.Size = New System.Drawing.Size(230, 34)
        Me.txtViewDescription.TabIndex = 348
        Me.txtViewDescription.Text = ""
        '
        'lblTaskDescription
        '
        Me.lblTaskDescription.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskDescription.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lblTaskDescription.Location = New System.Drawing.Point(321, 23)
        Me.lblTaskDescription.Name = "lblTaskDescription"
        Me.lblTaskDescription.Size = New System.Drawing.Size(197, 21)
        Me.lblTaskDescription.TabIndex = 347
        Me.lblTaskDescription.Text = "Task Description"
        Me.lblTaskDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblResolution
        '
        Me.lblResolution.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResolution.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lblResolution.Location = New System.Drawing.Point(321, 91)
        Me.lblResolution.Name = "lblResolution"
        Me.lblResolution.Size = New System.Drawing.Size(147, 12)
        Me.lblResolution.TabIndex = 346
        Me.lblResolution.Text = "Resolution"
        Me.lblResolution.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtViewDateCompleted
        '
        Me.txtViewDateCompleted.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtViewDateCompleted.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtViewDateCompleted.Location = New System.Drawing.Point(119, 119)
        Me.txtViewDateCompleted.Name = "txtViewDateCompleted"
        Me.txtViewDateCompleted.Size = New System.Drawing.Size(185, 21)
        Me.txtViewDateCompleted.TabIndex = 345
        Me.txtViewDateCompleted.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtViewDateCreated
        '
        Me.txtViewDateCreated.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtViewDateCreated.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtViewDateCreated.Location = New System.Drawing.Point(119, 95)
        Me.txtViewDateCreated.Name = "txtViewDateCreated"
        Me.txtViewDateCreated.Size = New System.Drawing.Size(185, 21)
        Me.txtViewDateCreated.TabIndex = 344
        Me.txtViewDateCreated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtViewHours
        '
        Me.txtViewHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtViewHours.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtViewHours.Location = New System.Drawing.Point(119, 71)
        Me.txtViewHours.Name = "txtViewHours"
        Me.txtViewHours.Size = New System.Drawing.Size(185, 21)
        Me.txtViewHours.TabIndex = 343
        Me.txtViewHours.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtViewDepartment
        '
        Me.txtViewDepartment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtViewDepartment.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtViewDepartment.Location = New System.Drawing.Point(119, 47)
        Me.txtViewDepartment.Name = "txtViewDepartment"
        Me.txtViewDepartment.Size = New System.Drawing.Size(185, 21)
        Me.txtViewDepartment.TabIndex = 342
        Me.txtViewDepartment.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtViewLocation
        '
        Me.txtViewLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtViewLocation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtViewLocation.Location = New System.Drawing.Point(119, 23)
        Me.txtViewLocation.Name = "txtViewLocation"
        Me.txtViewLocation.Size = New System.Drawing.Size(185, 21)
        Me.txtViewLocation.TabIndex = 341
        Me.txtViewLocation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHours
        '
        Me.lblHours.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHours.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lblHours.Location = New System.Drawing.Point(12, 71)
        Me.lblHours.Name = "lblHours"
        Me.lblHours.Size = New System.Drawing.Size(85, 21)
        Me.lblHours.TabIndex = 340
        Me.lblHours.Text = "Hours:"
        Me.lblHours.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateCompleted
        '
        Me.lblDateCompleted.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateCompleted.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lblDateCompleted.Location = New System.Drawing.Point(12, 119)
        Me.lblDateCompleted.Name = "lblDateCompleted"
        Me.lblDateCompleted.Size = New System.Drawing.Size(109, 21)
        Me.lblDateCompleted.TabIndex = 339
        Me.lblDateCompleted.Text = "Date Completed:"
        Me.lblDateCompleted.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateAssigned
        '
        Me.lblDateAssigned.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateAssigned.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lblDateAssigned.Location = New System.Drawing.Point(12, 95)
        Me.lblDateAssigned.Name = "lblDateAssigned"
        Me.lblDateAssigned.Size = New System.Drawing.Size(108, 21)
        Me.lblDateAssigned.TabIndex = 338
        Me.lblDateAssigned.Text = "Date Assigned:"
        Me.lblDateAssigned.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLocation
        '
        Me.lblLocation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lblLocation.Location = New System.Drawing.Point(12, 23)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(85, 21)
        Me.lblLocation.TabIndex = 337
        Me.lblLocation.Text = "Location:"
        Me.lblLocation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbldept
        '
        Me.lbldept.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldept.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lbldept.Location = New System.Drawing.Point(12, 47)
        Me.lbldept.Name = "lbldept"
        Me.lbldept.Size = New System.Drawing.Size(85, 21)
        Me.lbldept.TabIndex = 336
        Me.lbldept.Text = "Department:"
        Me.lbldept.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlFenraNors
        '
        Me.pnlFenraNors.Controls.Add(Me.lstMain)
        Me.pnlFenraNors.Controls.Add(Me.ctrlDirectory)
        Me.pnlFenraNors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFenraNors.Location = New System.Drawing.Point(0, 60)
        Me.pnlFenraNors.Name = "pnlFenraNors"
        Me.pnlFenraNors.Size = New System.Drawing.Size(567, 573)
        Me.pnlFenraNors.TabIndex = 326
        '
        'lstMain
        '
        Me.lstMain.AllowDrop = True
        Me.lstMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMain.FullRowSelect = True
        Me.lstMain.GridLines = True
        Me.lstMain.HideSelection = False
        Me.lstMain.Location = New System.Drawing.Point(9, 35)
        Me.lstMain.Name = "lstMain"
        Me.lstMain.Size = New System.Drawing.Size(548, 527)
        Me.lstMain.TabIndex = 321
        Me.lstMain.View = System.Windows.Forms.View.Details
        '
        'ctrlDirectory
        '
        Me.ctrlDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctrlDirectory.Location = New System.Drawing.Point(9, 9)
        Me.ctrlDirectory.Name = "ctrlDirectory"
        Me.ctrlDirectory.SeparatorText = "Folder: Server\System\Main"
        Me.ctrlDirectory.Size = New System.Drawing.Size(554, 16)
        Me.ctrlDirectory.TabIndex = 320
        '
        'ctrlMain
        '
        Me.Controls.Add(Me.pnlFenraNors)
        Me.Controls.Add(Me.pnlInformation)
        Me.Controls.Add(Me.pnlSummary)
        Me.Name = "ctrlMain"
        Me.Size = New System.Drawing.Size(567, 793)
        Me.pnlInformation.ResumeLayout(False)
        Me.pnlSummary.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlFenraNors.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ctrlSep As FenraNor.ctrlTextSeparator
    Friend WithEvents txtViewResolution As System.Windows.Forms.TextBox
    Friend WithEvents txtViewDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblTaskDescription As System.Windows.Forms.Label
    Friend WithEvents lblResolution As System.Windows.Forms.Label
    Friend WithEvents txtViewDateCompleted As System.Windows.Forms.Label
    Friend WithEvents txtViewDateCreated As System.Windows.Forms.Label
    Friend WithEvents txtViewHours As System.Windows.Forms.Label
    Friend WithEvents txtViewDepartment As System.Windows.Forms.Label
    Friend WithEvents txtViewLocation As System.Windows.Forms.Label
    Friend WithEvents lblHours As System.Windows.Forms.Label
    Friend WithEvents lblDateCompleted As System.Windows.Forms.Label
    Friend WithEvents lblDateAssigned As System.Windows.Forms.Label
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents lbldept As System.Windows.Forms.Label
    Friend WithEvents pnlSummary As System.Windows.Forms.Panel
    Friend WithEvents lstMain As System.Windows.Forms.ListView
    Friend WithEvents pnlFenraNors As System.Windows.Forms.Panel
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents imgLock As System.Windows.Forms.PictureBox
    Friend WithEvents imgError As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblInformation As System.Windows.Forms.Label
    Friend WithEvents imgMain As System.Windows.Forms.PictureBox
    Friend WithEvents pnlInformation As System.Windows.Forms.Panel
    Friend WithEvents lblInfoCaption As FenraNor.ctrlTextSeparator
    Friend WithEvents lblInfoText As System.Windows.Forms.Label
    Friend WithEvents ctrlDirectory As FenraNor.ctrlTextSeparator

End Class
