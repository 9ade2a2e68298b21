Imports FenraNor.DataTrack.Settings

''' <summary>
''' First start of the client: where the Server is (host, SOAP port, notification port) and how this
''' computer is named to it (ClientProperties). Finish saves the settings with SetupCompleted set.
''' </summary>
Public Class frmSetup
    Inherits System.Windows.Forms.Form

    Private txtHost As New TextBox, txtPort As New TextBox, txtAuxPort As New TextBox
    Private txtCompanyName As New TextBox, txtName As New TextBox

    Public Sub New()
        Dim Layout As New DialogLayout(Me, Application.ProductName & " Setup", 400)
        Me.ShowInTaskbar = True
        Me.StartPosition = FormStartPosition.CenterScreen
        Dim Header As Label = Layout.Text("Welcome to " & Application.ProductName, 22)
        Header.Font = New Font(Me.Font.FontFamily, 11, FontStyle.Bold)
        Layout.Text("Enter the server this computer connects to and how this computer is to be known to it. You can change these later under Connection Settings and Identification.", 44)
        txtHost.Text = ModSettings.Host
        txtPort.Text = CStr(ModSettings.Port)
        txtAuxPort.Text = CStr(ModSettings.AuxPort)
        txtCompanyName.Text = ModSettings.ClientProperties.Client_CompanyName
        txtName.Text = ModSettings.ClientProperties.Client_Name
        If txtName.Text = "" Then txtName.Text = Environment.MachineName
        Layout.Row("Server host:", txtHost)
        Layout.Row("Server port:", txtPort)
        Layout.Row("Notification port:", txtAuxPort)
        Layout.Row("Company name:", txtCompanyName)
        Layout.Row("Computer name:", txtName)
        Dim btnFinish As Button = DialogLayout.NewButton("&Finish", DialogResult.None)
        Layout.Buttons(btnFinish, DialogLayout.NewButton("Cancel", DialogResult.Cancel))
        Me.AcceptButton = btnFinish
        AddHandler btnFinish.Click, AddressOf btnFinish_Click
        DataTrack.Forms.modForms.SetIcon(Me)
    End Sub

    Private Sub btnFinish_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim Problem As Control = Nothing
        If txtHost.Text.Trim.Length = 0 Then
            Problem = txtHost
        ElseIf Not IsNumeric(txtPort.Text) OrElse Val(txtPort.Text) < 1 OrElse Val(txtPort.Text) > 65535 Then
            Problem = txtPort
        ElseIf Not IsNumeric(txtAuxPort.Text) OrElse Val(txtAuxPort.Text) < 1 OrElse Val(txtAuxPort.Text) > 65535 Then
            Problem = txtAuxPort
        ElseIf txtCompanyName.Text.Trim.Length = 0 Then
            Problem = txtCompanyName
        ElseIf txtName.Text.Trim.Length = 0 Then
            Problem = txtName
        End If
        If Not Problem Is Nothing Then
            MessageBox.Show("Please fill in this field with a valid value.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Problem.Focus()
            Return
        End If
        ModSettings.Host = txtHost.Text.Trim
        ModSettings.Port = CInt(txtPort.Text)
        ModSettings.AuxPort = CInt(txtAuxPort.Text)
        ModSettings.ClientProperties.Client_CompanyName = txtCompanyName.Text.Trim
        ModSettings.ClientProperties.Client_Name = txtName.Text.Trim
        ModSettings.SetupCompleted = True
        ModSettings.SaveSettings()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
