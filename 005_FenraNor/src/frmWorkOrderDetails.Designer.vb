Partial Class frmWorkOrderDetails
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSummary As System.Windows.Forms.TextBox
    Friend WithEvents tbMain As System.Windows.Forms.TabControl
    Friend WithEvents tbGeneral As System.Windows.Forms.TabPage
    Friend WithEvents tbJobDescription As System.Windows.Forms.TabPage
    Friend WithEvents tbJobResolution As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnRevert As System.Windows.Forms.Button
    Friend WithEvents txtHours As System.Windows.Forms.TextBox
    Friend WithEvents txtApproved As System.Windows.Forms.TextBox
    Friend WithEvents txtCharge As System.Windows.Forms.TextBox
    Friend WithEvents txtPriority As System.Windows.Forms.TextBox
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtJobDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents txtDepartment As System.Windows.Forms.TextBox
    Friend WithEvents txtRequester As System.Windows.Forms.TextBox
    Friend WithEvents txtTechnicians As System.Windows.Forms.TextBox
    Friend WithEvents txtDateCompleted As System.Windows.Forms.TextBox
    Friend WithEvents txtDateAssigned As System.Windows.Forms.TextBox
    Friend WithEvents txtJobResolution As System.Windows.Forms.TextBox
    Friend WithEvents tbDirectory As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDirectory As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbItems As System.Windows.Forms.TabPage
    Friend WithEvents lstItems As FenraNor.DraderelListBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmWorkOrderDetails))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtHours = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtApproved = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtCharge = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtPriority = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtStatus = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtSummary = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtJobDescription = New System.Windows.Forms.TextBox
        Me.tbMain = New System.Windows.Forms.TabControl
        Me.tbGeneral = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtDepartment = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtRequester = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtTechnicians = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtDateCompleted = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtDateAssigned = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.tbDirectory = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtDirectory = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbJobResolution = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtJobResolution = New System.Windows.Forms.TextBox
        Me.tbJobDescription = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.tbItems = New System.Windows.Forms.TabPage
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lstItems = New FenraNor.DraderelListBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnRevert = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.tbMain.SuspendLayout()
        Me.tbGeneral.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.tbDirectory.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tbJobResolution.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.tbJobDescription.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tbItems.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtHours)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtApproved)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtCharge)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtPriority)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtStatus)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtSummary)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(320, 200)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "General"
        '
        'txtHours
        '
        Me.txtHours.Location = New System.Drawing.Point(94, 170)
        Me.txtHours.Name = "txtHours"
        Me.txtHours.ReadOnly = True
        Me.txtHours.Size = New System.Drawing.Size(216, 20)
        Me.txtHours.TabIndex = 11
        Me.txtHours.Text = ""
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 170)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 20)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Hours:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtApproved
        '
        Me.txtApproved.Location = New System.Drawing.Point(94, 140)
        Me.txtApproved.Name = "txtApproved"
        Me.txtApproved.ReadOnly = True
        Me.txtApproved.Size = New System.Drawing.Size(216, 20)
        Me.txtApproved.TabIndex = 9
        Me.txtApproved.Text = ""
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 140)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 20)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Approved:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCharge
        '
        Me.txtCharge.Location = New System.Drawing.Point(94, 110)
        Me.txtCharge.Name = "txtCharge"
        Me.txtCharge.ReadOnly = True
        Me.txtCharge.Size = New System.Drawing.Size(216, 20)
        Me.txtCharge.TabIndex = 7
        Me.txtCharge.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(9, 110)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 20)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Charge:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPriority
        '
        Me.txtPriority.Location = New System.Drawing.Point(94, 80)
        Me.txtPriority.Name = "txtPriority"
        Me.txtPriority.ReadOnly = True
        Me.txtPriority.Size = New System.Drawing.Size(216, 20)
        Me.txtPriority.TabIndex = 5
        Me.txtPriority.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(9, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 20)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Priority"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtStatus
        '
        Me.txtStatus.Location = New System.Drawing.Point(94, 50)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(216, 20)
        Me.txtStatus.TabIndex = 3
        Me.txtStatus.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(9, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Status:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSummary
        '
        Me.txtSummary.Location = New System.Drawing.Point(94, 20)
        Me.txtSummary.Name = "txtSummary"
        Me.txtSummary.ReadOnly = True
        Me.txtSummary.Size = New System.Drawing.Size(216, 20)
        Me.txtSummary.TabIndex = 1
        Me.txtSummary.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Summary:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtJobDescription
        '
        Me.txtJobDescription.Location = New System.Drawing.Point(11, 20)
        Me.txtJobDescription.Multiline = True
        Me.txtJobDescription.Name = "txtJobDescription"
        Me.txtJobDescription.ReadOnly = True
        Me.txtJobDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtJobDescription.Size = New System.Drawing.Size(299, 412)
        Me.txtJobDescription.TabIndex = 3
        Me.txtJobDescription.Text = ""
        '
        'tbMain
        '
        Me.tbMain.Controls.Add(Me.tbGeneral)
        Me.tbMain.Controls.Add(Me.tbDirectory)
        Me.tbMain.Controls.Add(Me.tbJobResolution)
        Me.tbMain.Controls.Add(Me.tbJobDescription)
        Me.tbMain.Controls.Add(Me.tbItems)
        Me.tbMain.Location = New System.Drawing.Point(5, 7)
        Me.tbMain.Name = "tbMain"
        Me.tbMain.SelectedIndex = 0
        Me.tbMain.Size = New System.Drawing.Size(343, 485)
        Me.tbMain.TabIndex = 8
        '
        'tbGeneral
        '
        Me.tbGeneral.Controls.Add(Me.GroupBox4)
        Me.tbGeneral.Controls.Add(Me.GroupBox3)
        Me.tbGeneral.Controls.Add(Me.GroupBox1)
        Me.tbGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tbGeneral.Name = "tbGeneral"
        Me.tbGeneral.Size = New System.Drawing.Size(335, 459)
        Me.tbGeneral.TabIndex = 0
        Me.tbGeneral.Text = "General"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtLocation)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.txtDepartment)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.txtRequester)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.txtTechnicians)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Location = New System.Drawing.Point(6, 307)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(320, 143)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Technician/Requester Information"
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(94, 110)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.ReadOnly = True
        Me.txtLocation.Size = New System.Drawing.Size(216, 20)
        Me.txtLocation.TabIndex = 7
        Me.txtLocation.Text = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(9, 110)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 20)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Location:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDepartment
        '
        Me.txtDepartment.Location = New System.Drawing.Point(94, 80)
        Me.txtDepartment.Name = "txtDepartment"
        Me.txtDepartment.ReadOnly = True
        Me.txtDepartment.Size = New System.Drawing.Size(216, 20)
        Me.txtDepartment.TabIndex = 5
        Me.txtDepartment.Text = ""
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(9, 80)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 20)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Department:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRequester
        '
        Me.txtRequester.Location = New System.Drawing.Point(94, 50)
        Me.txtRequester.Name = "txtRequester"
        Me.txtRequester.ReadOnly = True
        Me.txtRequester.Size = New System.Drawing.Size(216, 20)
        Me.txtRequester.TabIndex = 3
        Me.txtRequester.Text = ""
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(9, 50)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 20)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Requester:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTechnicians
        '
        Me.txtTechnicians.Location = New System.Drawing.Point(94, 20)
        Me.txtTechnicians.Name = "txtTechnicians"
        Me.txtTechnicians.ReadOnly = True
        Me.txtTechnicians.Size = New System.Drawing.Size(216, 20)
        Me.txtTechnicians.TabIndex = 1
        Me.txtTechnicians.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(9, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(78, 20)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Technician(s):"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtDateCompleted)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.txtDateAssigned)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(6, 213)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(320, 86)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Date Information"
        '
        'txtDateCompleted
        '
        Me.txtDateCompleted.Location = New System.Drawing.Point(94, 50)
        Me.txtDateCompleted.Name = "txtDateCompleted"
        Me.txtDateCompleted.ReadOnly = True
        Me.txtDateCompleted.Size = New System.Drawing.Size(216, 20)
        Me.txtDateCompleted.TabIndex = 3
        Me.txtDateCompleted.Text = ""
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(9, 50)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 20)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Completed:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDateAssigned
        '
        Me.txtDateAssigned.Location = New System.Drawing.Point(94, 20)
        Me.txtDateAssigned.Name = "txtDateAssigned"
        Me.txtDateAssigned.ReadOnly = True
        Me.txtDateAssigned.Size = New System.Drawing.Size(216, 20)
        Me.txtDateAssigned.TabIndex = 1
        Me.txtDateAssigned.Text = ""
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(9, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(83, 20)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Assigned:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDirectory
        '
        Me.tbDirectory.Controls.Add(Me.GroupBox2)
        Me.tbDirectory.Location = New System.Drawing.Point(4, 22)
        Me.tbDirectory.Name = "tbDirectory"
        Me.tbDirectory.Size = New System.Drawing.Size(335, 459)
        Me.tbDirectory.TabIndex = 3
        Me.tbDirectory.Text = "Folder"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtDirectory)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(320, 57)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Work Order Folder"
        '
        'txtDirectory
        '
        Me.txtDirectory.Location = New System.Drawing.Point(94, 20)
        Me.txtDirectory.Name = "txtDirectory"
        Me.txtDirectory.ReadOnly = True
        Me.txtDirectory.Size = New System.Drawing.Size(216, 20)
        Me.txtDirectory.TabIndex = 3
        Me.txtDirectory.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Folder:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbJobResolution
        '
        Me.tbJobResolution.Controls.Add(Me.GroupBox6)
        Me.tbJobResolution.Location = New System.Drawing.Point(4, 22)
        Me.tbJobResolution.Name = "tbJobResolution"
        Me.tbJobResolution.Size = New System.Drawing.Size(335, 459)
        Me.tbJobResolution.TabIndex = 2
        Me.tbJobResolution.Text = "Resolution"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtJobResolution)
        Me.GroupBox6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox6.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(320, 445)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Job Resolution"
        '
        'txtJobResolution
        '
        Me.txtJobResolution.Location = New System.Drawing.Point(11, 20)
        Me.txtJobResolution.Multiline = True
        Me.txtJobResolution.Name = "txtJobResolution"
        Me.txtJobResolution.ReadOnly = True
        Me.txtJobResolution.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtJobResolution.Size = New System.Drawing.Size(299, 412)
        Me.txtJobResolution.TabIndex = 3
        Me.txtJobResolution.Text = ""
        '
        'tbJobDescription
        '
        Me.tbJobDescription.Controls.Add(Me.GroupBox5)
        Me.tbJobDescription.Location = New System.Drawing.Point(4, 22)
        Me.tbJobDescription.Name = "tbJobDescription"
        Me.tbJobDescription.Size = New System.Drawing.Size(335, 459)
        Me.tbJobDescription.TabIndex = 1
        Me.tbJobDescription.Text = "Description"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtJobDescription)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox5.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(320, 445)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Job Description"
        '
        'tbItems
        '
        Me.tbItems.Controls.Add(Me.GroupBox7)
        Me.tbItems.Location = New System.Drawing.Point(4, 22)
        Me.tbItems.Name = "tbItems"
        Me.tbItems.Size = New System.Drawing.Size(335, 459)
        Me.tbItems.TabIndex = 4
        Me.tbItems.Text = "Items"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label5)
        Me.GroupBox7.Controls.Add(Me.lstItems)
        Me.GroupBox7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox7.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(320, 445)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Itemized Task List"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(11, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(239, 23)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Double-click an item below to view its details."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstItems
        '
        Me.lstItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstItems.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstItems.EnableAdvancedObject = True
        Me.lstItems.EnableSubText = True
        Me.lstItems.Image = CType(resources.GetObject("lstItems.Image"), System.Drawing.Image)
        Me.lstItems.Location = New System.Drawing.Point(11, 45)
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(299, 387)
        Me.lstItems.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(357, 27)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 23)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "&OK"
        '
        'btnRevert
        '
        Me.btnRevert.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRevert.Location = New System.Drawing.Point(357, 57)
        Me.btnRevert.Name = "btnRevert"
        Me.btnRevert.Size = New System.Drawing.Size(90, 23)
        Me.btnRevert.TabIndex = 10
        Me.btnRevert.Text = "&Revert"
        '
        'frmWorkOrderDetails
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(455, 502)
        Me.Controls.Add(Me.btnRevert)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.tbMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWorkOrderDetails"
        Me.Text = "Work Order Details"
        Me.GroupBox1.ResumeLayout(False)
        Me.tbMain.ResumeLayout(False)
        Me.tbGeneral.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.tbDirectory.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.tbJobResolution.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.tbJobDescription.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.tbItems.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
