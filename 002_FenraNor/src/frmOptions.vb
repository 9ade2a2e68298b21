' Options dialog that copies the shared settings held in modOrganization.Collection into its
' controls, lets the user edit them, and writes them back when Apply or OK is pressed. The change
' handlers only enable the Apply button, and Apply disables it again, so its enabled state marks
' edits not yet written. Loading is posted through BeginInvoke so it runs after the Load event has
' finished. It ends by disabling Apply, since filling the controls raises those same handlers.
' Several buttons open child dialogs modally. The password dialog's result goes into the
' collection at once rather than waiting for Apply.
Imports FenraNor.DataTrack.Organization
Imports FenraNor.ColorScheme

Public Class frmOptions
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        SetFormLocation(Me)
    End Sub

#Region " Form Events "
    ''' <summary>
    ''' The colours are painted here and on every Paint. LoadSettings is posted with BeginInvoke, so
    ''' it runs only once the message loop reaches it after this handler returns.
    ''' </summary>
    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PaintForm()
        Me.BeginInvoke(New del_FormLoad(AddressOf LoadSettings))
    End Sub

    ''' <summary>
    ''' Like the other change handlers below, this only enables Apply. Nothing reaches the
    ''' collection until Apply runs.
    ''' </summary>
    Private Sub chkMinimizeToTray_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMinimizeToTray.CheckedChanged
        btnApply.Enabled = True
    End Sub

    Private Sub chkStartServer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStartServer.CheckedChanged
        btnApply.Enabled = True
    End Sub

    Private Sub chkUpdateClients_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnApply.Enabled = True
    End Sub

    Private Sub txtConnectionPort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConnectionPort.TextChanged
        btnApply.Enabled = True
    End Sub

    ''' <summary>
    ''' After the TCP dialog closes, the port box is refreshed from the stored value. If that text
    ''' differs from what was shown, TextChanged fires and enables Apply.
    ''' </summary>
    Private Sub btnAdvanced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvanced.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frmAdvancedSettings As New frmConfigTcp
        frmAdvancedSettings.ShowDialog()
        frmAdvancedSettings.Dispose()
        txtConnectionPort.Text = CStr(modOrganization.Collection.Settings_DefaultTCPipPort)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Apply()
    End Sub

    Private Sub txtMaxShadowCopies_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnApply.Enabled = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        OK()
    End Sub

    ''' <summary>
    ''' The password button follows the startup-security box. Unchecking startup security also
    ''' clears and disables lock server, so lock server can only be on while startup security is on.
    ''' </summary>
    Private Sub chkStartupSecurity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStartupSecurity.CheckedChanged
        btnApply.Enabled = True
        btnSetPassword.Enabled = chkStartupSecurity.Checked
        If chkStartupSecurity.Checked = False Then chkLockServer.Checked = False
        chkLockServer.Enabled = chkStartupSecurity.Checked
    End Sub

    Private Sub txtLogEntries_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnApply.Enabled = True
    End Sub

    ''' <summary>
    ''' The guard repeats the enabled rule set in chkStartupSecurity_CheckedChanged. On OK the new
    ''' password is encrypted and written to the collection at once, not at Apply, so closing this
    ''' form with Cancel keeps it. Cancelling the password dialog turns startup security off, which
    ''' in turn clears and disables lock server.
    ''' </summary>
    Private Sub btnSetPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetPassword.Click
        If chkStartupSecurity.Checked = True AndAlso btnSetPassword.Enabled = True Then
            Cursor.Current = Cursors.WaitCursor
            Dim frmNewPassword As New frmSetPassword
            Select Case frmNewPassword.ShowDialog
                Case Windows.Forms.DialogResult.OK
                    chkStartupSecurity.Checked = True
                    ' ctrlLock decrypts it with the same key.
                    modOrganization.Collection.Organization_Password = DataTrack.Components.Encryption.Encrypt(frmNewPassword.Password, "<encryption-key>")
                    btnApply.Enabled = True
                Case Windows.Forms.DialogResult.Cancel
                    chkStartupSecurity.Checked = False
            End Select
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Click is raised by the user, not when LoadSettings sets Checked, so loading never prompts.
    ''' The box toggles before Click fires, so Checked here is already the new state. Checking it
    ''' asks for a password straight away, and cancelling that dialog unchecks it again.
    ''' </summary>
    Private Sub chkStartupSecurity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStartupSecurity.Click
        If chkStartupSecurity.Checked = True Then
            Cursor.Current = Cursors.WaitCursor
            Dim frmNewPassword As New frmSetPassword
            Select Case frmNewPassword.ShowDialog
                Case Windows.Forms.DialogResult.OK
                    chkStartupSecurity.Checked = True
                    ' ctrlLock decrypts it with the same key.
                    modOrganization.Collection.Organization_Password = DataTrack.Components.Encryption.Encrypt(frmNewPassword.Password, "<encryption-key>")
                    btnApply.Enabled = True
                Case Windows.Forms.DialogResult.Cancel
                    chkStartupSecurity.Checked = False
            End Select
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub chkLockServer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLockServer.CheckedChanged
        btnApply.Enabled = True
    End Sub

    ''' <summary>
    ''' Any exception while creating or showing the dialog is caught and dropped, so the cursor is
    ''' still reset afterwards.
    ''' </summary>
    Private Sub btnConfigOther_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfigOther.Click
        Cursor.Current = Cursors.WaitCursor
        Try
            Dim frmNewOtherConfig As New frmConfigOther
            frmNewOtherConfig.ShowDialog()
            frmNewOtherConfig.Dispose()
        Catch ex As Exception
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' PaintForm reads Color_TabBackColor on each call, so repainting keeps the tab colours in step
    ''' with the current colour scheme value.
    ''' </summary>
    Private Sub frmOptions_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

    Private Sub tbIdentification_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbIdentification.Click

    End Sub

    Private Sub txtCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompany.TextChanged
        btnApply.Enabled = True
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        btnApply.Enabled = True
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        btnApply.Enabled = True
    End Sub

    Private Sub txtStreet1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStreet1.TextChanged
        btnApply.Enabled = True
    End Sub

    Private Sub txtStreet2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStreet2.TextChanged
        btnApply.Enabled = True
    End Sub

    Private Sub txtCity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCity.TextChanged
        btnApply.Enabled = True
    End Sub

    Private Sub lstStates_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstStates.SelectedIndexChanged
        btnApply.Enabled = True
    End Sub

    Private Sub txtZipCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtZipCode.TextChanged
        btnApply.Enabled = True
    End Sub

    Private Sub txtCountry_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCountry.TextChanged
        btnApply.Enabled = True
    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click

    End Sub

    ''' <summary>
    ''' Only an OK result starts a backup: the chosen path and the Backup type are handed to
    ''' frmGenerating, which is shown modally. Cancelling the save dialog does nothing. The filter
    ''' offers only .dtb files.
    ''' </summary>
    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frmSaveFile As New SaveFileDialog
        frmSaveFile.Filter = "DataTrack Backup Files|*.dtb"
        frmSaveFile.Title = "Create Backup"
        Select Case frmSaveFile.ShowDialog
            Case Windows.Forms.DialogResult.OK
                Dim frmGenerate As New frmGenerating
                frmGenerate.GeneratePath = frmSaveFile.FileName
                frmGenerate.GenerationType = TheGenerationType.Backup
                frmGenerate.ShowDialog()
        End Select
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frmNewRestore As New frmRestore
        frmNewRestore.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub chkChangePassword_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkChangePassword.CheckedChanged
        btnApply.Enabled = True
    End Sub

    Private Sub chkChangeContactInformation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkChangeContactInformation.CheckedChanged
        btnApply.Enabled = True
    End Sub

    Private Sub chkShowWorkOrderResolution_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowWorkOrderResolution.CheckedChanged
        btnApply.Enabled = True
    End Sub

    Private Sub txtWebClient_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnApply.Enabled = True
    End Sub

    ''' <summary>
    ''' pnlEnable is usable only while import settings is checked. Because LoadSettings sets this
    ''' box, the panel also matches the stored value when the form opens.
    ''' </summary>
    Private Sub chkImportSettings_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkImportSettings.CheckedChanged
        pnlEnable.Enabled = chkImportSettings.Checked
        btnApply.Enabled = True
    End Sub

    ''' <summary>
    ''' The list index is cast straight to TheUserType, so the list items must stay in the enum's
    ''' order: index 0 becomes the enum value 0, index 1 becomes 1, and so on. With no selection
    ''' nothing opens, and LoadSettings selects index 0 so there is normally a selection.
    ''' </summary>
    Private Sub btnConfigProfiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfigProfiles.Click
        Cursor.Current = Cursors.WaitCursor
        If lstUserType.SelectedIndex > -1 Then
            Dim frmUserSettings As New frmUserProfiles(CType(lstUserType.SelectedIndex, TheUserType))
            frmUserSettings.ShowDialog()
            frmUserSettings.Dispose()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' The browse button is only usable while the default completion folder is enabled. Its click
    ''' handler checks the same box again.
    ''' </summary>
    Private Sub chkEnableDefaultCompletionFolder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableDefaultCompletionFolder.CheckedChanged
        btnCompletionBrowse.Enabled = chkEnableDefaultCompletionFolder.Checked
        btnApply.Enabled = True
    End Sub

    ''' <summary>
    ''' The browse dialog starts at the current path text. The box is only overwritten when the
    ''' dialog closes with OK.
    ''' </summary>
    Private Sub btnCompletionBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompletionBrowse.Click
        If chkEnableDefaultCompletionFolder.Checked = True Then
            Cursor.Current = Cursors.WaitCursor
            Dim frmNewBrowse As New frmBrowse
            frmNewBrowse.ReturnDirectory = txtCompletionPath.Text
            Select Case frmNewBrowse.ShowDialog
                Case Windows.Forms.DialogResult.OK
                    txtCompletionPath.Text = frmNewBrowse.ReturnDirectory
            End Select
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub txtCompletionPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompletionPath.TextChanged
        btnApply.Enabled = True
    End Sub

    Private Sub chkClientNotification_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnApply.Enabled = True
    End Sub

    Private Sub chkEnableDefaultClientNotification_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableDefaultClientNotification.CheckedChanged
        btnApply.Enabled = True
    End Sub

    Private Sub chkTipOfTheDay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTipOfTheDay.CheckedChanged
        btnApply.Enabled = True
    End Sub

#End Region

#Region " Procedures "

    ''' <summary>
    ''' Copies the controls' values into modOrganization.Collection, then disables Apply. Checkbox
    ''' and text values are copied as they stand. The exceptions are lock server, the port and the
    ''' state, which are guarded below. OK calls this too.
    ''' </summary>
    Public Sub Apply()
        modOrganization.Collection.Settings_MinimizeToTrayStartup = chkMinimizeToTray.Checked
        modOrganization.Collection.Settings_StartServerStartup = chkStartServer.Checked
        modOrganization.Collection.Settings_StartupSecurity = chkStartupSecurity.Checked
        ' Lock server is stored as off whenever startup security is off, whatever its own box
        ' shows.
        If chkStartupSecurity.Checked = True Then
            modOrganization.Collection.Settings_LockServer = chkLockServer.Checked
        Else
            modOrganization.Collection.Settings_LockServer = False
        End If
        ' Non-numeric port text, or a port outside 1 to 65535, is skipped without a message, and the old port stays. The
        ' comparison uses CDbl but the store uses CInt, so "1988.5" shows the restart notice yet
        ' is stored as 1988, since CInt rounds half to even.
        If IsNumeric(txtConnectionPort.Text) = True AndAlso CDbl(txtConnectionPort.Text) >= 1 AndAlso CDbl(txtConnectionPort.Text) <= 65535 Then
            ' The stored port is compared before it is overwritten, so the restart notice appears
            ' only on a real change. For example, stored 1988 and typed 2000 shows the notice,
            ' while typed 1988 does not.
            If modOrganization.Collection.Settings_DefaultTCPipPort <> CDbl(txtConnectionPort.Text) Then
                MessageBox.Show("You have changed the TCP/IP connection settings for this server.  These changes will not take effect until you have restarted the application.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            modOrganization.Collection.Settings_DefaultTCPipPort = CInt(txtConnectionPort.Text)
        End If
        modOrganization.Collection.Organization_Name = txtCompany.Text
        modOrganization.Collection.Organization_Description = txtDescription.Text
        modOrganization.Collection.Organization_Street1 = txtStreet1.Text
        modOrganization.Collection.Organization_Street2 = txtStreet2.Text
        modOrganization.Collection.Organization_City = txtCity.Text
        ' With no state selected, the stored state is left as it was rather than cleared.
        If lstStates.SelectedItem <> "" Then modOrganization.Collection.Organization_State = CStr(lstStates.SelectedItem)
        modOrganization.Collection.Organization_Zip = txtZipCode.Text
        modOrganization.Collection.Organization_Country = txtCountry.Text
        modOrganization.Collection.Organization_ServerName = txtName.Text
        modOrganization.Collection.Settings_WebClientUserChangePassword = chkChangePassword.Checked
        modOrganization.Collection.Settings_WebClientUserChangeContactInformation = chkChangeContactInformation.Checked
        modOrganization.Collection.Settings_WebClientUserViewResolution = chkShowWorkOrderResolution.Checked
        modOrganization.Collection.Settings_ClientImportSettings = chkImportSettings.Checked
        modOrganization.Collection.Settings_ClientEnableDefaultCompletionFolder = chkEnableDefaultCompletionFolder.Checked
        modOrganization.Collection.Settings_ClientDefaultCompletionFolder = txtCompletionPath.Text
        modOrganization.Collection.Settings_ClientEnableClientNotification = chkEnableDefaultClientNotification.Checked
        modOrganization.Collection.Settings_TipOfTheDay = chkTipOfTheDay.Checked
        ' ChangeNotSaved runs only after every value has been written. Apply is disabled last, so
        ' any later edit re-enables it.
        modOrganization.ChangeNotSaved()
        btnApply.Enabled = False
    End Sub

    ''' <summary>
    ''' OK is Apply followed by Close. Cancel closes without Apply, but edits already applied and
    ''' any password set through the password dialog stay in the collection.
    ''' </summary>
    Public Sub OK()
        Apply()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets all four tab pages to the colour scheme's tab colour. It is called on load and on every
    ''' paint.
    ''' </summary>
    Public Sub PaintForm()
        tbGeneral.BackColor = Color_TabBackColor
        tbIdentification.BackColor = Color_TabBackColor
        tbClientConfig.BackColor = Color_TabBackColor
        tbBackupRestore.BackColor = Color_TabBackColor
    End Sub

    Public Delegate Sub del_FormLoad()
    ''' <summary>
    ''' Fills the controls from modOrganization.Collection. Order matters in one place: startup
    ''' security is set before lock server. Its CheckedChanged handler has then already set the
    ''' lock-server box's enabled state, and cleared it when security is off, before the stored
    ''' lock-server value is applied.
    ''' </summary>
    Public Sub LoadSettings()
        chkMinimizeToTray.Checked = modOrganization.Collection.Settings_MinimizeToTrayStartup
        chkStartServer.Checked = modOrganization.Collection.Settings_StartServerStartup
        chkStartupSecurity.Checked = modOrganization.Collection.Settings_StartupSecurity
        ' The port is shown as text, so Apply has to parse it back and checks the range before
        ' storing.
        txtConnectionPort.Text = CStr(modOrganization.Collection.Settings_DefaultTCPipPort)
        chkLockServer.Checked = modOrganization.Collection.Settings_LockServer
        txtCompany.Text = modOrganization.Collection.Organization_Name
        txtName.Text = modOrganization.Collection.Organization_ServerName
        txtDescription.Text = modOrganization.Collection.Organization_Description
        txtStreet1.Text = modOrganization.Collection.Organization_Street1
        txtStreet2.Text = modOrganization.Collection.Organization_Street2
        txtCity.Text = modOrganization.Collection.Organization_City
        ' A stored state is selected only if it is one of the list's items. Otherwise the list
        ' keeps whatever selection it already has.
        If lstStates.Items.IndexOf(modOrganization.Collection.Organization_State) <> -1 Then
            lstStates.SelectedItem = modOrganization.Collection.Organization_State
        End If
        txtZipCode.Text = modOrganization.Collection.Organization_Zip
        txtCountry.Text = modOrganization.Collection.Organization_Country
        chkChangePassword.Checked = modOrganization.Collection.Settings_WebClientUserChangePassword
        chkChangeContactInformation.Checked = modOrganization.Collection.Settings_WebClientUserChangeContactInformation
        chkShowWorkOrderResolution.Checked = modOrganization.Collection.Settings_WebClientUserViewResolution
        chkImportSettings.Checked = modOrganization.Collection.Settings_ClientImportSettings
        chkEnableDefaultCompletionFolder.Checked = modOrganization.Collection.Settings_ClientEnableDefaultCompletionFolder
        txtCompletionPath.Text = modOrganization.Collection.Settings_ClientDefaultCompletionFolder
        chkEnableDefaultClientNotification.Checked = modOrganization.Collection.Settings_ClientEnableClientNotification
        chkTipOfTheDay.Checked = modOrganization.Collection.Settings_TipOfTheDay

        ' Selecting the first user type gives btnConfigProfiles a valid index. Apply is disabled
        ' last because filling the controls above enabled it through their change handlers.
        lstUserType.SelectedIndex = 0
        btnApply.Enabled = False
    End Sub

#End Region

End Class
