''' <summary>
''' First run of the main window: offers to take over the client settings the Server holds for its
''' clients (user profiles, default completion folder, notifications; Server_GetServerProperties).
''' </summary>
Public Class frmImportServerSettings
    Inherits System.Windows.Forms.Form

    Private lblInfo As Label
    Private btnImport As Button
    Private Properties As DataTrack.Components.ServerProperties

    Public Sub New()
        Dim Layout As New DialogLayout(Me, "Import Server Settings", 380)
        Layout.Text("This is the first time you have logged on with this computer.")
        lblInfo = Layout.Text("Retrieving the client settings of the server...", 70)
        btnImport = DialogLayout.NewButton("&Import", DialogResult.OK)
        btnImport.Enabled = False
        Layout.Buttons(btnImport, DialogLayout.NewButton("&Skip", DialogResult.Cancel))
        Me.AcceptButton = btnImport
        AddHandler btnImport.Click, AddressOf btnImport_Click
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Properties = DataTrack.RemoteAccess.Service.modService.Server_GetServerProperties()
        If Properties Is Nothing Then
            lblInfo.Text = "The settings of the server could not be retrieved."
        Else
            lblInfo.Text = "The server " & IIf(Properties.xServerName & "" = "", "", """" & Properties.xServerName & """ ") & "holds the default user profiles, the default completion folder (" & _
                Properties.Settings_ClientDefaultCompletionFolder & ") and the notification setting for its clients. Import them?"
            btnImport.Enabled = True
        End If
    End Sub

    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As EventArgs)
        With Properties
            DataTrack.Settings.ModSettings.Profiles_Administrator = .Profiles_Administrator
            DataTrack.Settings.ModSettings.Profiles_Requester = .Profiles_Requester
            DataTrack.Settings.ModSettings.Profiles_Technician = .Profiles_Technician
            DataTrack.Settings.ModSettings.EnableDefaultCompletionFolder = .Settings_ClientEnableDefaultCompletionFolder
            DataTrack.Settings.ModSettings.DefaultCompletionFolder = .Settings_ClientDefaultCompletionFolder
            DataTrack.Settings.ModSettings.ClientProperties.Client_EnableClientNotification = .Settings_ClientEnableClientNotification
        End With
        DataTrack.Settings.ModSettings.SaveSettings()
    End Sub
End Class
