' Holds the connection settings dialog, which edits the host, the two ports and the proxy details
' kept in ModSettings. The constructor picks the compact or expanded layout from EnableProxy, and
' Load fills the controls from the saved settings. Each edit to the host or port boxes runs
' DetermineOK to enable or disable OK. The OK click validates the values again, writes them back
' and calls SaveSettings before closing. Cancel closes without saving anything.
Imports FenraNor.ColorScheme
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Forms
Imports FenraNor.DataTrack.Settings

Public Class frmConnectionSettings

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

		Select Case EnableProxy
			Case False
				Me.Height = 180
				btnAdvanced.Text = "&Advanced >>"
				pnlAdvanced.Visible = False
			Case True
				Me.Height = 355
				btnAdvanced.Text = "<< &Standard"
				pnlAdvanced.Visible = True
		End Select

		SetIcon(Me)
		dtFunctions.SetFormLocation(Me)

	End Sub

	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		Me.Close()
	End Sub

	Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

		' Guards against a click arriving while DetermineOK has left the button disabled.
		If btnOK.Enabled Then

			Cursor.Current = Cursors.WaitCursor

			' The same checks as DetermineOK, and the ports from 1 to 65535. On failure the dialog stays open.
			If txtHost.Text.Trim.Length > 0 And IsNumeric(txtPort.Text) And IsNumeric(txtAuxPort.Text) AndAlso CDbl(txtPort.Text) >= 1 AndAlso CDbl(txtPort.Text) <= 65535 AndAlso CDbl(txtAuxPort.Text) >= 1 AndAlso CDbl(txtAuxPort.Text) <= 65535 Then
				ModSettings.Host = txtHost.Text
				' IndexOf returning -1 means the host is new, so the history gains no exact
				' duplicates.
				If ModSettings.HostHistory.IndexOf(txtHost.Text) = -1 Then
					ModSettings.HostHistory.Add(txtHost.Text)
				End If
				' The range check uses CDbl, so "1.5" passes and CInt then rounds it to 2.
				ModSettings.Port = CInt(txtPort.Text)
				ModSettings.AuxPort = CInt(txtAuxPort.Text)

				ModSettings.ProxySettings.Proxy_Address = txtProxyAddress.Text
				ModSettings.ProxySettings.Proxy_Password = Encryption.Encrypt(txtProxyPassword.Text, "YOUR_ENCRYPTION_KEY")
				' A non-numeric proxy port leaves the previously stored port unchanged.
				If IsNumeric(txtProxyPort.Text) Then ModSettings.ProxySettings.Proxy_Port = CInt(txtProxyPort.Text)
				ModSettings.ProxySettings.Proxy_Username = Encryption.Encrypt(txtProxyUsername.Text, "YOUR_ENCRYPTION_KEY")

				ModSettings.EnableProxy = chkProxy.Checked()

				ModSettings.SaveSettings()

				Me.Close()
			End If

			' The cursor resets here even after Close, and also when validation fails and the
			' dialog stays open.
			Cursor.Current = Cursors.Default

		End If
	End Sub

	Private Sub frmSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

		PaintForm()

		Dim hostEntry As String
		For Each hostEntry In HostHistory
			Me.txtHost.Items.Add(hostEntry)
		Next
		Me.txtHost.Text = Host
		' An empty saved host falls back to a default name, which then fires TextChanged and
		' re-evaluates OK.
		If Host = "" Then Me.txtHost.Text = "dataserver.example"
		Me.txtPort.Text = Port
		Me.txtAuxPort.Text = AuxPort

		Me.chkProxy.Checked = EnableProxy
		Me.txtProxyAddress.Text = ModSettings.ProxySettings.Proxy_Address
		Me.txtProxyPassword.Text = Encryption.Decrypt(ModSettings.ProxySettings.Proxy_Password, "YOUR_ENCRYPTION_KEY")
		Me.txtProxyPort.Text = ModSettings.ProxySettings.Proxy_Port
		Me.txtProxyUsername.Text = Encryption.Decrypt(ModSettings.ProxySettings.Proxy_Username, "YOUR_ENCRYPTION_KEY")

	End Sub

	Public Sub PaintForm()

		Me.BackColor = modColorScheme.Color_BackColor()
		Me.pnlSide.BackColor = modColorScheme.Color_SubColor()
		Me.CtrlVerticalSeparator1.BackColor = modColorScheme.Color_SubColor()

	End Sub

	''' <summary>
	''' Checks only that the host is non-blank and both ports are numeric. For example, port "70000"
	''' enables OK, but the click then rejects it.
	''' </summary>
	Public Sub DetermineOK()

		Select Case txtHost.Text.Trim.Length > 0
			Case True
				If IsNumeric(txtPort.Text) And IsNumeric(txtAuxPort.Text) Then
					btnOK.Enabled = True
				Else
					btnOK.Enabled = False
				End If
			Case False
				btnOK.Enabled = False
		End Select

	End Sub

	Private Sub frmSettings_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

	End Sub

	''' <summary>
	''' Colors are reapplied on every paint, so scheme changes show without reopening the dialog.
	''' </summary>
	Private Sub frmConnectionSettings_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
		PaintForm()
	End Sub

	Private Sub txtHost_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHost.TextChanged
		DetermineOK()
	End Sub

	Private Sub txtPort_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPort.TextChanged
		DetermineOK()
	End Sub

	Private Sub txtAuxPort_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAuxPort.TextChanged
		DetermineOK()
	End Sub

	Private Sub chkProxy_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProxy.CheckedChanged

		' The proxy fields are editable only while the proxy box is checked, yet their values are
		' saved either way.
		txtProxyAddress.Enabled = chkProxy.Checked()
		txtProxyPassword.Enabled = chkProxy.Checked()
		txtProxyPort.Enabled = chkProxy.Checked()
		txtProxyUsername.Enabled = chkProxy.Checked()

	End Sub

	Private Sub btnAdvanced_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdvanced.Click

		' The caption doubles as the panel state, so any other caption text matches neither case
		' and nothing changes.
		Select Case btnAdvanced.Text

			Case "&Advanced >>"

				Me.Height = 355
				Me.btnAdvanced.Text = "<< &Standard"
				Me.pnlAdvanced.Visible = True

			Case "<< &Standard"

				Me.Height = 180
				Me.btnAdvanced.Text = "&Advanced >>"
				Me.pnlAdvanced.Visible = False

		End Select

		pnlSide.Refresh()
		' Lets the resize and side panel refresh show before the handler returns.
		Application.DoEvents()

	End Sub

End Class
