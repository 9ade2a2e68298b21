Partial Class ctrlUser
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

    Friend WithEvents pnlSide As System.Windows.Forms.Panel
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents pnlSep As ctrlVerticalSeparator
    Friend WithEvents CtrlSeparator_Standard1 As ctrlSeparator_Standard
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ctrlHeaderJobResolution As ctrlPanelHeader
    Friend WithEvents ctrlHeaderJobInformation As ctrlPanelHeader
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtLocation As System.Windows.Forms.ComboBox
    Friend WithEvents txtDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtLast As System.Windows.Forms.TextBox
    Friend WithEvents txtFirst As System.Windows.Forms.TextBox
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents btnPassword As System.Windows.Forms.Button
    Friend WithEvents pnlUserInformation As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ctrlUserInfo As Global.FenraNor.ctrlUserDetailedInformation
    Friend WithEvents lstDisplay As System.Windows.Forms.ComboBox
    Friend WithEvents lblComments As System.Windows.Forms.Label
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents lblDept As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents lblLast As System.Windows.Forms.Label
    Friend WithEvents lblFirst As System.Windows.Forms.Label
    Friend WithEvents lblUsername As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents pnlStat As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents imgWarning As System.Windows.Forms.PictureBox
    Friend WithEvents lblStat As System.Windows.Forms.Label
    Friend WithEvents txtUserPassword As System.Windows.Forms.TextBox
    Friend DraderelBalloon As FenraNor.DraderelBalloon.BalloonManager

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctrlUser))
        Me.pnlSide = New System.Windows.Forms.Panel
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.pnlSep = New ctrlVerticalSeparator
        Me.CtrlSeparator_Standard1 = New ctrlSeparator_Standard
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.pnlUserInformation = New System.Windows.Forms.Panel
        Me.btnPassword = New System.Windows.Forms.Button
        Me.txtUserPassword = New System.Windows.Forms.TextBox
        Me.lblComments = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.txtLocation = New System.Windows.Forms.ComboBox
        Me.lblLocation = New System.Windows.Forms.Label
        Me.txtDepartment = New System.Windows.Forms.ComboBox
        Me.lblDept = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.lblPhone = New System.Windows.Forms.Label
        Me.txtLast = New System.Windows.Forms.TextBox
        Me.lblLast = New System.Windows.Forms.Label
        Me.txtFirst = New System.Windows.Forms.TextBox
        Me.lblFirst = New System.Windows.Forms.Label
        Me.lblUsername = New System.Windows.Forms.Label
        Me.txtUsername = New System.Windows.Forms.TextBox
        Me.lblPassword = New System.Windows.Forms.Label
        Me.ctrlHeaderJobInformation = New ctrlPanelHeader
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lstDisplay = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.ctrlUserInfo = New Global.FenraNor.ctrlUserDetailedInformation
        Me.ctrlHeaderJobResolution = New ctrlPanelHeader
        Me.pnlStat = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.imgWarning = New System.Windows.Forms.PictureBox
        Me.lblStat = New System.Windows.Forms.Label
        Me.DraderelBalloon = New FenraNor.DraderelBalloon.BalloonManager
        Me.pnlSide.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        Me.pnlUserInformation.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlStat.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSide
        '
        Me.pnlSide.BackColor = System.Drawing.Color.FromArgb(235, 241, 254)
        Me.pnlSide.Controls.Add(Me.btnPrint)
        Me.pnlSide.Controls.Add(Me.btnOK)
        Me.pnlSide.Controls.Add(Me.btnClose)
        Me.pnlSide.Controls.Add(Me.pnlSep)
        Me.pnlSide.Controls.Add(Me.CtrlSeparator_Standard1)
        Me.pnlSide.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlSide.Location = New System.Drawing.Point(438, 0)
        Me.pnlSide.Name = "pnlSide"
        Me.pnlSide.Size = New System.Drawing.Size(114, 440)
        Me.pnlSide.TabIndex = 230
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnPrint.Enabled = False
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(12, 87)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(90, 23)
        Me.btnPrint.TabIndex = 279
        Me.btnPrint.Text = "Print"
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnOK.Enabled = False
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(12, 16)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 23)
        Me.btnOK.TabIndex = 277
        Me.btnOK.Text = "&OK"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(12, 45)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 23)
        Me.btnClose.TabIndex = 278
        Me.btnClose.Text = "Cl&ose"
        '
        'pnlSep
        '
        Me.pnlSep.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlSep.BackColor = System.Drawing.Color.FromArgb(235, 241, 254)
        Me.pnlSep.Location = New System.Drawing.Point(-7, -7)
        Me.pnlSep.Name = "pnlSep"
        Me.pnlSep.Size = New System.Drawing.Size(16, 455)
        Me.pnlSep.TabIndex = 4
        '
        'CtrlSeparator_Standard1
        '
        Me.CtrlSeparator_Standard1.BackColor = System.Drawing.Color.FromArgb(235, 241, 254)
        Me.CtrlSeparator_Standard1.Location = New System.Drawing.Point(4, 72)
        Me.CtrlSeparator_Standard1.Name = "CtrlSeparator_Standard1"
        Me.CtrlSeparator_Standard1.Size = New System.Drawing.Size(109, 14)
        Me.CtrlSeparator_Standard1.TabIndex = 4
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMinSize = New System.Drawing.Size(430, 200)
        Me.Panel1.Controls.Add(Me.pnlTop)
        Me.Panel1.Controls.Add(Me.pnlBottom)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.DockPadding.All = 5
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(438, 440)
        Me.Panel1.TabIndex = 238
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.pnlUserInformation)
        Me.pnlTop.Controls.Add(Me.ctrlHeaderJobInformation)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTop.Location = New System.Drawing.Point(5, 5)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(428, 234)
        Me.pnlTop.TabIndex = 241
        '
        'pnlUserInformation
        '
        Me.pnlUserInformation.Controls.Add(Me.btnPassword)
        Me.pnlUserInformation.Controls.Add(Me.txtUserPassword)
        Me.pnlUserInformation.Controls.Add(Me.lblComments)
        Me.pnlUserInformation.Controls.Add(Me.txtNotes)
        Me.pnlUserInformation.Controls.Add(Me.txtLocation)
        Me.pnlUserInformation.Controls.Add(Me.lblLocation)
        Me.pnlUserInformation.Controls.Add(Me.txtDepartment)
        Me.pnlUserInformation.Controls.Add(Me.lblDept)
        Me.pnlUserInformation.Controls.Add(Me.txtEmail)
        Me.pnlUserInformation.Controls.Add(Me.lblEmail)
        Me.pnlUserInformation.Controls.Add(Me.txtPhone)
        Me.pnlUserInformation.Controls.Add(Me.lblPhone)
        Me.pnlUserInformation.Controls.Add(Me.txtLast)
        Me.pnlUserInformation.Controls.Add(Me.lblLast)
        Me.pnlUserInformation.Controls.Add(Me.txtFirst)
        Me.pnlUserInformation.Controls.Add(Me.lblFirst)
        Me.pnlUserInformation.Controls.Add(Me.lblUsername)
        Me.pnlUserInformation.Controls.Add(Me.txtUsername)
        Me.pnlUserInformation.Controls.Add(Me.lblPassword)
        Me.pnlUserInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlUserInformation.Location = New System.Drawing.Point(0, 26)
        Me.pnlUserInformation.Name = "pnlUserInformation"
        Me.pnlUserInformation.Size = New System.Drawing.Size(428, 208)
        Me.pnlUserInformation.TabIndex = 109
        '
        'btnPassword
        '
        Me.btnPassword.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPassword.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPassword.Location = New System.Drawing.Point(345, 7)
        Me.btnPassword.Name = "btnPassword"
        Me.btnPassword.TabIndex = 120
        Me.btnPassword.Text = "C&hange"
        '
        'txtUserPassword
        '
        Me.txtUserPassword.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserPassword.Location = New System.Drawing.Point(246, 8)
        Me.txtUserPassword.Name = "txtUserPassword"
        Me.txtUserPassword.PasswordChar = "*"c
        Me.txtUserPassword.ReadOnly = True
        Me.txtUserPassword.Size = New System.Drawing.Size(91, 20)
        Me.txtUserPassword.TabIndex = 101
        Me.txtUserPassword.Text = ""
        '
        'lblComments
        '
        Me.lblComments.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComments.Location = New System.Drawing.Point(8, 137)
        Me.lblComments.Name = "lblComments"
        Me.lblComments.Size = New System.Drawing.Size(72, 20)
        Me.lblComments.TabIndex = 117
        Me.lblComments.Text = "Comments:"
        Me.lblComments.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(96, 137)
        Me.txtNotes.MaxLength = 0
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(324, 62)
        Me.txtNotes.TabIndex = 108
        Me.txtNotes.Text = ""
        '
        'txtLocation
        '
        Me.txtLocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocation.Location = New System.Drawing.Point(246, 103)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(174, 21)
        Me.txtLocation.TabIndex = 107
        '
        'lblLocation
        '
        Me.lblLocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLocation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocation.Location = New System.Drawing.Point(176, 103)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(81, 20)
        Me.lblLocation.TabIndex = 114
        Me.lblLocation.Text = "L&ocation:"
        Me.lblLocation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDepartment
        '
        Me.txtDepartment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDepartment.Location = New System.Drawing.Point(96, 103)
        Me.txtDepartment.Name = "txtDepartment"
        Me.txtDepartment.Size = New System.Drawing.Size(68, 21)
        Me.txtDepartment.TabIndex = 106
        '
        'lblDept
        '
        Me.lblDept.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDept.Location = New System.Drawing.Point(8, 103)
        Me.lblDept.Name = "lblDept"
        Me.lblDept.Size = New System.Drawing.Size(79, 20)
        Me.lblDept.TabIndex = 112
        Me.lblDept.Text = "Depart&ment:"
        Me.lblDept.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEmail
        '
        Me.txtEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmail.Location = New System.Drawing.Point(246, 72)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(174, 20)
        Me.txtEmail.TabIndex = 105
        Me.txtEmail.Text = ""
        '
        'lblEmail
        '
        Me.lblEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.Location = New System.Drawing.Point(176, 72)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(80, 20)
        Me.lblEmail.TabIndex = 110
        Me.lblEmail.Text = "Em&ail:"
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPhone
        '
        Me.txtPhone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPhone.Location = New System.Drawing.Point(96, 72)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(68, 20)
        Me.txtPhone.TabIndex = 104
        Me.txtPhone.Text = ""
        '
        'lblPhone
        '
        Me.lblPhone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhone.Location = New System.Drawing.Point(8, 72)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(72, 20)
        Me.lblPhone.TabIndex = 108
        Me.lblPhone.Text = "&Phone #:"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLast
        '
        Me.txtLast.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLast.Location = New System.Drawing.Point(246, 40)
        Me.txtLast.Name = "txtLast"
        Me.txtLast.Size = New System.Drawing.Size(174, 20)
        Me.txtLast.TabIndex = 103
        Me.txtLast.Text = ""
        '
        'lblLast
        '
        Me.lblLast.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLast.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLast.Location = New System.Drawing.Point(176, 40)
        Me.lblLast.Name = "lblLast"
        Me.lblLast.Size = New System.Drawing.Size(80, 20)
        Me.lblLast.TabIndex = 106
        Me.lblLast.Text = "Last Name:"
        Me.lblLast.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFirst
        '
        Me.txtFirst.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFirst.Location = New System.Drawing.Point(96, 40)
        Me.txtFirst.Name = "txtFirst"
        Me.txtFirst.Size = New System.Drawing.Size(68, 20)
        Me.txtFirst.TabIndex = 102
        Me.txtFirst.Text = ""
        '
        'lblFirst
        '
        Me.lblFirst.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirst.Location = New System.Drawing.Point(8, 40)
        Me.lblFirst.Name = "lblFirst"
        Me.lblFirst.Size = New System.Drawing.Size(72, 20)
        Me.lblFirst.TabIndex = 104
        Me.lblFirst.Text = "F&irst Name:"
        Me.lblFirst.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUsername
        '
        Me.lblUsername.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsername.Location = New System.Drawing.Point(8, 8)
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.Size = New System.Drawing.Size(72, 21)
        Me.lblUsername.TabIndex = 87
        Me.lblUsername.Text = "&Username:"
        Me.lblUsername.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUsername
        '
        Me.txtUsername.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUsername.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsername.Location = New System.Drawing.Point(96, 8)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(68, 20)
        Me.txtUsername.TabIndex = 100
        Me.txtUsername.Text = ""
        '
        'lblPassword
        '
        Me.lblPassword.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPassword.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassword.Location = New System.Drawing.Point(176, 8)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(81, 21)
        Me.lblPassword.TabIndex = 119
        Me.lblPassword.Text = "Password:"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctrlHeaderJobInformation
        '
        Me.ctrlHeaderJobInformation.BackColor = System.Drawing.Color.FromArgb(233, 231, 227)
        Me.ctrlHeaderJobInformation.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlHeaderJobInformation.DockPadding.Left = 9
        Me.ctrlHeaderJobInformation.Inverted = True
        Me.ctrlHeaderJobInformation.Location = New System.Drawing.Point(0, 0)
        Me.ctrlHeaderJobInformation.Name = "ctrlHeaderJobInformation"
        Me.ctrlHeaderJobInformation.ShowCloseBox = False
        Me.ctrlHeaderJobInformation.Size = New System.Drawing.Size(428, 26)
        Me.ctrlHeaderJobInformation.TabIndex = 236
        Me.ctrlHeaderJobInformation.Title = "General Information"
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.Panel2)
        Me.pnlBottom.Controls.Add(Me.ctrlHeaderJobResolution)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(5, 239)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(428, 196)
        Me.pnlBottom.TabIndex = 242
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lstDisplay)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.ctrlUserInfo)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 26)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(428, 170)
        Me.Panel2.TabIndex = 240
        '
        'lstDisplay
        '
        Me.lstDisplay.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDisplay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstDisplay.Items.AddRange(New Object() {"Job History", "Notes"})
        Me.lstDisplay.Location = New System.Drawing.Point(96, 8)
        Me.lstDisplay.Name = "lstDisplay"
        Me.lstDisplay.Size = New System.Drawing.Size(324, 21)
        Me.lstDisplay.TabIndex = 109
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 20)
        Me.Label10.TabIndex = 239
        Me.Label10.Text = "Display:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctrlUserInfo
        '
        Me.ctrlUserInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctrlUserInfo.ControlParent = Nothing
        Me.ctrlUserInfo.Location = New System.Drawing.Point(0, 29)
        Me.ctrlUserInfo.Name = "ctrlUserInfo"
        Me.ctrlUserInfo.Size = New System.Drawing.Size(428, 143)
        Me.ctrlUserInfo.TabIndex = 238
        Me.ctrlUserInfo.UserHistoryRetrieved = False
        Me.ctrlUserInfo.UserInformationMode = TheUserInformationMode.Notes
        Me.ctrlUserInfo.UserName = Nothing
        '
        'ctrlHeaderJobResolution
        '
        Me.ctrlHeaderJobResolution.BackColor = System.Drawing.Color.FromArgb(233, 231, 227)
        Me.ctrlHeaderJobResolution.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlHeaderJobResolution.DockPadding.Left = 9
        Me.ctrlHeaderJobResolution.Inverted = True
        Me.ctrlHeaderJobResolution.Location = New System.Drawing.Point(0, 0)
        Me.ctrlHeaderJobResolution.Name = "ctrlHeaderJobResolution"
        Me.ctrlHeaderJobResolution.ShowCloseBox = False
        Me.ctrlHeaderJobResolution.Size = New System.Drawing.Size(428, 26)
        Me.ctrlHeaderJobResolution.TabIndex = 235
        Me.ctrlHeaderJobResolution.Title = "Detailed Information"
        '
        'pnlStat
        '
        Me.pnlStat.Controls.Add(Me.Panel3)
        Me.pnlStat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlStat.Location = New System.Drawing.Point(0, 0)
        Me.pnlStat.Name = "pnlStat"
        Me.pnlStat.Size = New System.Drawing.Size(438, 440)
        Me.pnlStat.TabIndex = 282
        '
        'Panel3
        '
        Me.Panel3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel3.Controls.Add(Me.imgWarning)
        Me.Panel3.Controls.Add(Me.lblStat)
        Me.Panel3.Location = New System.Drawing.Point(37, 184)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(365, 73)
        Me.Panel3.TabIndex = 2
        '
        'imgWarning
        '
        Me.imgWarning.Image = CType(resources.GetObject("imgWarning.Image"), System.Drawing.Image)
        Me.imgWarning.Location = New System.Drawing.Point(8, 20)
        Me.imgWarning.Name = "imgWarning"
        Me.imgWarning.Size = New System.Drawing.Size(32, 32)
        Me.imgWarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgWarning.TabIndex = 6
        Me.imgWarning.TabStop = False
        Me.imgWarning.Visible = False
        '
        'lblStat
        '
        Me.lblStat.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStat.Location = New System.Drawing.Point(50, 13)
        Me.lblStat.Name = "lblStat"
        Me.lblStat.Size = New System.Drawing.Size(307, 46)
        Me.lblStat.TabIndex = 7
        Me.lblStat.Text = "Retrieving user.  Please standby..."
        Me.lblStat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctrlUser
        '
        Me.Controls.Add(Me.pnlStat)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlSide)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctrlUser"
        Me.Size = New System.Drawing.Size(552, 440)
        Me.pnlSide.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlUserInformation.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlStat.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
