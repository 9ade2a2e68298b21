' Edits the security restrictions of one of three stored user profiles (administrator, staff,
' technician) through a grid of check boxes. The constructor picks the profile from ModSettings,
' creating and storing an empty one if none exists, and holds it in User. RenderUser then copies
' each restriction flag onto its check box and PaintForm colours the tabs. On OK, GenerateUser
' builds a fresh restrictions object from the check boxes and assigns it to User; Cancel closes
' without writing anything back.
#Region " Directives "
Option Strict On
Option Explicit On 
#End Region

Partial Public Class frmUserProfiles
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' UserType selects which ModSettings profile is edited; Staff maps to Profiles_Requester. The
    ''' profile must be in User before RenderUser runs, because RenderUser reads
    ''' User.User_SecurityRestrictions.
    ''' </summary>
    Public Sub New(ByVal UserType As TheUserType)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Select Case UserType
            Case TheUserType.Administrator
                If Not FenraNor.DataTrack.Settings.ModSettings.Profiles_Administrator Is Nothing Then
                    User = FenraNor.DataTrack.Settings.ModSettings.Profiles_Administrator
                Else
                    ' No profile stored yet: a new User is created and saved in ModSettings first,
                    ' then read back into User and given its type and an empty restrictions
                    ' object. The new profile stays in ModSettings even if the form is later
                    ' cancelled.
                    FenraNor.DataTrack.Settings.ModSettings.Profiles_Administrator = New FenraNor.DataTrack.Components.User
                    User = FenraNor.DataTrack.Settings.ModSettings.Profiles_Administrator
                    User.User_Type = TheUserType.Administrator
                    User.User_SecurityRestrictions = New FenraNor.DataTrack.Components.UserSecurityRestrictions
                End If
            Case TheUserType.Staff
                If Not FenraNor.DataTrack.Settings.ModSettings.Profiles_Requester Is Nothing Then
                    User = FenraNor.DataTrack.Settings.ModSettings.Profiles_Requester
                Else
                    FenraNor.DataTrack.Settings.ModSettings.Profiles_Requester = New FenraNor.DataTrack.Components.User
                    User = FenraNor.DataTrack.Settings.ModSettings.Profiles_Requester
                    User.User_Type = TheUserType.Staff
                    User.User_SecurityRestrictions = New FenraNor.DataTrack.Components.UserSecurityRestrictions
                End If
            Case TheUserType.Technician
                If Not FenraNor.DataTrack.Settings.ModSettings.Profiles_Technician Is Nothing Then
                    User = FenraNor.DataTrack.Settings.ModSettings.Profiles_Technician
                Else
                    FenraNor.DataTrack.Settings.ModSettings.Profiles_Technician = New FenraNor.DataTrack.Components.User
                    User = FenraNor.DataTrack.Settings.ModSettings.Profiles_Technician
                    User.User_Type = TheUserType.Technician
                    User.User_SecurityRestrictions = New FenraNor.DataTrack.Components.UserSecurityRestrictions
                End If
        End Select

        ' Order matters: the check boxes are filled from the chosen profile, then the tabs are
        ' coloured, then the form is positioned.
        RenderUser()
        PaintForm()
        dtFunctions.SetFormLocation(CType(Me, System.Windows.Forms.Form))
    End Sub

#Region " Private Members "
    ''' <summary>
    ''' Backing field for User, set once by the constructor.
    ''' </summary>
    Private xUser As FenraNor.DataTrack.Components.User
#End Region

#Region " Public Properties "
    Public Property User() As FenraNor.DataTrack.Components.User
        Get
            Return xUser
        End Get
        Set(ByVal Value As FenraNor.DataTrack.Components.User)
            xUser = Value
        End Set
    End Property
#End Region

#Region " Procedures "
    ''' <summary>
    ''' Sets each check box from the matching flag, using the same pairing that GenerateUser reads
    ''' back. Opening and pressing OK without changes therefore writes back the same values for
    ''' these flags.
    ''' </summary>
    Public Sub RenderUser()
        If Not User.User_SecurityRestrictions Is Nothing Then
            With User.User_SecurityRestrictions
                chkUserAddWorkOrders.Checked = .Allow_addWorkOrders
                chkUserDeleteWorkOrders.Checked = .Allow_deleteWorkOrders
                chkCharge.Checked = .Allow_editCharge
                chkDateAssigned.Checked = .Allow_editDateAssigned
                chkDateCompleted.Checked = .Allow_editDateCompleted
                chkDepartment.Checked = .Allow_editDepartment
                chkHours.Checked = .Allow_editHours
                chkLocation.Checked = .Allow_editLocation
                chkPriority.Checked = .Allow_editPriority
                chkProblemDescription.Checked = .Allow_editProblemDescription
                chkProblemResolution.Checked = .Allow_editProblemResolution
                chkRequester.Checked = .Allow_editRequester
                chkStatus.Checked = .Allow_editStatus
                chkSummary.Checked = .Allow_editSummary
                chkTechnician.Checked = .Allow_editTechnician
                chkUserModifyWorkOrders.Checked = .Allow_editWorkOrders
                chkUserModifyDirectory.Checked = .Allow_modifyDirectories
                chkUserWebInterface.Checked = .Allow_webInterface
                chkApprove.Checked = .Allow_approveWorkOrder
                chkUserClientInterface.Checked = .Allow_clientInterface
                chkUserAllowAccessSettings.Checked = .Allow_accessClientSettings
                chkManageArchives.Checked = .Allow_manageArchives
                chkUsersListUserContents.Checked = .Allow_usersListUsersContents
                chkUserAccessOtherAccounts.Checked = .Allow_usersAccessOtherAccounts
                chkUserAddUsers.Checked = .Allow_usersAdd
                chkUserModifyUsers.Checked = .Allow_usersModify
                chkUserDeleteUsers.Checked = .Allow_usersDelete
                chkUserModifySelf.Checked = .Allow_usersModifySelfAccount
            End With
        Else
            ' When the profile has no restrictions, an empty object is attached so later reads are
            ' not Nothing. The check boxes keep the values they were given by InitializeComponent.
            User.User_SecurityRestrictions = New FenraNor.DataTrack.Components.UserSecurityRestrictions
        End If
    End Sub

    ''' <summary>
    ''' Uses the shared colour scheme. It is also called from the Paint handler, so the tab colours
    ''' are reapplied on every repaint.
    ''' </summary>
    Public Sub PaintForm()
        Me.tbGeneralPermissions.BackColor = FenraNor.ColorScheme.modColorScheme.Color_TabBackColor
        Me.tbUserPermissions.BackColor = FenraNor.ColorScheme.modColorScheme.Color_TabBackColor
        Me.tbWorkOrdePermissions.BackColor = FenraNor.ColorScheme.modColorScheme.Color_TabBackColor
    End Sub

    ''' <summary>
    ''' Builds a new restrictions object rather than editing the existing one, then swaps it in
    ''' whole at the end.
    ''' </summary>
    Public Sub GenerateUser()
        Dim tmp_UserSecurityRestrictions As New FenraNor.DataTrack.Components.UserSecurityRestrictions
        With tmp_UserSecurityRestrictions
            .Allow_addWorkOrders = chkUserAddWorkOrders.Checked
            .Allow_deleteWorkOrders = chkUserDeleteWorkOrders.Checked
            .Allow_editCharge = chkCharge.Checked
            .Allow_editDateAssigned = chkDateAssigned.Checked
            .Allow_editDateCompleted = chkDateCompleted.Checked
            .Allow_editDepartment = chkDepartment.Checked
            .Allow_editHours = chkHours.Checked
            .Allow_editLocation = chkLocation.Checked
            .Allow_editPriority = chkPriority.Checked
            .Allow_editProblemDescription = chkProblemDescription.Checked
            .Allow_editProblemResolution = chkProblemResolution.Checked
            .Allow_editRequester = chkRequester.Checked
            .Allow_editStatus = chkStatus.Checked
            .Allow_editSummary = chkSummary.Checked
            .Allow_editTechnician = chkTechnician.Checked
            .Allow_editWorkOrders = chkUserModifyWorkOrders.Checked
            .Allow_modifyDirectories = chkUserModifyDirectory.Checked
            .Allow_webInterface = chkUserWebInterface.Checked
            .Allow_approveWorkOrder = chkApprove.Checked
            .Allow_clientInterface = chkUserClientInterface.Checked
            .Allow_accessClientSettings = chkUserAllowAccessSettings.Checked
            .Allow_manageArchives = chkManageArchives.Checked
            .Allow_usersListUsersContents = chkUsersListUserContents.Checked
            .Allow_usersAccessOtherAccounts = chkUserAccessOtherAccounts.Checked
            .Allow_usersAdd = chkUserAddUsers.Checked
            .Allow_usersModify = chkUserModifyUsers.Checked
            .Allow_usersDelete = chkUserDeleteUsers.Checked
            .Allow_usersModifySelfAccount = chkUserModifySelf.Checked
        End With
        ' Replaces the profile's restrictions in one assignment, so User never holds a
        ' half-updated object.
        User.User_SecurityRestrictions = tmp_UserSecurityRestrictions
    End Sub

#End Region

#Region " Event Procedures "
    ''' <summary>
    ''' Left empty; all setup happens in the constructor.
    ''' </summary>
    Private Sub frmUserProfiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' The check-box state is written into User before the form closes; closing first would dispose
    ''' the controls being read.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        GenerateUser()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without calling GenerateUser, so check-box edits are discarded and the profile keeps
    ''' its earlier restrictions.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on a user click, after the check state has toggled. Unchecking clears every box in
    ''' pnlChecks; checking offers to tick them all. Every control placed in pnlChecks must be a
    ''' CheckBox, or the CType cast throws InvalidCastException.
    ''' </summary>
    Private Sub chkUserModifyWorkOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUserModifyWorkOrders.Click
        If chkUserModifyWorkOrders.Checked = False Then
            Dim I As Integer
            For I = 0 To pnlChecks.Controls.Count - 1
                ' Clears the subordinate permissions so none stay set while the parent work-order
                ' permission is off.
                CType(pnlChecks.Controls.Item(I), CheckBox).Checked = False
            Next I
        Else
            ' Yes is the default button, so pressing Enter ticks every box in the panel.
            Select Case MessageBox.Show("Would you like to check all of the underlying security restrictions?", "DataTrack", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case DialogResult.Yes
                    Dim I As Integer
                    For I = 0 To pnlChecks.Controls.Count - 1
                        CType(pnlChecks.Controls.Item(I), CheckBox).Checked = True
                    Next I
                ' No leaves the subordinate boxes as they were.
                Case DialogResult.No
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Enables the panel only while the work-order modify box is checked. This keeps the
    ''' subordinate permissions locked whenever the parent permission is off.
    ''' </summary>
    Private Sub chkUserModifyWorkOrders_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        pnlChecks.Enabled = chkUserModifyWorkOrders.Checked
    End Sub

    ''' <summary>
    ''' Reapplies the tab colours on every paint, so colour scheme changes appear the next time the
    ''' form redraws.
    ''' </summary>
    Private Sub frmUserProfiles_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

#End Region


End Class
