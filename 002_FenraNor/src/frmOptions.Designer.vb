<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents General As System.Windows.Forms.GroupBox
    Friend WithEvents chkStartServer As System.Windows.Forms.CheckBox
    Friend WithEvents tbGeneral As System.Windows.Forms.TabPage
    Friend WithEvents chkMinimizeToTray As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtConnectionPort As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnAdvanced As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbIdentification As System.Windows.Forms.TabPage
    Friend WithEvents chkStartupSecurity As System.Windows.Forms.CheckBox
    Friend WithEvents btnSetPassword As System.Windows.Forms.Button
    Friend WithEvents chkLockServer As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnConfigOther As System.Windows.Forms.Button
    Friend WithEvents tbMain As System.Windows.Forms.TabControl
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lstStates As System.Windows.Forms.ComboBox
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtZipCode As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtStreet2 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtStreet1 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnBackup As System.Windows.Forms.Button
    Friend WithEvents btnRestore As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents chkShowWorkOrderResolution As System.Windows.Forms.CheckBox
    Friend WithEvents chkChangeContactInformation As System.Windows.Forms.CheckBox
    Friend WithEvents chkChangePassword As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnCompletionBrowse As System.Windows.Forms.Button
    Friend WithEvents txtCompletionPath As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btnConfigProfiles As System.Windows.Forms.Button
    Friend WithEvents lstUserType As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents chkImportSettings As System.Windows.Forms.CheckBox
    Friend WithEvents pnlEnable As System.Windows.Forms.Panel
    Friend WithEvents chkEnableDefaultCompletionFolder As System.Windows.Forms.CheckBox
    Friend WithEvents tbBackupRestore As System.Windows.Forms.TabPage
    Friend WithEvents tbClientConfig As System.Windows.Forms.TabPage
    Friend WithEvents chkEnableDefaultClientNotification As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkTipOfTheDay As System.Windows.Forms.CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOptions))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnApply = New System.Windows.Forms.Button
        Me.General = New System.Windows.Forms.GroupBox
        Me.chkTipOfTheDay = New System.Windows.Forms.CheckBox
        Me.chkStartServer = New System.Windows.Forms.CheckBox
        Me.chkMinimizeToTray = New System.Windows.Forms.CheckBox
        Me.tbMain = New System.Windows.Forms.TabControl
        Me.tbGeneral = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkLockServer = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnSetPassword = New System.Windows.Forms.Button
        Me.chkStartupSecurity = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnAdvanced = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtConnectionPort = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnConfigOther = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.tbIdentification = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lstStates = New System.Windows.Forms.ComboBox
        Me.txtCountry = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtZipCode = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtStreet2 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtStreet1 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbClientConfig = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.pnlEnable = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.chkEnableDefaultClientNotification = New System.Windows.Forms.CheckBox
        Me.btnConfigProfiles = New System.Windows.Forms.Button
        Me.lstUserType = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.btnCompletionBrowse = New System.Windows.Forms.Button
        Me.txtCompletionPath = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.chkEnableDefaultCompletionFolder = New System.Windows.Forms.CheckBox
        Me.chkImportSettings = New System.Windows.Forms.CheckBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.chkShowWorkOrderResolution = New System.Windows.Forms.CheckBox
        Me.chkChangeContactInformation = New System.Windows.Forms.CheckBox
        Me.chkChangePassword = New System.Windows.Forms.CheckBox
        Me.tbBackupRestore = New System.Windows.Forms.TabPage
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.btnRestore = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.btnBackup = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.General.SuspendLayout()
        Me.tbMain.SuspendLayout()
        Me.tbGeneral.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.tbIdentification.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.tbClientConfig.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.pnlEnable.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.tbBackupRestore.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(151, 429)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(232, 429)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "&Cancel"
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Location = New System.Drawing.Point(313, 429)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.TabIndex = 4
        Me.btnApply.Text = "&Apply"
        '
        'General
        '
        Me.General.Controls.Add(Me.chkTipOfTheDay)
        Me.General.Controls.Add(Me.chkStartServer)
        Me.General.Controls.Add(Me.chkMinimizeToTray)
        Me.General.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.General.Location = New System.Drawing.Point(6, 5)
        Me.General.Name = "General"
        Me.General.Size = New System.Drawing.Size(362, 93)
        Me.General.TabIndex = 7
        Me.General.TabStop = False
        Me.General.Text = "Server"
        '
        'chkTipOfTheDay
        '
        Me.chkTipOfTheDay.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTipOfTheDay.Location = New System.Drawing.Point(12, 62)
        Me.chkTipOfTheDay.Name = "chkTipOfTheDay"
        Me.chkTipOfTheDay.Size = New System.Drawing.Size(340, 22)
        Me.chkTipOfTheDay.TabIndex = 2
        Me.chkTipOfTheDay.Text = "Show Tip of the Day at startup."
        '
        'chkStartServer
        '
        Me.chkStartServer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkStartServer.Location = New System.Drawing.Point(12, 40)
        Me.chkStartServer.Name = "chkStartServer"
        Me.chkStartServer.Size = New System.Drawing.Size(340, 22)
        Me.chkStartServer.TabIndex = 1
        Me.chkStartServer.Text = "Start the server when the application starts."
        '
        'chkMinimizeToTray
        '
        Me.chkMinimizeToTray.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMinimizeToTray.Location = New System.Drawing.Point(12, 18)
        Me.chkMinimizeToTray.Name = "chkMinimizeToTray"
        Me.chkMinimizeToTray.Size = New System.Drawing.Size(340, 22)
        Me.chkMinimizeToTray.TabIndex = 0
        Me.chkMinimizeToTray.Text = "Minimize to system tray upon application start up."
        '
        'tbMain
        '
        Me.tbMain.Controls.Add(Me.tbGeneral)
        Me.tbMain.Controls.Add(Me.tbIdentification)
        Me.tbMain.Controls.Add(Me.tbClientConfig)
        Me.tbMain.Controls.Add(Me.tbBackupRestore)
        Me.tbMain.Location = New System.Drawing.Point(6, 6)
        Me.tbMain.Name = "tbMain"
        Me.tbMain.SelectedIndex = 0
        Me.tbMain.Size = New System.Drawing.Size(382, 415)
        Me.tbMain.TabIndex = 8
        '
        'tbGeneral
        '
        Me.tbGeneral.Controls.Add(Me.GroupBox2)
        Me.tbGeneral.Controls.Add(Me.GroupBox1)
        Me.tbGeneral.Controls.Add(Me.General)
        Me.tbGeneral.Controls.Add(Me.GroupBox4)
        Me.tbGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tbGeneral.Name = "tbGeneral"
        Me.tbGeneral.Size = New System.Drawing.Size(374, 389)
        Me.tbGeneral.TabIndex = 0
        Me.tbGeneral.Text = "General"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkLockServer)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.btnSetPassword)
        Me.GroupBox2.Controls.Add(Me.chkStartupSecurity)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(6, 198)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(362, 103)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Security"
        '
        'chkLockServer
        '
        Me.chkLockServer.Enabled = False
        Me.chkLockServer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLockServer.Location = New System.Drawing.Point(12, 41)
        Me.chkLockServer.Name = "chkLockServer"
        Me.chkLockServer.Size = New System.Drawing.Size(204, 28)
        Me.chkLockServer.TabIndex = 9
        Me.chkLockServer.Text = "Lock the server when minimized to tray"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(248, 33)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "To set the startup password, click Set Password."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSetPassword
        '
        Me.btnSetPassword.Enabled = False
        Me.btnSetPassword.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSetPassword.Location = New System.Drawing.Point(261, 68)
        Me.btnSetPassword.Name = "btnSetPassword"
        Me.btnSetPassword.Size = New System.Drawing.Size(90, 23)
        Me.btnSetPassword.TabIndex = 6
        Me.btnSetPassword.Text = "&Set Password"
        '
        'chkStartupSecurity
        '
        Me.chkStartupSecurity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkStartupSecurity.Location = New System.Drawing.Point(12, 18)
        Me.chkStartupSecurity.Name = "chkStartupSecurity"
        Me.chkStartupSecurity.Size = New System.Drawing.Size(174, 24)
        Me.chkStartupSecurity.TabIndex = 0
        Me.chkStartupSecurity.Text = "Enable Startup Security"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnAdvanced)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtConnectionPort)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(6, 100)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(362, 95)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Connection Settings"
        '
        'btnAdvanced
        '
        Me.btnAdvanced.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdvanced.Location = New System.Drawing.Point(261, 60)
        Me.btnAdvanced.Name = "btnAdvanced"
        Me.btnAdvanced.Size = New System.Drawing.Size(90, 23)
        Me.btnAdvanced.TabIndex = 5
        Me.btnAdvanced.Text = "A&dvanced"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(221, 33)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "For advanced server configuration settings, click Advanced."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtConnectionPort
        '
        Me.txtConnectionPort.Location = New System.Drawing.Point(250, 23)
        Me.txtConnectionPort.Name = "txtConnectionPort"
        Me.txtConnectionPort.Size = New System.Drawing.Size(101, 20)
        Me.txtConnectionPort.TabIndex = 1
        Me.txtConnectionPort.Text = "1988"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(226, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Specify a default TCP/IP connection &port:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnConfigOther)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Location = New System.Drawing.Point(6, 303)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(362, 78)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Other"
        '
        'btnConfigOther
        '
        Me.btnConfigOther.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnConfigOther.Location = New System.Drawing.Point(261, 43)
        Me.btnConfigOther.Name = "btnConfigOther"
        Me.btnConfigOther.Size = New System.Drawing.Size(90, 23)
        Me.btnConfigOther.TabIndex = 13
        Me.btnConfigOther.Text = "&Configure"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(343, 36)
        Me.Label6.TabIndex = 12
        Me.Label6.Tag = ""
        Me.Label6.Text = "To configure other settings, such as Recycle Bin, Shadow Copy, and Archive option" & _
            "s, click Configure."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbIdentification
        '
        Me.tbIdentification.Controls.Add(Me.GroupBox6)
        Me.tbIdentification.Controls.Add(Me.GroupBox3)
        Me.tbIdentification.Location = New System.Drawing.Point(4, 22)
        Me.tbIdentification.Name = "tbIdentification"
        Me.tbIdentification.Size = New System.Drawing.Size(374, 389)
        Me.tbIdentification.TabIndex = 1
        Me.tbIdentification.Text = "Identification"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.lstStates)
        Me.GroupBox6.Controls.Add(Me.txtCountry)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.txtZipCode)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.txtStreet2)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.txtStreet1)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.txtCity)
        Me.GroupBox6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox6.Location = New System.Drawing.Point(6, 180)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(362, 201)
        Me.GroupBox6.TabIndex = 351
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Server Address Information"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(12, 109)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(73, 19)
        Me.Label14.TabIndex = 340
        Me.Label14.Text = "State:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(12, 140)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 19)
        Me.Label10.TabIndex = 341
        Me.Label10.Text = "Zip Code:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstStates
        '
        Me.lstStates.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstStates.Items.AddRange(New Object() {"", "Alabama", "Alaska", "Arizona", "Arkansas", "California", "Colorado", "Connecticut", "Delaware", "Florida", "Georgia", "Hawaii", "Idaho", "Illinois", "Indiana", "Iowa", "Kansas", "Kentucky ", "Louisiana ", "Maine", "Maryland", "Massachusetts", "Michigan", "Minnesota", "Mississippi", "Missouri", "Montana", "Nebraska", "Nevada", "New Hampshire", "New Jersey", "New Mexico", "New York", "North Carolina", "North Dakota", "Ohio", "Oklahoma ", "Oregon", "Pennsylvania", "Rhode Island", "South Carolina", "South Dakota", "Tennessee", "Texas", "Utah", "Vermont", "Virginia", "Washington", "West Virginia", "Wisconsin", "Wyoming"})
        Me.lstStates.Location = New System.Drawing.Point(107, 108)
        Me.lstStates.MaxDropDownItems = 100
        Me.lstStates.Name = "lstStates"
        Me.lstStates.Size = New System.Drawing.Size(245, 21)
        Me.lstStates.TabIndex = 9
        '
        'txtCountry
        '
        Me.txtCountry.Location = New System.Drawing.Point(107, 169)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(245, 20)
        Me.txtCountry.TabIndex = 11
        Me.txtCountry.Text = "United States of America"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(12, 170)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(73, 19)
        Me.Label11.TabIndex = 343
        Me.Label11.Text = "Country:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtZipCode
        '
        Me.txtZipCode.Location = New System.Drawing.Point(107, 139)
        Me.txtZipCode.Name = "txtZipCode"
        Me.txtZipCode.Size = New System.Drawing.Size(245, 20)
        Me.txtZipCode.TabIndex = 10
        Me.txtZipCode.Text = ""
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(12, 79)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(73, 19)
        Me.Label15.TabIndex = 338
        Me.Label15.Text = "City:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtStreet2
        '
        Me.txtStreet2.Location = New System.Drawing.Point(107, 48)
        Me.txtStreet2.Name = "txtStreet2"
        Me.txtStreet2.Size = New System.Drawing.Size(245, 20)
        Me.txtStreet2.TabIndex = 7
        Me.txtStreet2.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(12, 49)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 19)
        Me.Label17.TabIndex = 336
        Me.Label17.Text = "Street 2:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtStreet1
        '
        Me.txtStreet1.Location = New System.Drawing.Point(107, 18)
        Me.txtStreet1.Name = "txtStreet1"
        Me.txtStreet1.Size = New System.Drawing.Size(245, 20)
        Me.txtStreet1.TabIndex = 6
        Me.txtStreet1.Text = ""
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(12, 19)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(73, 19)
        Me.Label18.TabIndex = 334
        Me.Label18.Text = "Street 1:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(107, 78)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(245, 20)
        Me.txtCity.TabIndex = 8
        Me.txtCity.Text = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.txtCompany)
        Me.GroupBox3.Controls.Add(Me.txtName)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.txtDescription)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(362, 171)
        Me.GroupBox3.TabIndex = 349
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Server Details"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 19)
        Me.Label3.TabIndex = 359
        Me.Label3.Text = "Server Name:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCompany
        '
        Me.txtCompany.Location = New System.Drawing.Point(107, 18)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(245, 20)
        Me.txtCompany.TabIndex = 0
        Me.txtCompany.Text = ""
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(107, 48)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(245, 20)
        Me.txtName.TabIndex = 1
        Me.txtName.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(12, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(92, 19)
        Me.Label16.TabIndex = 332
        Me.Label16.Text = "Company Name:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(107, 78)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(245, 81)
        Me.txtDescription.TabIndex = 2
        Me.txtDescription.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 16)
        Me.Label5.TabIndex = 163
        Me.Label5.Text = "Description:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbClientConfig
        '
        Me.tbClientConfig.Controls.Add(Me.GroupBox9)
        Me.tbClientConfig.Controls.Add(Me.GroupBox8)
        Me.tbClientConfig.Location = New System.Drawing.Point(4, 22)
        Me.tbClientConfig.Name = "tbClientConfig"
        Me.tbClientConfig.Size = New System.Drawing.Size(374, 389)
        Me.tbClientConfig.TabIndex = 3
        Me.tbClientConfig.Text = "Client Configuration"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.pnlEnable)
        Me.GroupBox9.Controls.Add(Me.chkImportSettings)
        Me.GroupBox9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox9.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(362, 257)
        Me.GroupBox9.TabIndex = 350
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "DataTrack Desktop Client"
        '
        'pnlEnable
        '
        Me.pnlEnable.Controls.Add(Me.Label9)
        Me.pnlEnable.Controls.Add(Me.chkEnableDefaultClientNotification)
        Me.pnlEnable.Controls.Add(Me.btnConfigProfiles)
        Me.pnlEnable.Controls.Add(Me.lstUserType)
        Me.pnlEnable.Controls.Add(Me.Label20)
        Me.pnlEnable.Controls.Add(Me.Label21)
        Me.pnlEnable.Controls.Add(Me.Label13)
        Me.pnlEnable.Controls.Add(Me.btnCompletionBrowse)
        Me.pnlEnable.Controls.Add(Me.txtCompletionPath)
        Me.pnlEnable.Controls.Add(Me.Label19)
        Me.pnlEnable.Controls.Add(Me.chkEnableDefaultCompletionFolder)
        Me.pnlEnable.Enabled = False
        Me.pnlEnable.Location = New System.Drawing.Point(3, 46)
        Me.pnlEnable.Name = "pnlEnable"
        Me.pnlEnable.Size = New System.Drawing.Size(357, 207)
        Me.pnlEnable.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(7, 175)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(344, 26)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Check this option to have connected clients automatically be notified of when othe" & _
            "r clients connect."
        '
        'chkEnableDefaultClientNotification
        '
        Me.chkEnableDefaultClientNotification.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnableDefaultClientNotification.Location = New System.Drawing.Point(9, 151)
        Me.chkEnableDefaultClientNotification.Name = "chkEnableDefaultClientNotification"
        Me.chkEnableDefaultClientNotification.Size = New System.Drawing.Size(296, 24)
        Me.chkEnableDefaultClientNotification.TabIndex = 21
        Me.chkEnableDefaultClientNotification.Text = "Enable Client Notification"
        '
        'btnConfigProfiles
        '
        Me.btnConfigProfiles.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnConfigProfiles.Location = New System.Drawing.Point(258, 124)
        Me.btnConfigProfiles.Name = "btnConfigProfiles"
        Me.btnConfigProfiles.Size = New System.Drawing.Size(90, 23)
        Me.btnConfigProfiles.TabIndex = 20
        Me.btnConfigProfiles.Text = "Con&figure"
        '
        'lstUserType
        '
        Me.lstUserType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstUserType.Items.AddRange(New Object() {"Staff Members", "Administrators", "Technicians"})
        Me.lstUserType.Location = New System.Drawing.Point(50, 125)
        Me.lstUserType.Name = "lstUserType"
        Me.lstUserType.Size = New System.Drawing.Size(202, 21)
        Me.lstUserType.TabIndex = 19
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(9, 127)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(39, 17)
        Me.Label20.TabIndex = 18
        Me.Label20.Text = "Type:"
        '
        'Label21
        '
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label21.Location = New System.Drawing.Point(9, 91)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(344, 29)
        Me.Label21.TabIndex = 17
        Me.Label21.Text = "When creating a new user, the security restrictions can be automatically filled in" & _
            ", according to the type of user.  (Applies to clients)"
        '
        'Label13
        '
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label13.Location = New System.Drawing.Point(9, 29)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(342, 30)
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "The Default Completion folder is the folder in which work orders are placed when t" & _
            "hey have been completed."
        '
        'btnCompletionBrowse
        '
        Me.btnCompletionBrowse.Enabled = False
        Me.btnCompletionBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCompletionBrowse.Location = New System.Drawing.Point(258, 61)
        Me.btnCompletionBrowse.Name = "btnCompletionBrowse"
        Me.btnCompletionBrowse.Size = New System.Drawing.Size(90, 23)
        Me.btnCompletionBrowse.TabIndex = 14
        Me.btnCompletionBrowse.Text = "&Browse"
        '
        'txtCompletionPath
        '
        Me.txtCompletionPath.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompletionPath.Location = New System.Drawing.Point(50, 62)
        Me.txtCompletionPath.Name = "txtCompletionPath"
        Me.txtCompletionPath.ReadOnly = True
        Me.txtCompletionPath.Size = New System.Drawing.Size(202, 21)
        Me.txtCompletionPath.TabIndex = 13
        Me.txtCompletionPath.Text = "\Work Orders"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(9, 62)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(40, 20)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "Path:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkEnableDefaultCompletionFolder
        '
        Me.chkEnableDefaultCompletionFolder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnableDefaultCompletionFolder.Location = New System.Drawing.Point(9, 5)
        Me.chkEnableDefaultCompletionFolder.Name = "chkEnableDefaultCompletionFolder"
        Me.chkEnableDefaultCompletionFolder.Size = New System.Drawing.Size(296, 24)
        Me.chkEnableDefaultCompletionFolder.TabIndex = 10
        Me.chkEnableDefaultCompletionFolder.Text = "Enable Default Completion Folder"
        '
        'chkImportSettings
        '
        Me.chkImportSettings.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkImportSettings.Location = New System.Drawing.Point(12, 15)
        Me.chkImportSettings.Name = "chkImportSettings"
        Me.chkImportSettings.Size = New System.Drawing.Size(345, 31)
        Me.chkImportSettings.TabIndex = 0
        Me.chkImportSettings.Text = "When a client connects for the first time, have it automatically import the setti" & _
            "ngs below."
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label12)
        Me.GroupBox8.Controls.Add(Me.chkShowWorkOrderResolution)
        Me.GroupBox8.Controls.Add(Me.chkChangeContactInformation)
        Me.GroupBox8.Controls.Add(Me.chkChangePassword)
        Me.GroupBox8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox8.Location = New System.Drawing.Point(6, 266)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(362, 115)
        Me.GroupBox8.TabIndex = 352
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "DataTrack Web Client"
        '
        'Label12
        '
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label12.Location = New System.Drawing.Point(12, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(337, 19)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "The settings below pertain to the Web Client portion of this server."
        '
        'chkShowWorkOrderResolution
        '
        Me.chkShowWorkOrderResolution.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShowWorkOrderResolution.Location = New System.Drawing.Point(12, 83)
        Me.chkShowWorkOrderResolution.Name = "chkShowWorkOrderResolution"
        Me.chkShowWorkOrderResolution.Size = New System.Drawing.Size(296, 24)
        Me.chkShowWorkOrderResolution.TabIndex = 11
        Me.chkShowWorkOrderResolution.Text = "Show work order resolution on work order details."
        '
        'chkChangeContactInformation
        '
        Me.chkChangeContactInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkChangeContactInformation.Location = New System.Drawing.Point(12, 59)
        Me.chkChangeContactInformation.Name = "chkChangeContactInformation"
        Me.chkChangeContactInformation.Size = New System.Drawing.Size(296, 24)
        Me.chkChangeContactInformation.TabIndex = 10
        Me.chkChangeContactInformation.Text = "User may change his/her contact information."
        '
        'chkChangePassword
        '
        Me.chkChangePassword.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkChangePassword.Location = New System.Drawing.Point(12, 35)
        Me.chkChangePassword.Name = "chkChangePassword"
        Me.chkChangePassword.Size = New System.Drawing.Size(296, 24)
        Me.chkChangePassword.TabIndex = 9
        Me.chkChangePassword.Text = "User may change his/her password on the Web Client."
        '
        'tbBackupRestore
        '
        Me.tbBackupRestore.Controls.Add(Me.GroupBox7)
        Me.tbBackupRestore.Controls.Add(Me.GroupBox5)
        Me.tbBackupRestore.Location = New System.Drawing.Point(4, 22)
        Me.tbBackupRestore.Name = "tbBackupRestore"
        Me.tbBackupRestore.Size = New System.Drawing.Size(374, 389)
        Me.tbBackupRestore.TabIndex = 2
        Me.tbBackupRestore.Text = "Backup/Restore"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.btnRestore)
        Me.GroupBox7.Controls.Add(Me.Label8)
        Me.GroupBox7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox7.Location = New System.Drawing.Point(6, 113)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(362, 101)
        Me.GroupBox7.TabIndex = 351
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Restore"
        '
        'btnRestore
        '
        Me.btnRestore.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRestore.Location = New System.Drawing.Point(261, 62)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(90, 23)
        Me.btnRestore.TabIndex = 6
        Me.btnRestore.Text = "&Restore"
        '
        'Label8
        '
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(13, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(335, 45)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "To restore a backup from a backup file, click Restore.  You will have to specify " & _
            "the location of the backup, as well as other options."
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnBackup)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.PictureBox1)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox5.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(362, 106)
        Me.GroupBox5.TabIndex = 350
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Backup"
        '
        'btnBackup
        '
        Me.btnBackup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBackup.Location = New System.Drawing.Point(261, 69)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(90, 23)
        Me.btnBackup.TabIndex = 6
        Me.btnBackup.Text = "Bac&kup"
        '
        'Label7
        '
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(56, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(286, 45)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "To create a backup of the entire DataTrack File System, click Backup.  This will " & _
            "create a backup of all folders, work orders and users."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(13, 23)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'frmOptions
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(395, 461)
        Me.Controls.Add(Me.tbMain)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Options"
        Me.General.ResumeLayout(False)
        Me.tbMain.ResumeLayout(False)
        Me.tbGeneral.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.tbIdentification.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.tbClientConfig.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.pnlEnable.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.tbBackupRestore.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
