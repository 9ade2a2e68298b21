''' <summary>
''' A dialog that shows a user's security restriction flags as checkboxes and, when editing, writes
''' them back as a new restrictions object. The parameterless constructor takes the session user
''' and, if that user has restrictions, turns the form into a viewer: OK is hidden, Cancel reads
''' Close, and every checkbox click is undone. The other constructor takes a given user and, for a
''' new user, seeds the restrictions from the profile matching the user's type. Load copies each
''' flag into its checkbox, and OK copies each checkbox back in the same one-to-one mapping, so both
''' lists must change together. btnOK.Enabled acts as the editing flag that OK and the list-contents
''' handler both test.
''' </summary>
Public Class frmRestrictions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' User whose restrictions the form shows; Load reads from it and OK replaces its
    ''' User_SecurityRestrictions.
    ''' </summary>
    Friend CurrentUser As DataTrack.Components.User
    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.PaintForm()
        dtFunctions.SetFormLocation(Me)
        ' When the session user has no restrictions, CurrentUser stays Nothing, so Load exits
        ' early and the checkboxes keep their designer states.
        If DataTrack.Management.CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions IsNot Nothing Then
            Me.CurrentUser = DataTrack.Management.CurrentSession.modCurrentSession.CurrentUser
            ' Must run once only: a second pass would attach OnCheckClick twice, the two flips
            ' would cancel, and clicks would change the boxes again.
            Me.DisableCheckes(Me)
            Me.btnCancel.Text = "&Close"
            Me.lblSubText.Text = "Permissions shown here are global, and apply throughout the DataTrack"
            Me.btnOK.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' When IsNewUser is False the user's existing restrictions are shown unchanged; btnOK is
    ''' enabled here, which puts the form in editing mode.
    ''' </summary>
    Sub New(ByVal xCurrentUser As DataTrack.Components.User, ByVal IsNewUser As Boolean)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        dtFunctions.SetFormLocation(Me)
        Me.CurrentUser = xCurrentUser
        Select Case IsNewUser
            Case True
                ' A type not listed here leaves the restrictions as passed in; if they are
                ' Nothing, Load shows the designer defaults.
                Select Case Me.CurrentUser.User_Type
                    Case TheUserType.Staff
                        Me.CurrentUser.User_SecurityRestrictions = DataTrack.Settings.ModSettings.Profiles_Requester.User_SecurityRestrictions
                    Case TheUserType.Administrator
                        Me.CurrentUser.User_SecurityRestrictions = DataTrack.Settings.ModSettings.Profiles_Administrator.User_SecurityRestrictions
                    Case TheUserType.Technician
                        Me.CurrentUser.User_SecurityRestrictions = DataTrack.Settings.ModSettings.Profiles_Technician.User_SecurityRestrictions
                End Select
                Me.CurrentUser.User_UseDefaultSecurityProfile = False
        End Select
        Me.lblStat.Text = "Permissions and Restrictions for " & Me.CurrentUser.User_Name
        Me.btnOK.Enabled = True
    End Sub
    ''' <summary>
    ''' Recurses through container controls but not into checkboxes, so checkboxes nested in tabs
    ''' and panels are reached at any depth.
    ''' </summary>
    Sub DisableCheckes(ByVal Control As Control)
        Dim ctl As Control
        For Each ctl In Control.Controls
            If TypeOf ctl Is CheckBox Then
                AddHandler ctl.Click, AddressOf OnCheckClick
                ' Detaching the cascade handler keeps the check-all prompt and the clear-all loop
                ' from running in view mode; for the other checkboxes nothing is attached, so
                ' nothing is removed.
                RemoveHandler ctl.Click, AddressOf chkUserModifyWorkOrders_Click
            Else
                DisableCheckes(ctl)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Called from the constructor and again on every Paint, so the tab colours follow the colour
    ''' scheme's current values.
    ''' </summary>
    Sub PaintForm()
        Me.tbGeneralPermissions.BackColor = ColorScheme.modColorScheme.Color_TabBackColor
        Me.tbUserPermissions.BackColor = ColorScheme.modColorScheme.Color_TabBackColor
        Me.tbWorkOrdePermissions.BackColor = ColorScheme.modColorScheme.Color_TabBackColor
    End Sub

    Sub OnCheckClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Click fires after the checkbox has already toggled itself, so flipping Checked again
        ' restores the earlier state and the click has no net effect.
        CType(sender, System.Windows.Forms.CheckBox).Checked = Not (CType(sender, System.Windows.Forms.CheckBox).Checked)
    End Sub

    Private Sub frmRestrictions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Guards both the viewer case with no session restrictions and an editing case where the
        ' profile gave Nothing.
        If CurrentUser Is Nothing OrElse CurrentUser.User_SecurityRestrictions Is Nothing Then Exit Sub
        With CurrentUser.User_SecurityRestrictions

            ' Setting Checked in code does not raise Click, so the check-all prompt never appears
            ' while loading. Setting chkUsersListUserContents does raise CheckedChanged, but
            ' chkUserAccessOtherAccounts is assigned afterwards, so its stored value is what
            ' shows.
            Me.chkUserAddWorkOrders.Checked = .Allow_addWorkOrders
            Me.chkUserDeleteWorkOrders.Checked = .Allow_deleteWorkOrders
            Me.chkCharge.Checked = .Allow_editCharge
            Me.chkDateAssigned.Checked = .Allow_editDateAssigned
            Me.chkDateCompleted.Checked = .Allow_editDateCompleted
            Me.chkDepartment.Checked = .Allow_editDepartment
            Me.chkHours.Checked = .Allow_editHours
            Me.chkLocation.Checked = .Allow_editLocation
            Me.chkPriority.Checked = .Allow_editPriority
            Me.chkProblemDescription.Checked = .Allow_editProblemDescription
            Me.chkProblemResolution.Checked = .Allow_editProblemResolution
            Me.chkRequester.Checked = .Allow_editRequester
            Me.chkStatus.Checked = .Allow_editStatus
            Me.chkSummary.Checked = .Allow_editSummary
            Me.chkTechnician.Checked = .Allow_editTechnician
            Me.chkUserModifyWorkOrders.Checked = .Allow_editWorkOrders
            Me.chkUserModifyDirectory.Checked = .Allow_modifyDirectories
            Me.chkUserWebInterface.Checked = .Allow_webInterface
            Me.chkApprove.Checked = .Allow_approveWorkOrder
            Me.chkUserClientInterface.Checked = .Allow_clientInterface
            Me.chkUserAllowAccessSettings.Checked = .Allow_accessClientSettings
            Me.chkManageArchives.Checked = .Allow_manageArchives
            Me.chkUsersListUserContents.Checked = .Allow_usersListUsersContents
            Me.chkUserAccessOtherAccounts.Checked = .Allow_usersAccessOtherAccounts
            Me.chkUserAddUsers.Checked = .Allow_usersAdd
            Me.chkUserModifyUsers.Checked = .Allow_usersModify
            Me.chkUserDeleteUsers.Checked = .Allow_usersDelete
            Me.chkUserModifySelf.Checked = .Allow_usersModifySelfAccount
        End With

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' In view mode the button is hidden, and this guard also blocks any click that arrives
        ' while editing is off.
        If Me.btnOK.Enabled = False Then Exit Sub

        ' A fresh object is built, so the profile or the earlier restrictions object is never
        ' changed through the checkboxes.
        Dim mRestr As New DataTrack.Components.UserSecurityRestrictions
        With mRestr
            .Allow_addWorkOrders = Me.chkUserAddWorkOrders.Checked
            .Allow_deleteWorkOrders = Me.chkUserDeleteWorkOrders.Checked
            .Allow_editCharge = Me.chkCharge.Checked
            .Allow_editDateAssigned = Me.chkDateAssigned.Checked
            .Allow_editDateCompleted = Me.chkDateCompleted.Checked
            .Allow_editDepartment = Me.chkDepartment.Checked
            .Allow_editHours = Me.chkHours.Checked
            .Allow_editLocation = Me.chkLocation.Checked
            .Allow_editPriority = Me.chkPriority.Checked
            .Allow_editProblemDescription = Me.chkProblemDescription.Checked
            .Allow_editProblemResolution = Me.chkProblemResolution.Checked
            .Allow_editRequester = Me.chkRequester.Checked
            .Allow_editStatus = Me.chkStatus.Checked
            .Allow_editSummary = Me.chkSummary.Checked
            .Allow_editTechnician = Me.chkTechnician.Checked
            .Allow_editWorkOrders = Me.chkUserModifyWorkOrders.Checked
            .Allow_modifyDirectories = Me.chkUserModifyDirectory.Checked
            .Allow_webInterface = Me.chkUserWebInterface.Checked
            .Allow_approveWorkOrder = Me.chkApprove.Checked
            .Allow_clientInterface = Me.chkUserClientInterface.Checked
            .Allow_accessClientSettings = Me.chkUserAllowAccessSettings.Checked
            .Allow_manageArchives = Me.chkManageArchives.Checked
            .Allow_usersListUsersContents = Me.chkUsersListUserContents.Checked
            .Allow_usersAccessOtherAccounts = Me.chkUserAccessOtherAccounts.Checked
            .Allow_usersAdd = Me.chkUserAddUsers.Checked
            .Allow_usersModify = Me.chkUserModifyUsers.Checked
            .Allow_usersDelete = Me.chkUserDeleteUsers.Checked
            .Allow_usersModifySelfAccount = Me.chkUserModifySelf.Checked
        End With
        Me.CurrentUser.User_SecurityRestrictions = mRestr

        ' Setting DialogResult closes a form shown with ShowDialog and returns OK to the caller.
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Returns Cancel without touching CurrentUser, so the user's restrictions stay as they
        ' were.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Runs after the toggle, so Checked is already the new state. Every child of pnlChecks is cast
    ''' to CheckBox, so the panel must hold only checkboxes or the cast throws.
    ''' </summary>
    Private Sub chkUserModifyWorkOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUserModifyWorkOrders.Click
        ' Unchecking clears every sub-permission at once, so no detail flag stays set without the
        ' parent permission.
        If Me.chkUserModifyWorkOrders.Checked = False Then
            Dim i As Integer
            For i = 0 To Me.pnlChecks.Controls.Count - 1
                CType(Me.pnlChecks.Controls.Item(i), CheckBox).Checked = False
            Next
            Exit Sub
        End If

        ' Yes checks every box in pnlChecks. No leaves each box as it was, so the user can then
        ' choose sub-permissions one by one.
        Select Case MessageBox.Show("Would you like to check all of the underlying security restrictions?", "DataTrack", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Case Windows.Forms.DialogResult.Yes
                Dim i As Integer
                For i = 0 To Me.pnlChecks.Controls.Count - 1
                    CType(Me.pnlChecks.Controls.Item(i), CheckBox).Checked = True
                Next
            Case Windows.Forms.DialogResult.No
        End Select


    End Sub

    Private Sub chkUserModifyWorkOrders_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Greys out the sub-permission panel whenever modifying work orders is not allowed.
        Me.pnlChecks.Enabled = Me.chkUserModifyWorkOrders.Checked
    End Sub

    ''' <summary>
    ''' Viewing other accounts requires listing the Users folder, so clearing the list permission
    ''' locks that option, and also clears it when editing.
    ''' </summary>
    Private Sub chkUsersListUserContents_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUsersListUserContents.CheckedChanged
        ' In view mode btnOK is disabled, so only the enabled state changes and the stored flag
        ' stays visible.
        Select Case Me.chkUsersListUserContents.Checked
            Case False
                Me.chkUserAccessOtherAccounts.Enabled = False
                If Me.btnOK.Enabled Then Me.chkUserAccessOtherAccounts.Checked = False
            Case True
                Me.chkUserAccessOtherAccounts.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Reapplies the tab colours on each repaint.
    ''' </summary>
    Private Sub frmRestrictions_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Me.PaintForm()
    End Sub
End Class
