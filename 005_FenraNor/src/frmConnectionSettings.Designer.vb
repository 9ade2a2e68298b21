Partial Class frmConnectionSettings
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

	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents btnOK As System.Windows.Forms.Button
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents txtHost As System.Windows.Forms.ComboBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents txtPort As System.Windows.Forms.TextBox
	Friend WithEvents txtAuxPort As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents txtProxyAddress As System.Windows.Forms.TextBox
	Friend WithEvents txtProxyPort As System.Windows.Forms.TextBox
	Friend WithEvents txtProxyUsername As System.Windows.Forms.TextBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents txtProxyPassword As System.Windows.Forms.TextBox
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents chkProxy As System.Windows.Forms.CheckBox
	Friend WithEvents CtrlTextSeparator1 As ctrlTextSeparator
	Friend WithEvents CtrlTextSeparator2 As ctrlTextSeparator
	Friend WithEvents pnlSide As System.Windows.Forms.Panel
	Friend WithEvents CtrlVerticalSeparator1 As ctrlVerticalSeparator
	Friend WithEvents btnAdvanced As System.Windows.Forms.Button
	Friend WithEvents pnlAdvanced As System.Windows.Forms.Panel
	Friend WithEvents Label8 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.Label1 = New System.Windows.Forms.Label
		Me.btnOK = New System.Windows.Forms.Button
		Me.btnCancel = New System.Windows.Forms.Button
		Me.txtHost = New System.Windows.Forms.ComboBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.txtPort = New System.Windows.Forms.TextBox
		Me.txtAuxPort = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.txtProxyPassword = New System.Windows.Forms.TextBox
		Me.Label7 = New System.Windows.Forms.Label
		Me.txtProxyUsername = New System.Windows.Forms.TextBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.txtProxyPort = New System.Windows.Forms.TextBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.txtProxyAddress = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.chkProxy = New System.Windows.Forms.CheckBox
		Me.CtrlTextSeparator1 = New ctrlTextSeparator
		Me.CtrlTextSeparator2 = New ctrlTextSeparator
		Me.pnlSide = New System.Windows.Forms.Panel
		Me.btnAdvanced = New System.Windows.Forms.Button
		Me.CtrlVerticalSeparator1 = New ctrlVerticalSeparator
		Me.pnlAdvanced = New System.Windows.Forms.Panel
		Me.Label8 = New System.Windows.Forms.Label
		Me.pnlSide.SuspendLayout()
		Me.pnlAdvanced.SuspendLayout()
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(10, 82)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(74, 22)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Host or IP:"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'btnOK
		'
		Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnOK.Location = New System.Drawing.Point(11, 11)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(90, 23)
		Me.btnOK.TabIndex = 233
		Me.btnOK.Text = "&OK"
		'
		'btnCancel
		'
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnCancel.Location = New System.Drawing.Point(11, 40)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(90, 23)
		Me.btnCancel.TabIndex = 234
		Me.btnCancel.Text = "&Cancel"
		'
		'txtHost
		'
		Me.txtHost.Location = New System.Drawing.Point(91, 83)
		Me.txtHost.Name = "txtHost"
		Me.txtHost.Size = New System.Drawing.Size(242, 21)
		Me.txtHost.TabIndex = 237
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(10, 117)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(71, 22)
		Me.Label3.TabIndex = 238
		Me.Label3.Text = "Primary Port:"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtPort
		'
		Me.txtPort.Location = New System.Drawing.Point(91, 118)
		Me.txtPort.Name = "txtPort"
		Me.txtPort.Size = New System.Drawing.Size(74, 20)
		Me.txtPort.TabIndex = 239
		Me.txtPort.Text = "1988"
		Me.txtPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtAuxPort
		'
		Me.txtAuxPort.Location = New System.Drawing.Point(259, 118)
		Me.txtAuxPort.Name = "txtAuxPort"
		Me.txtAuxPort.Size = New System.Drawing.Size(74, 20)
		Me.txtAuxPort.TabIndex = 241
		Me.txtAuxPort.Text = "1989"
		Me.txtAuxPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(179, 117)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(76, 22)
		Me.Label4.TabIndex = 240
		Me.Label4.Text = "Auxiliary Port:"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtProxyPassword
		'
		Me.txtProxyPassword.Enabled = False
		Me.txtProxyPassword.Location = New System.Drawing.Point(91, 152)
		Me.txtProxyPassword.Name = "txtProxyPassword"
		Me.txtProxyPassword.PasswordChar = Microsoft.VisualBasic.ChrW(42)
		Me.txtProxyPassword.Size = New System.Drawing.Size(242, 20)
		Me.txtProxyPassword.TabIndex = 246
		Me.txtProxyPassword.Text = ""
		Me.txtProxyPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label7
		'
		Me.Label7.Location = New System.Drawing.Point(10, 151)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(71, 22)
		Me.Label7.TabIndex = 245
		Me.Label7.Text = "Password:"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtProxyUsername
		'
		Me.txtProxyUsername.Enabled = False
		Me.txtProxyUsername.Location = New System.Drawing.Point(91, 123)
		Me.txtProxyUsername.Name = "txtProxyUsername"
		Me.txtProxyUsername.Size = New System.Drawing.Size(242, 20)
		Me.txtProxyUsername.TabIndex = 244
		Me.txtProxyUsername.Text = ""
		Me.txtProxyUsername.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label6
		'
		Me.Label6.Location = New System.Drawing.Point(10, 122)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(71, 22)
		Me.Label6.TabIndex = 243
		Me.Label6.Text = "Username:"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtProxyPort
		'
		Me.txtProxyPort.Enabled = False
		Me.txtProxyPort.Location = New System.Drawing.Point(91, 94)
		Me.txtProxyPort.Name = "txtProxyPort"
		Me.txtProxyPort.Size = New System.Drawing.Size(242, 20)
		Me.txtProxyPort.TabIndex = 242
		Me.txtProxyPort.Text = ""
		Me.txtProxyPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label5
		'
		Me.Label5.Location = New System.Drawing.Point(10, 93)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(71, 22)
		Me.Label5.TabIndex = 241
		Me.Label5.Text = "Port:"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtProxyAddress
		'
		Me.txtProxyAddress.Enabled = False
		Me.txtProxyAddress.Location = New System.Drawing.Point(91, 65)
		Me.txtProxyAddress.Name = "txtProxyAddress"
		Me.txtProxyAddress.Size = New System.Drawing.Size(242, 20)
		Me.txtProxyAddress.TabIndex = 240
		Me.txtProxyAddress.Text = ""
		Me.txtProxyAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(10, 64)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(71, 22)
		Me.Label2.TabIndex = 239
		Me.Label2.Text = "Address:"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'chkProxy
		'
		Me.chkProxy.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.chkProxy.Location = New System.Drawing.Point(10, 33)
		Me.chkProxy.Name = "chkProxy"
		Me.chkProxy.Size = New System.Drawing.Size(319, 24)
		Me.chkProxy.TabIndex = 0
		Me.chkProxy.Text = "Establish connection via proxy"
		'
		'CtrlTextSeparator1
		'
		Me.CtrlTextSeparator1.Location = New System.Drawing.Point(10, 10)
		Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
		Me.CtrlTextSeparator1.SeparatorText = "Connection"
		Me.CtrlTextSeparator1.Size = New System.Drawing.Size(337, 16)
		Me.CtrlTextSeparator1.TabIndex = 247
		'
		'CtrlTextSeparator2
		'
		Me.CtrlTextSeparator2.Location = New System.Drawing.Point(10, 9)
		Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
		Me.CtrlTextSeparator2.SeparatorText = "Proxy Settings"
		Me.CtrlTextSeparator2.Size = New System.Drawing.Size(337, 16)
		Me.CtrlTextSeparator2.TabIndex = 248
		'
		'pnlSide
		'
		Me.pnlSide.BackColor = System.Drawing.Color.FromArgb(CType(235, Byte), CType(241, Byte), CType(254, Byte))
		Me.pnlSide.Controls.Add(Me.btnAdvanced)
		Me.pnlSide.Controls.Add(Me.CtrlVerticalSeparator1)
		Me.pnlSide.Controls.Add(Me.btnOK)
		Me.pnlSide.Controls.Add(Me.btnCancel)
		Me.pnlSide.Dock = System.Windows.Forms.DockStyle.Right
		Me.pnlSide.Location = New System.Drawing.Point(347, 0)
		Me.pnlSide.Name = "pnlSide"
		Me.pnlSide.Size = New System.Drawing.Size(112, 330)
		Me.pnlSide.TabIndex = 287
		'
		'btnAdvanced
		'
		Me.btnAdvanced.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnAdvanced.Location = New System.Drawing.Point(11, 74)
		Me.btnAdvanced.Name = "btnAdvanced"
		Me.btnAdvanced.Size = New System.Drawing.Size(90, 23)
		Me.btnAdvanced.TabIndex = 235
		Me.btnAdvanced.Text = "&Advanced >>"
		'
		'CtrlVerticalSeparator1
		'
		Me.CtrlVerticalSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.CtrlVerticalSeparator1.BackColor = System.Drawing.Color.FromArgb(CType(235, Byte), CType(241, Byte), CType(254, Byte))
		Me.CtrlVerticalSeparator1.Location = New System.Drawing.Point(-6, -4)
		Me.CtrlVerticalSeparator1.Name = "CtrlVerticalSeparator1"
		Me.CtrlVerticalSeparator1.Size = New System.Drawing.Size(16, 340)
		Me.CtrlVerticalSeparator1.TabIndex = 3
		'
		'pnlAdvanced
		'
		Me.pnlAdvanced.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.pnlAdvanced.Controls.Add(Me.txtProxyPassword)
		Me.pnlAdvanced.Controls.Add(Me.Label7)
		Me.pnlAdvanced.Controls.Add(Me.txtProxyUsername)
		Me.pnlAdvanced.Controls.Add(Me.Label6)
		Me.pnlAdvanced.Controls.Add(Me.txtProxyPort)
		Me.pnlAdvanced.Controls.Add(Me.Label5)
		Me.pnlAdvanced.Controls.Add(Me.txtProxyAddress)
		Me.pnlAdvanced.Controls.Add(Me.Label2)
		Me.pnlAdvanced.Controls.Add(Me.chkProxy)
		Me.pnlAdvanced.Controls.Add(Me.CtrlTextSeparator2)
		Me.pnlAdvanced.Location = New System.Drawing.Point(0, 141)
		Me.pnlAdvanced.Name = "pnlAdvanced"
		Me.pnlAdvanced.Size = New System.Drawing.Size(347, 180)
		Me.pnlAdvanced.TabIndex = 288
		Me.pnlAdvanced.Visible = False
		'
		'Label8
		'
		Me.Label8.Location = New System.Drawing.Point(10, 31)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(323, 44)
		Me.Label8.TabIndex = 289
		Me.Label8.Text = "Please specify the hostname or IP of the server to which you would like to connec" & _
		"t.  This host name may be on your network, or over the internet."
		'
		'frmConnectionSettings
		'
		Me.AcceptButton = Me.btnOK
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.btnCancel
		Me.ClientSize = New System.Drawing.Size(459, 330)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.pnlSide)
		Me.Controls.Add(Me.CtrlTextSeparator1)
		Me.Controls.Add(Me.txtAuxPort)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.txtHost)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.txtPort)
		Me.Controls.Add(Me.pnlAdvanced)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmConnectionSettings"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Connection Settings"
		Me.TopMost = True
		Me.pnlSide.ResumeLayout(False)
		Me.pnlAdvanced.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

End Class
