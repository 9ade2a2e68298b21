Option Strict On
Option Explicit On 
Partial Class frmRestrictionsApply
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
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblStat As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbMain As System.Windows.Forms.TabControl
    Friend WithEvents tbGeneralPermissions As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkUserWebInterface As System.Windows.Forms.CheckBox
    Friend WithEvents chkUserClientInterface As System.Windows.Forms.CheckBox
    Friend WithEvents chkUserAllowAccessSettings As System.Windows.Forms.CheckBox
    Friend WithEvents chkManageArchives As System.Windows.Forms.CheckBox
    Friend WithEvents tbWorkOrdePermissions As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkUserAddWorkOrders As System.Windows.Forms.CheckBox
    Friend WithEvents pnlChecks As System.Windows.Forms.Panel
    Friend WithEvents chkPriority As System.Windows.Forms.CheckBox
    Friend WithEvents chkStatus As System.Windows.Forms.CheckBox
    Friend WithEvents chkCharge As System.Windows.Forms.CheckBox
    Friend WithEvents chkHours As System.Windows.Forms.CheckBox
    Friend WithEvents chkProblemResolution As System.Windows.Forms.CheckBox
    Friend WithEvents chkDepartment As System.Windows.Forms.CheckBox
    Friend WithEvents chkLocation As System.Windows.Forms.CheckBox
    Friend WithEvents chkRequester As System.Windows.Forms.CheckBox
    Friend WithEvents chkTechnician As System.Windows.Forms.CheckBox
    Friend WithEvents chkSummary As System.Windows.Forms.CheckBox
    Friend WithEvents chkDateCompleted As System.Windows.Forms.CheckBox
    Friend WithEvents chkProblemDescription As System.Windows.Forms.CheckBox
    Friend WithEvents chkDateAssigned As System.Windows.Forms.CheckBox
    Friend WithEvents chkUserModifyDirectory As System.Windows.Forms.CheckBox
    Friend WithEvents chkUserDeleteWorkOrders As System.Windows.Forms.CheckBox
    Friend WithEvents chkUserModifyWorkOrders As System.Windows.Forms.CheckBox
    Friend WithEvents chkApprove As System.Windows.Forms.CheckBox
    Friend WithEvents tbUserPermissions As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkUserAccessOtherAccounts As System.Windows.Forms.CheckBox
    Friend WithEvents chkUsersListUserContents As System.Windows.Forms.CheckBox
    Friend WithEvents chkUserModifySelf As System.Windows.Forms.CheckBox
    Friend WithEvents chkUserDeleteUsers As System.Windows.Forms.CheckBox
    Friend WithEvents chkUserModifyUsers As System.Windows.Forms.CheckBox
    Friend WithEvents chkUserAddUsers As System.Windows.Forms.CheckBox
    Friend WithEvents btnChange As System.Windows.Forms.Button
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRestrictionsApply))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblStat = New System.Windows.Forms.Label
        Me.btnChange = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbMain = New System.Windows.Forms.TabControl
        Me.tbGeneralPermissions = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkUserWebInterface = New System.Windows.Forms.CheckBox
        Me.chkUserClientInterface = New System.Windows.Forms.CheckBox
        Me.chkUserAllowAccessSettings = New System.Windows.Forms.CheckBox
        Me.chkManageArchives = New System.Windows.Forms.CheckBox
        Me.tbWorkOrdePermissions = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkUserAddWorkOrders = New System.Windows.Forms.CheckBox
        Me.pnlChecks = New System.Windows.Forms.Panel
        Me.chkPriority = New System.Windows.Forms.CheckBox
        Me.chkStatus = New System.Windows.Forms.CheckBox
        Me.chkCharge = New System.Windows.Forms.CheckBox
        Me.chkHours = New System.Windows.Forms.CheckBox
        Me.chkProblemResolution = New System.Windows.Forms.CheckBox
        Me.chkDepartment = New System.Windows.Forms.CheckBox
        Me.chkLocation = New System.Windows.Forms.CheckBox
        Me.chkRequester = New System.Windows.Forms.CheckBox
        Me.chkTechnician = New System.Windows.Forms.CheckBox
        Me.chkSummary = New System.Windows.Forms.CheckBox
        Me.chkDateCompleted = New System.Windows.Forms.CheckBox
        Me.chkProblemDescription = New System.Windows.Forms.CheckBox
        Me.chkDateAssigned = New System.Windows.Forms.CheckBox
        Me.chkUserModifyDirectory = New System.Windows.Forms.CheckBox
        Me.chkUserDeleteWorkOrders = New System.Windows.Forms.CheckBox
        Me.chkUserModifyWorkOrders = New System.Windows.Forms.CheckBox
        Me.chkApprove = New System.Windows.Forms.CheckBox
        Me.tbUserPermissions = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkUserAccessOtherAccounts = New System.Windows.Forms.CheckBox
        Me.chkUsersListUserContents = New System.Windows.Forms.CheckBox
        Me.chkUserModifySelf = New System.Windows.Forms.CheckBox
        Me.chkUserDeleteUsers = New System.Windows.Forms.CheckBox
        Me.chkUserModifyUsers = New System.Windows.Forms.CheckBox
        Me.chkUserAddUsers = New System.Windows.Forms.CheckBox
        Me.chkAll = New System.Windows.Forms.CheckBox
        Me.tbMain.SuspendLayout()
        Me.tbGeneralPermissions.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tbWorkOrdePermissions.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.pnlChecks.SuspendLayout()
        Me.tbUserPermissions.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(22, 29)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'lblStat
        '
        Me.lblStat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStat.Location = New System.Drawing.Point(31, 5)
        Me.lblStat.Name = "lblStat"
        Me.lblStat.Size = New System.Drawing.Size(280, 23)
        Me.lblStat.TabIndex = 4
        Me.lblStat.Text = "Current security restrictions"
        Me.lblStat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnChange
        '
        Me.btnChange.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChange.Location = New System.Drawing.Point(223, 355)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.TabIndex = 5
        Me.btnChange.Text = "Ch&ange"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(304, 355)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "&Cancel"
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(31, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(346, 19)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Permissions set here will be applied to the selected users."
        '
        'tbMain
        '
        Me.tbMain.Controls.Add(Me.tbGeneralPermissions)
        Me.tbMain.Controls.Add(Me.tbWorkOrdePermissions)
        Me.tbMain.Controls.Add(Me.tbUserPermissions)
        Me.tbMain.Location = New System.Drawing.Point(6, 49)
        Me.tbMain.Name = "tbMain"
        Me.tbMain.SelectedIndex = 0
        Me.tbMain.Size = New System.Drawing.Size(373, 296)
        Me.tbMain.TabIndex = 10
        '
        'tbGeneralPermissions
        '
        Me.tbGeneralPermissions.Controls.Add(Me.GroupBox1)
        Me.tbGeneralPermissions.ImageIndex = 35
        Me.tbGeneralPermissions.Location = New System.Drawing.Point(4, 22)
        Me.tbGeneralPermissions.Name = "tbGeneralPermissions"
        Me.tbGeneralPermissions.Size = New System.Drawing.Size(365, 270)
        Me.tbGeneralPermissions.TabIndex = 0
        Me.tbGeneralPermissions.Text = "General Permissions"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.chkUserWebInterface)
        Me.GroupBox1.Controls.Add(Me.chkUserClientInterface)
        Me.GroupBox1.Controls.Add(Me.chkUserAllowAccessSettings)
        Me.GroupBox1.Controls.Add(Me.chkManageArchives)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(353, 257)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "General Permissions"
        '
        'chkUserWebInterface
        '
        Me.chkUserWebInterface.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUserWebInterface.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUserWebInterface.Location = New System.Drawing.Point(11, 41)
        Me.chkUserWebInterface.Name = "chkUserWebInterface"
        Me.chkUserWebInterface.Size = New System.Drawing.Size(264, 24)
        Me.chkUserWebInterface.TabIndex = 6
        Me.chkUserWebInterface.Text = "User may access web interface"
        '
        'chkUserClientInterface
        '
        Me.chkUserClientInterface.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUserClientInterface.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUserClientInterface.Location = New System.Drawing.Point(11, 16)
        Me.chkUserClientInterface.Name = "chkUserClientInterface"
        Me.chkUserClientInterface.Size = New System.Drawing.Size(264, 24)
        Me.chkUserClientInterface.TabIndex = 8
        Me.chkUserClientInterface.Text = "User may access client interface"
        '
        'chkUserAllowAccessSettings
        '
        Me.chkUserAllowAccessSettings.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUserAllowAccessSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUserAllowAccessSettings.Location = New System.Drawing.Point(11, 96)
        Me.chkUserAllowAccessSettings.Name = "chkUserAllowAccessSettings"
        Me.chkUserAllowAccessSettings.Size = New System.Drawing.Size(264, 29)
        Me.chkUserAllowAccessSettings.TabIndex = 34
        Me.chkUserAllowAccessSettings.Text = "User may access client settings"
        '
        'chkManageArchives
        '
        Me.chkManageArchives.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkManageArchives.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkManageArchives.Location = New System.Drawing.Point(11, 66)
        Me.chkManageArchives.Name = "chkManageArchives"
        Me.chkManageArchives.Size = New System.Drawing.Size(264, 29)
        Me.chkManageArchives.TabIndex = 36
        Me.chkManageArchives.Text = "User may manage archives"
        '
        'tbWorkOrdePermissions
        '
        Me.tbWorkOrdePermissions.Controls.Add(Me.GroupBox2)
        Me.tbWorkOrdePermissions.ImageIndex = 2
        Me.tbWorkOrdePermissions.Location = New System.Drawing.Point(4, 22)
        Me.tbWorkOrdePermissions.Name = "tbWorkOrdePermissions"
        Me.tbWorkOrdePermissions.Size = New System.Drawing.Size(365, 270)
        Me.tbWorkOrdePermissions.TabIndex = 1
        Me.tbWorkOrdePermissions.Text = "Work Order Permissions"
        Me.tbWorkOrdePermissions.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.chkUserAddWorkOrders)
        Me.GroupBox2.Controls.Add(Me.pnlChecks)
        Me.GroupBox2.Controls.Add(Me.chkUserModifyDirectory)
        Me.GroupBox2.Controls.Add(Me.chkUserDeleteWorkOrders)
        Me.GroupBox2.Controls.Add(Me.chkUserModifyWorkOrders)
        Me.GroupBox2.Controls.Add(Me.chkApprove)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(353, 257)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Work Order Permissions"
        '
        'chkUserAddWorkOrders
        '
        Me.chkUserAddWorkOrders.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUserAddWorkOrders.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUserAddWorkOrders.Location = New System.Drawing.Point(11, 16)
        Me.chkUserAddWorkOrders.Name = "chkUserAddWorkOrders"
        Me.chkUserAddWorkOrders.Size = New System.Drawing.Size(264, 24)
        Me.chkUserAddWorkOrders.TabIndex = 0
        Me.chkUserAddWorkOrders.Text = "User may add Work Orders"
        '
        'pnlChecks
        '
        Me.pnlChecks.AutoScroll = True
        Me.pnlChecks.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlChecks.Controls.Add(Me.chkPriority)
        Me.pnlChecks.Controls.Add(Me.chkStatus)
        Me.pnlChecks.Controls.Add(Me.chkCharge)
        Me.pnlChecks.Controls.Add(Me.chkHours)
        Me.pnlChecks.Controls.Add(Me.chkProblemResolution)
        Me.pnlChecks.Controls.Add(Me.chkDepartment)
        Me.pnlChecks.Controls.Add(Me.chkLocation)
        Me.pnlChecks.Controls.Add(Me.chkRequester)
        Me.pnlChecks.Controls.Add(Me.chkTechnician)
        Me.pnlChecks.Controls.Add(Me.chkSummary)
        Me.pnlChecks.Controls.Add(Me.chkDateCompleted)
        Me.pnlChecks.Controls.Add(Me.chkProblemDescription)
        Me.pnlChecks.Controls.Add(Me.chkDateAssigned)
        Me.pnlChecks.Location = New System.Drawing.Point(30, 70)
        Me.pnlChecks.Name = "pnlChecks"
        Me.pnlChecks.Size = New System.Drawing.Size(270, 91)
        Me.pnlChecks.TabIndex = 3
        '
        'chkPriority
        '
        Me.chkPriority.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPriority.Location = New System.Drawing.Point(9, 256)
        Me.chkPriority.Name = "chkPriority"
        Me.chkPriority.Size = New System.Drawing.Size(240, 20)
        Me.chkPriority.TabIndex = 16
        Me.chkPriority.Text = "May edit priority"
        '
        'chkStatus
        '
        Me.chkStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkStatus.Location = New System.Drawing.Point(9, 235)
        Me.chkStatus.Name = "chkStatus"
        Me.chkStatus.Size = New System.Drawing.Size(240, 20)
        Me.chkStatus.TabIndex = 15
        Me.chkStatus.Text = "May edit status"
        '
        'chkCharge
        '
        Me.chkCharge.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCharge.Location = New System.Drawing.Point(9, 214)
        Me.chkCharge.Name = "chkCharge"
        Me.chkCharge.Size = New System.Drawing.Size(240, 20)
        Me.chkCharge.TabIndex = 14
        Me.chkCharge.Text = "May edit charge"
        '
        'chkHours
        '
        Me.chkHours.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkHours.Location = New System.Drawing.Point(9, 193)
        Me.chkHours.Name = "chkHours"
        Me.chkHours.Size = New System.Drawing.Size(240, 20)
        Me.chkHours.TabIndex = 13
        Me.chkHours.Text = "May edit hours"
        '
        'chkProblemResolution
        '
        Me.chkProblemResolution.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkProblemResolution.Location = New System.Drawing.Point(9, 130)
        Me.chkProblemResolution.Name = "chkProblemResolution"
        Me.chkProblemResolution.Size = New System.Drawing.Size(240, 20)
        Me.chkProblemResolution.TabIndex = 10
        Me.chkProblemResolution.Text = "May edit problem resolution"
        '
        'chkDepartment
        '
        Me.chkDepartment.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDepartment.Location = New System.Drawing.Point(9, 25)
        Me.chkDepartment.Name = "chkDepartment"
        Me.chkDepartment.Size = New System.Drawing.Size(240, 20)
        Me.chkDepartment.TabIndex = 5
        Me.chkDepartment.Text = "May edit department"
        '
        'chkLocation
        '
        Me.chkLocation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLocation.Location = New System.Drawing.Point(9, 46)
        Me.chkLocation.Name = "chkLocation"
        Me.chkLocation.Size = New System.Drawing.Size(240, 20)
        Me.chkLocation.TabIndex = 6
        Me.chkLocation.Text = "May edit location"
        '
        'chkRequester
        '
        Me.chkRequester.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRequester.Location = New System.Drawing.Point(9, 4)
        Me.chkRequester.Name = "chkRequester"
        Me.chkRequester.Size = New System.Drawing.Size(240, 20)
        Me.chkRequester.TabIndex = 4
        Me.chkRequester.Text = "May edit requester"
        '
        'chkTechnician
        '
        Me.chkTechnician.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTechnician.Location = New System.Drawing.Point(9, 67)
        Me.chkTechnician.Name = "chkTechnician"
        Me.chkTechnician.Size = New System.Drawing.Size(240, 20)
        Me.chkTechnician.TabIndex = 7
        Me.chkTechnician.Text = "May edit technician"
        '
        'chkSummary
        '
        Me.chkSummary.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSummary.Location = New System.Drawing.Point(9, 88)
        Me.chkSummary.Name = "chkSummary"
        Me.chkSummary.Size = New System.Drawing.Size(240, 20)
        Me.chkSummary.TabIndex = 8
        Me.chkSummary.Text = "May edit summary"
        '
        'chkDateCompleted
        '
        Me.chkDateCompleted.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDateCompleted.Location = New System.Drawing.Point(9, 172)
        Me.chkDateCompleted.Name = "chkDateCompleted"
        Me.chkDateCompleted.Size = New System.Drawing.Size(240, 20)
        Me.chkDateCompleted.TabIndex = 12
        Me.chkDateCompleted.Text = "May edit date completed"
        '
        'chkProblemDescription
        '
        Me.chkProblemDescription.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkProblemDescription.Location = New System.Drawing.Point(9, 109)
        Me.chkProblemDescription.Name = "chkProblemDescription"
        Me.chkProblemDescription.Size = New System.Drawing.Size(240, 20)
        Me.chkProblemDescription.TabIndex = 9
        Me.chkProblemDescription.Text = "May edit problem description"
        '
        'chkDateAssigned
        '
        Me.chkDateAssigned.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDateAssigned.Location = New System.Drawing.Point(9, 151)
        Me.chkDateAssigned.Name = "chkDateAssigned"
        Me.chkDateAssigned.Size = New System.Drawing.Size(240, 20)
        Me.chkDateAssigned.TabIndex = 11
        Me.chkDateAssigned.Text = "May edit date assigned"
        '
        'chkUserModifyDirectory
        '
        Me.chkUserModifyDirectory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUserModifyDirectory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUserModifyDirectory.Location = New System.Drawing.Point(11, 192)
        Me.chkUserModifyDirectory.Name = "chkUserModifyDirectory"
        Me.chkUserModifyDirectory.Size = New System.Drawing.Size(294, 29)
        Me.chkUserModifyDirectory.TabIndex = 5
        Me.chkUserModifyDirectory.Text = "User may cut, copy, paste, or transfer work orders into other folders."
        '
        'chkUserDeleteWorkOrders
        '
        Me.chkUserDeleteWorkOrders.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUserDeleteWorkOrders.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUserDeleteWorkOrders.Location = New System.Drawing.Point(11, 163)
        Me.chkUserDeleteWorkOrders.Name = "chkUserDeleteWorkOrders"
        Me.chkUserDeleteWorkOrders.Size = New System.Drawing.Size(264, 29)
        Me.chkUserDeleteWorkOrders.TabIndex = 4
        Me.chkUserDeleteWorkOrders.Text = "User may delete Work Orders"
        '
        'chkUserModifyWorkOrders
        '
        Me.chkUserModifyWorkOrders.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUserModifyWorkOrders.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUserModifyWorkOrders.Location = New System.Drawing.Point(11, 41)
        Me.chkUserModifyWorkOrders.Name = "chkUserModifyWorkOrders"
        Me.chkUserModifyWorkOrders.Size = New System.Drawing.Size(264, 24)
        Me.chkUserModifyWorkOrders.TabIndex = 1
        Me.chkUserModifyWorkOrders.Text = "User may edit Work Orders"
        '
        'chkApprove
        '
        Me.chkApprove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkApprove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkApprove.Location = New System.Drawing.Point(11, 222)
        Me.chkApprove.Name = "chkApprove"
        Me.chkApprove.Size = New System.Drawing.Size(264, 29)
        Me.chkApprove.TabIndex = 7
        Me.chkApprove.Text = "User may approve/disapprove of Work Orders"
        '
        'tbUserPermissions
        '
        Me.tbUserPermissions.Controls.Add(Me.GroupBox3)
        Me.tbUserPermissions.ImageIndex = 31
        Me.tbUserPermissions.Location = New System.Drawing.Point(4, 22)
        Me.tbUserPermissions.Name = "tbUserPermissions"
        Me.tbUserPermissions.Size = New System.Drawing.Size(365, 270)
        Me.tbUserPermissions.TabIndex = 2
        Me.tbUserPermissions.Text = "User Permissions"
        Me.tbUserPermissions.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.chkUserAccessOtherAccounts)
        Me.GroupBox3.Controls.Add(Me.chkUsersListUserContents)
        Me.GroupBox3.Controls.Add(Me.chkUserModifySelf)
        Me.GroupBox3.Controls.Add(Me.chkUserDeleteUsers)
        Me.GroupBox3.Controls.Add(Me.chkUserModifyUsers)
        Me.GroupBox3.Controls.Add(Me.chkUserAddUsers)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(353, 257)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "User Permissions"
        '
        'chkUserAccessOtherAccounts
        '
        Me.chkUserAccessOtherAccounts.Enabled = False
        Me.chkUserAccessOtherAccounts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUserAccessOtherAccounts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUserAccessOtherAccounts.Location = New System.Drawing.Point(30, 43)
        Me.chkUserAccessOtherAccounts.Name = "chkUserAccessOtherAccounts"
        Me.chkUserAccessOtherAccounts.Size = New System.Drawing.Size(307, 28)
        Me.chkUserAccessOtherAccounts.TabIndex = 12
        Me.chkUserAccessOtherAccounts.Text = "User may view other users' accounts, their job history, as well as their notes"
        '
        'chkUsersListUserContents
        '
        Me.chkUsersListUserContents.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUsersListUserContents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUsersListUserContents.Location = New System.Drawing.Point(11, 14)
        Me.chkUsersListUserContents.Name = "chkUsersListUserContents"
        Me.chkUsersListUserContents.Size = New System.Drawing.Size(310, 28)
        Me.chkUsersListUserContents.TabIndex = 11
        Me.chkUsersListUserContents.Text = "User may list the contents of the ""\Users"" folder"
        '
        'chkUserModifySelf
        '
        Me.chkUserModifySelf.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUserModifySelf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUserModifySelf.Location = New System.Drawing.Point(11, 163)
        Me.chkUserModifySelf.Name = "chkUserModifySelf"
        Me.chkUserModifySelf.Size = New System.Drawing.Size(310, 28)
        Me.chkUserModifySelf.TabIndex = 8
        Me.chkUserModifySelf.Text = "User may modify his/her user information, which may include password"
        '
        'chkUserDeleteUsers
        '
        Me.chkUserDeleteUsers.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUserDeleteUsers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUserDeleteUsers.Location = New System.Drawing.Point(11, 133)
        Me.chkUserDeleteUsers.Name = "chkUserDeleteUsers"
        Me.chkUserDeleteUsers.Size = New System.Drawing.Size(310, 28)
        Me.chkUserDeleteUsers.TabIndex = 7
        Me.chkUserDeleteUsers.Text = "User may delete other user accounts"
        '
        'chkUserModifyUsers
        '
        Me.chkUserModifyUsers.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUserModifyUsers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUserModifyUsers.Location = New System.Drawing.Point(11, 103)
        Me.chkUserModifyUsers.Name = "chkUserModifyUsers"
        Me.chkUserModifyUsers.Size = New System.Drawing.Size(310, 28)
        Me.chkUserModifyUsers.TabIndex = 6
        Me.chkUserModifyUsers.Text = "User may modify other user accounts, which inludes passwords"
        '
        'chkUserAddUsers
        '
        Me.chkUserAddUsers.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUserAddUsers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUserAddUsers.Location = New System.Drawing.Point(11, 73)
        Me.chkUserAddUsers.Name = "chkUserAddUsers"
        Me.chkUserAddUsers.Size = New System.Drawing.Size(310, 28)
        Me.chkUserAddUsers.TabIndex = 5
        Me.chkUserAddUsers.Text = "User may add other users"
        '
        'chkAll
        '
        Me.chkAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAll.Location = New System.Drawing.Point(12, 354)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.TabIndex = 12
        Me.chkAll.Text = "Check All"
        '
        'frmRestrictionsApply
        '
        Me.AcceptButton = Me.btnChange
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(385, 387)
        Me.Controls.Add(Me.chkAll)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbMain)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnChange)
        Me.Controls.Add(Me.lblStat)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRestrictionsApply"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Change Permissions and Restrictions"
        Me.tbMain.ResumeLayout(False)
        Me.tbGeneralPermissions.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.tbWorkOrdePermissions.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.pnlChecks.ResumeLayout(False)
        Me.tbUserPermissions.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
