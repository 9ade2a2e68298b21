Imports FenraNor.DataTrack.Settings
Imports FenraNor.DataTrack.Components

''' <summary>
''' The client settings (Tools, Settings): General (0), Log On (1), Favorites (2, organize) and
''' Session information (3); it opens the menu, clear, profile and log-on history dialogs.
''' OK writes the settings and saves them.
''' </summary>
Public Class frmSettings
    Inherits System.Windows.Forms.Form

    Public tbMain As New TabControl
    Private chkEnableTips As New CheckBox, chkEnableFavorites As New CheckBox, chkEnableRecent As New CheckBox
    Private chkEnableSendTo As New CheckBox, chkCompletionDate As New CheckBox
    Private chkDefaultCompletion As New CheckBox, txtDefaultCompletion As New TextBox
    Private chkAutoLogOn As New CheckBox, txtUserName As New TextBox, txtPassword As New TextBox
    Private txtCentralService As New TextBox
    Private lstUserType As New ComboBox
    Private tvFavorites As New TreeView
    Private lstSession As New ListView

    Public Sub New()
        Me.Text = "Settings"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(420, 388)
        tbMain.SetBounds(8, 8, 404, 334)

        Dim General As TabPage = NewPage("General")
        Dim y As Integer = 12
        y = Check(General, chkEnableTips, "Show a &tip at start", EnableTips, y)
        y = Check(General, chkEnableFavorites, "Enable &favorites", EnableFavorites, y)
        y = Check(General, chkEnableRecent, "Remember &recent work orders", EnableRecentMenuItems, y)
        y = Check(General, chkEnableSendTo, "Enable the &Send To menu", ModSettings.EnableSendTo, y)
        y = Check(General, chkCompletionDate, "Set the date &completed when a work order is completed", ChangeWorkOrderStatusToCompleteDateCompleted, y)
        y = Check(General, chkDefaultCompletion, "Move completed work orders to the &default completion folder:", EnableDefaultCompletionFolder, y)
        txtDefaultCompletion.Text = DefaultCompletionFolder
        txtDefaultCompletion.SetBounds(30, y, 260, 20)
        General.Controls.Add(txtDefaultCompletion)
        Dim btnBrowse As New Button
        btnBrowse.Text = "&Browse..."
        btnBrowse.SetBounds(296, y - 1, 80, 22)
        AddHandler btnBrowse.Click, AddressOf btnBrowse_Click
        General.Controls.Add(btnBrowse)
        y += 34
        y = Buttons(General, y, New String() {"Send To &Menus...", "&Clear History...", "User &Profiles..."}, New EventHandler() {AddressOf btnMenus_Click, AddressOf btnClear_Click, AddressOf btnProfiles_Click})
        Field(General, "Update service:", txtCentralService, CentralServiceURL, y + 4)
        ' The role whose profile User Profiles edits: the list index is the TheUserType value, as in the Server's options.
        Dim lblUserType As New Label
        lblUserType.Text = "Profile of:"
        lblUserType.SetBounds(30, y + 35, 90, 18)
        General.Controls.Add(lblUserType)
        lstUserType.DropDownStyle = ComboBoxStyle.DropDownList
        lstUserType.Items.AddRange(New Object() {"Staff Members", "Administrators", "Technicians"})
        lstUserType.SelectedIndex = 0
        lstUserType.SetBounds(124, y + 32, 200, 21)
        General.Controls.Add(lstUserType)

        Dim LogOn As TabPage = NewPage("Log On")
        y = Check(LogOn, chkAutoLogOn, "&Log on automatically with this user:", EnableAutoLogOn, 12)
        y = Field(LogOn, "User name:", txtUserName, DefaultUserName, y)
        txtPassword.PasswordChar = "*"c
        y = Field(LogOn, "Password:", txtPassword, DefaultPassword, y)
        Buttons(LogOn, y + 10, New String() {"Log On &History..."}, New EventHandler() {AddressOf btnHistory_Click})

        Dim Favorites As TabPage = NewPage("Favorites")
        tvFavorites.SetBounds(8, 8, 380, 226)
        tvFavorites.HideSelection = False
        Favorites.Controls.Add(tvFavorites)
        Buttons(Favorites, 240, New String() {"&Delete"}, New EventHandler() {AddressOf btnDeleteFavorite_Click})
        FillFavorites(ModSettings.FavoritesFolder, tvFavorites.Nodes)

        Dim Session As TabPage = NewPage("Session Information")
        lstSession.View = View.Details
        lstSession.FullRowSelect = True
        lstSession.Columns.Add("Item", 140, HorizontalAlignment.Left)
        lstSession.Columns.Add("Value", 220, HorizontalAlignment.Left)
        lstSession.SetBounds(8, 8, 380, 260)
        Session.Controls.Add(lstSession)
        FillSession()

        Me.Controls.Add(tbMain)
        Dim btnOK As New Button, btnCancel As New Button
        btnOK.Text = "OK"
        btnCancel.Text = "Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        btnOK.SetBounds(252, 352, 75, 24)
        btnCancel.SetBounds(335, 352, 75, 24)
        AddHandler btnOK.Click, AddressOf btnOK_Click
        Me.Controls.Add(btnOK)
        Me.Controls.Add(btnCancel)
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
    End Sub

    Private Function NewPage(ByVal Caption As String) As TabPage
        Dim Page As New TabPage(Caption)
        tbMain.TabPages.Add(Page)
        Return Page
    End Function

    Private Function Check(ByVal Page As TabPage, ByVal Box As CheckBox, ByVal Caption As String, ByVal Value As Boolean, ByVal y As Integer) As Integer
        Box.Text = Caption
        Box.Checked = Value
        Box.SetBounds(12, y, 370, 20)
        Page.Controls.Add(Box)
        Return y + 26
    End Function

    Private Function Field(ByVal Page As TabPage, ByVal Caption As String, ByVal Box As TextBox, ByVal Value As String, ByVal y As Integer) As Integer
        Dim l As New Label
        l.Text = Caption
        l.SetBounds(30, y + 3, 90, 18)
        Box.Text = Value
        Box.SetBounds(124, y, 200, 20)
        Page.Controls.Add(l)
        Page.Controls.Add(Box)
        Return y + 28
    End Function

    Private Function Buttons(ByVal Page As TabPage, ByVal y As Integer, ByVal Captions() As String, ByVal Handlers() As EventHandler) As Integer
        Dim x As Integer = 12
        For i As Integer = 0 To Captions.Length - 1
            Dim b As New Button
            b.Text = Captions(i)
            b.SetBounds(x, y, 118, 24)
            AddHandler b.Click, Handlers(i)
            Page.Controls.Add(b)
            x += 124
        Next
        Return y + 32
    End Function

    Private Sub FillFavorites(ByVal Folder As FavoritesFolder, ByVal Nodes As TreeNodeCollection)
        If Folder Is Nothing Then Return
        For Each Nested As FavoritesFolder In Folder.Folders
            Dim Node As TreeNode = Nodes.Add(Nested.FolderName)
            Node.Tag = New Object() {Folder, Nested}
            FillFavorites(Nested, Node.Nodes)
        Next
        For Each Item As Object In Folder.Favorites
            Dim Caption As String = ""
            If TypeOf Item Is WorkOrderFavorite Then
                Caption = "Work Order #" & CType(Item, WorkOrderFavorite).WorkOrderID & ": " & CType(Item, WorkOrderFavorite).WorkOrderCaption
            ElseIf TypeOf Item Is SearchFavorite Then
                Caption = "Search: " & CType(Item, SearchFavorite).SearchName
            End If
            Nodes.Add(Caption).Tag = New Object() {Folder, Item}
        Next
    End Sub

    Private Sub btnDeleteFavorite_Click(ByVal sender As Object, ByVal e As EventArgs)
        If tvFavorites.SelectedNode Is Nothing Then Return
        Dim Entry As Object() = CType(tvFavorites.SelectedNode.Tag, Object())
        Dim Parent As FavoritesFolder = CType(Entry(0), FavoritesFolder)
        If TypeOf Entry(1) Is FavoritesFolder Then
            Parent.Folders.Remove(Entry(1))
        Else
            Parent.Favorites.Remove(Entry(1))
        End If
        tvFavorites.SelectedNode.Remove()
    End Sub

    Private Sub FillSession()
        Try
            With DataTrack.Management.CurrentSession.modCurrentSession.LogOnInformation
                AddSession("User", .Log_User)
                AddSession("Logged on", .Log_TimeLoggedOn.ToString())
            End With
        Catch
        End Try
        AddSession("Server", Host & ":" & Port)
        AddSession("Notification port", CStr(AuxPort))
        AddSession("Computer name", ModSettings.ClientProperties.Client_Name)
        AddSession("Company", ModSettings.ClientProperties.Client_CompanyName)
        AddSession("Client identifier", ModSettings.ClientProperties.Client_GUID)
        AddSession("Version", Application.ProductVersion)
    End Sub

    Private Sub AddSession(ByVal Name As String, ByVal Value As String)
        lstSession.Items.Add(Name).SubItems.Add(Value & "")
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim Browse As New frmBrowseForFolder(TheFolderRetrievalMode.Directories)
        Browse.lblMain.Text = "Select the default completion folder."
        Browse.ReturnDirectory = txtDefaultCompletion.Text
        If Browse.ShowDialog(Me) = DialogResult.OK Then txtDefaultCompletion.Text = Browse.ReturnDirectory
    End Sub

    Private Sub btnMenus_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim Menus As New frmConfigMenus
        Menus.ShowDialog(Me)
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim Clear As New frmClear
        Clear.ShowDialog(Me)
    End Sub

    Private Sub btnProfiles_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim Profiles As New frmUserProfiles(CType(lstUserType.SelectedIndex, TheUserType))
        Profiles.ShowDialog(Me)
    End Sub

    Private Sub btnHistory_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim History As New frmLogOnHistory
        History.ShowDialog(Me)
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs)
        EnableTips = chkEnableTips.Checked
        EnableFavorites = chkEnableFavorites.Checked
        EnableRecentMenuItems = chkEnableRecent.Checked
        ModSettings.EnableSendTo = chkEnableSendTo.Checked
        ChangeWorkOrderStatusToCompleteDateCompleted = chkCompletionDate.Checked
        EnableDefaultCompletionFolder = chkDefaultCompletion.Checked
        DefaultCompletionFolder = txtDefaultCompletion.Text
        EnableAutoLogOn = chkAutoLogOn.Checked
        DefaultUserName = txtUserName.Text
        DefaultPassword = txtPassword.Text
        CentralServiceURL = txtCentralService.Text
        SaveSettings()
        Try
            DataTrack.Management.Favorites.modFavorites.Favorites_Populate(DataTrack.Forms.modForms.frmMain.mnuFavorites)
            DataTrack.Forms.modForms.frmMain.RenderSendToMenu()
        Catch
        End Try
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
