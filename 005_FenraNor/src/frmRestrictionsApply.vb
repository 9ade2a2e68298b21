' Shows one user's security restrictions as check boxes and lets the operator edit them. On
' construction it looks up the user selected in the main window's list and copies each restriction
' flag into its check box. The change button copies the boxes back and, once confirmed, closes
' with OK so the caller can read CurrentRestrictions. Event handlers keep dependent boxes
' consistent, and recursive helpers walk the control tree to set, clear or lock every check box.
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Management
Public Class frmRestrictionsApply
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Serves both as the input that GetRestrictions displays and as the result that
    ''' btnChange_Click fills from the boxes.
    ''' </summary>
    Public Property CurrentRestrictions() As UserSecurityRestrictions
        Get
            Return xCurrentRestrictions
        End Get
        Set(ByVal Value As UserSecurityRestrictions)
            xCurrentRestrictions = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts as a new instance, so GetRestrictions still has flags to show when no single user is
    ''' selected or the lookup returns Nothing.
    ''' </summary>
    Private xCurrentRestrictions As New UserSecurityRestrictions
    ''' <summary>
    ''' Recurses through every nested container, attaching OnCheckClick to each check box and
    ''' detaching the work-order prompt handler from it. A CheckBox toggles itself before raising
    ''' Click, and OnCheckClick toggles it back, so a user's click leaves the box unchanged.
    ''' Controls inside a check box are not visited.
    ''' </summary>
    Public Sub DisableCheckes(ByVal Control As Control)
        Dim xControl As Control
        For Each xControl In Control.Controls
            If TypeOf xControl Is CheckBox Then
                AddHandler xControl.Click, AddressOf OnCheckClick
                RemoveHandler xControl.Click, AddressOf chkUserModifyWorkOrders_Click
            Else
                DisableCheckes(xControl)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Called from the Paint handler, so the three tab pages take the scheme's colour again on each
    ''' repaint.
    ''' </summary>
    Public Sub PaintForm()
        tbGeneralPermissions.BackColor = ColorScheme.Color_TabBackColor
        tbUserPermissions.BackColor = ColorScheme.Color_TabBackColor
        tbWorkOrdePermissions.BackColor = ColorScheme.Color_TabBackColor
    End Sub

    Public Sub OnCheckClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim xBox As CheckBox
        xBox = DirectCast(sender, CheckBox)
        xBox.Checked = Not xBox.Checked
    End Sub


    ''' <summary>
    ''' The lookup runs only when exactly one row is selected in the main list and its Tag isn't a
    ''' String. The Tag is then indexed late-bound, and element 1, converted to a string, names the
    ''' user to fetch with the session user's name, password and restrictions. Otherwise, or when no
    ''' user comes back, the existing CurrentRestrictions are shown.
    ''' </summary>
    Public Sub GetRestrictions()
        Dim xItem As ListViewItem
        Dim xResponse As TheRequestResponse
        If DataTrack.Forms.modForms.frmMain.ctrlMain.lstMain.SelectedItems.Count = 1 Then
            xItem = DataTrack.Forms.modForms.frmMain.ctrlMain.lstMain.SelectedItems(0)
            If Not TypeOf xItem.Tag Is String Then
                Dim xUser As User = DataTrack.RemoteAccess.Service.modService.User_GetUser(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, CStr(xItem.Tag(1)), xResponse, CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions)
                If xUser IsNot Nothing Then
                    CurrentRestrictions = xUser.User_SecurityRestrictions
                End If
            End If
        End If

        ' Each of the 28 flags maps to one check box, and btnChange_Click reads the same pairs
        ' back, so a new flag needs a line in both places. Setting Checked raises CheckedChanged,
        ' so a false list-contents flag here also disables and clears the other-accounts box.
        With CurrentRestrictions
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
    End Sub

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        ' The wait cursor covers the remote user lookup that GetRestrictions makes during
        ' construction.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        dtFunctions.SetFormLocation(Me)
        ' Must follow InitializeComponent because it writes to the check boxes created there. It
        ' runs before the form is shown, so the boxes already hold the user's flags when it
        ' appears.
        GetRestrictions()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub


#End Region

    Private Sub frmRestrictions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        ' The click is ignored unless the button is enabled.
        If btnChange.Enabled Then
            Dim xData As UserSecurityRestrictions = CurrentRestrictions
            ' Mirrors the mapping in GetRestrictions box by box, so every flag is overwritten with
            ' the state on screen.
            With xData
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
            ' Yes sets DialogResult to OK and No to Cancel, and either value closes a modally
            ' shown form. Only OK tells the caller to apply CurrentRestrictions.
            Select Case MessageBox.Show("Are you sure you'd like to apply the selected restrictions?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.Yes
                    DialogResult = Windows.Forms.DialogResult.OK
                Case Windows.Forms.DialogResult.No
                    DialogResult = Windows.Forms.DialogResult.Cancel
                Case Else
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Check boxes are set, and any other control is searched for children. The box whose text is
    ''' exactly "Check All" is skipped, so the master box isn't changed from inside its own
    ''' CheckedChanged handler. Each change still raises that box's own handlers.
    ''' </summary>
    Public Sub CheckAll(ByVal Control As Control)
        Dim xControl As Control
        For Each xControl In Control.Controls
            If TypeOf xControl Is CheckBox Then
                If Not xControl.Text = "Check All" Then
                    DirectCast(xControl, CheckBox).Checked = True
                End If
            Else
                CheckAll(xControl)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same walk as CheckAll, but it clears every check box except the one labelled "Check All".
    ''' </summary>
    Public Sub UnCheckAll(ByVal Control As Control)
        Dim xControl As Control
        For Each xControl In Control.Controls
            If TypeOf xControl Is CheckBox Then
                If Not xControl.Text = "Check All" Then
                    DirectCast(xControl, CheckBox).Checked = False
                End If
            Else
                UnCheckAll(xControl)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Closes the dialog without the caller applying any change.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' When the master work-order box ends up cleared, every child of pnlChecks is cleared. When it
    ''' ends up set, the user is asked first, and Yes checks them all. Both loops cast every child
    ''' of pnlChecks to CheckBox, so the panel must hold only check boxes.
    ''' </summary>
    Private Sub chkUserModifyWorkOrders_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserModifyWorkOrders.Click
        Dim y As Integer
        Dim yBox As CheckBox
        If Not chkUserModifyWorkOrders.Checked Then
            For y = 0 To pnlChecks.Controls.Count - 1
                yBox = CType(pnlChecks.Controls.Item(y), CheckBox)
                yBox.Checked = False
            Next
        Else
            Select Case MessageBox.Show("Would you like to check all of the underlying security restrictions?", "DataTrack", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.Yes
                    Dim x As Integer
                    For x = 0 To pnlChecks.Controls.Count - 1
                        yBox = CType(pnlChecks.Controls.Item(x), CheckBox)
                        yBox.Checked = True
                    Next
                Case Windows.Forms.DialogResult.No
                Case Else
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Keeps the panel of detailed work-order boxes usable only while the master work-order box is
    ''' checked.
    ''' </summary>
    Private Sub chkUserModifyWorkOrders_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        pnlChecks.Enabled = chkUserModifyWorkOrders.Checked
    End Sub

    ''' <summary>
    ''' Access to other accounts depends on listing user contents. Clearing the latter disables and
    ''' clears the former. Checking it re-enables the box but leaves it unchecked.
    ''' </summary>
    Private Sub chkUsersListUserContents_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUsersListUserContents.CheckedChanged
        Select Case chkUsersListUserContents.Checked
            Case True
                chkUserAccessOtherAccounts.Enabled = True
            Case False
                chkUserAccessOtherAccounts.Enabled = False
                chkUserAccessOtherAccounts.Checked = False
        End Select
    End Sub

    Private Sub frmRestrictions_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        If Not chkAll.Checked Then
            CheckAll(Me)
        End If
        ' The final Checked state decides the outcome: unchecked ends with every other box
        ' cleared, and checked ends with every other box set.
        Select Case chkAll.Checked
            Case False
                UnCheckAll(Me)
            Case True
                CheckAll(Me)
        End Select
    End Sub
End Class
