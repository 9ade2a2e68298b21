' A dialog for picking users for the work order open in the main window's selected tab: one
' requester by plain selection in staff mode, or several technicians by checkboxes in technician
' mode. Choosing an entry in lstUserType calls GetUsers, which fetches user rows on a background
' thread and hands rendering back to the UI thread, dropping results from any superseded load.
' Typing in txtUserName rebuilds the list from the fetched rows while CheckedUsers keeps the
' checks. OK writes the choice into the work order control and the main panel's textbox, closes
' the dialog, and saves the chosen user type index in settings.
Imports System.Threading
Public Class frmBrowseForUsers

    Sub New(ByVal MainUserType As TheUserType)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        PaintForm()

        ' The CheckBoxes value set here later decides which branch OK takes.
        Select Case MainUserType
            Case TheUserType.Staff
                lstUsers.CheckBoxes = False
            Case TheUserType.Technician : lstUsers.CheckBoxes = True
        End Select
        ' UserType follows lstUserType and picks which list is fetched, while MainUserType keeps
        ' the mode the dialog was opened in.
        UserType = MainUserType
        Me.MainUserType = MainUserType

        dtFunctions.SetFormLocation(Me)
    End Sub

    ''' <summary>
    ''' Each element is an Object() row whose index 1 holds the name that is shown, filtered and
    ''' checked.
    ''' </summary>
    Public Users() As Object
    ''' <summary>
    ''' Holds names of checked users, so checks survive the list being cleared and rebuilt by
    ''' filtering.
    ''' </summary>
    Public CheckedUsers As New ArrayList
    Public UserType As TheUserType
    Public MainUserType As TheUserType
    Public GetUsersThread As Thread
    Public Sub GetUsers()
        pnlHide.Visible = True
        ' If a load is running it is aborted and joined before the field is cleared; the recursive
        ' call then finds Nothing and starts a fresh thread, so it recurses only one level.
        If GetUsersThread Is Nothing Then
            lstUsers.Items.Clear()
            GetUsersThread = New Thread(AddressOf xGetUsers)
            GetUsersThread.Start()
        Else
            GetUsersThread.Abort()
            GetUsersThread.Join()
            GetUsersThread = Nothing
            GetUsers()
        End If
    End Sub
    Private Sub xGetUsers()
        ' An abort is swallowed, and an InvalidOperationException is ignored only once the form
        ' has no handle or is being disposed; any other error is reported to the user.
        Try
            ' The fetch runs off the UI thread; Users is read on the UI thread only after the
            ' Invoke below.
            Users = DataTrack.RemoteAccess.Service.modService.User_GetUsers(UserType)
            Thread.Sleep(250)
            ' Passing this thread lets RenderUsersFor tell whether a newer GetUsers call has
            ' replaced it.
            Me.Invoke(New Action(Of Thread)(AddressOf RenderUsersFor), Thread.CurrentThread)
        Catch ex As ThreadAbortException
        Catch ex As InvalidOperationException When Not IsHandleCreated OrElse IsDisposed OrElse Disposing
        Catch ex As Exception
            ' BeginInvoke queues the message without blocking the worker, and ShowLoadError hides
            ' the loading overlay.
            Me.BeginInvoke(New Action(Of String)(AddressOf ShowLoadError), ex.Message)
        End Try
    End Sub
    Private Sub RenderUsersFor(ByVal source As Thread)
        ' If the user type changes twice quickly, the first thread's result arrives with a thread
        ' that no longer matches GetUsersThread and is skipped.
        If source Is GetUsersThread Then RenderUsers()
    End Sub
    Private Sub ShowLoadError(ByVal message As String)
        pnlHide.Visible = False
        MessageBox.Show(message)
    End Sub
    Sub PaintForm()
        pnlHeader.BackColor = ColorScheme.modColorScheme.Color_SubColor
        pnlSep.BackColor = ColorScheme.modColorScheme.Color_SubColor
    End Sub
    Private Sub RenderUsers()
        If Users IsNot Nothing Then
            For Each srccontact As Object() In Users
                Dim lviCurrent As New ListViewItem
                ' Checks are restored only in technician mode, matching the name against
                ' CheckedUsers.
                If MainUserType = TheUserType.Technician AndAlso CheckedUsers.IndexOf(srccontact(1)) > -1 Then lviCurrent.Checked = True
                lviCurrent.Text = CStr(srccontact(1))
                lstUsers.Items.Add(lviCurrent)
            Next
        End If
        dtFunctions.RefreshListView(lstUsers)
        txtUserName.Select()
        ' Hides the overlay that GetUsers showed when the load began.
        pnlHide.Visible = False
    End Sub
    Private Sub frmUsers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The checks are kept in a copy, which OK hands to the work order.
        CheckedUsers = New ArrayList(CheckedUsers)
        PaintForm()
        ' Setting SelectedIndex raises lstUserType_SelectedIndexChanged when the value changes,
        ' and that handler starts the first load.
        Select Case UserType
            Case TheUserType.Staff : lstUserType.SelectedIndex = DataTrack.Settings.ModSettings.BrowseForRequestersUserType
            Case TheUserType.Technician : lstUserType.SelectedIndex = DataTrack.Settings.ModSettings.BrowseForTechniciansUserType
        End Select
        txtUserName.Select()
    End Sub
    Private Sub frmBrowseForUsers_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub
    Sub OK()
        If lstUsers.CheckBoxes = True Then
            ' Nothing is written or closed unless the selected tab's first control is a work
            ' order, but the settings below are still saved.
            If TypeOf DataTrack.Forms.modForms.frmMain.tbMain.SelectedTab.Controls.Item(0) Is ctrlWorkOrder Then
                Dim x As ListViewItem
                ' CheckedUsers is rebuilt from the items currently in the list.
                CheckedUsers.Clear()
                For Each x In lstUsers.Items
                    If x.Checked = True Then CheckedUsers.Add(x.Text)
                Next
                Dim froCurrentCtrlWorkOrder As ctrlWorkOrder = CType(DataTrack.Forms.modForms.frmMain.tbMain.SelectedTab.Controls.Item(0), ctrlWorkOrder)

                ' The work order receives this same ArrayList instance, and only when the current
                ' user may edit technicians.
                If froCurrentCtrlWorkOrder.CurrentUser.User_SecurityRestrictions.Allow_editTechnician = True Then froCurrentCtrlWorkOrder.CurrentWorkOrder.WoTechnician = CheckedUsers
                froCurrentCtrlWorkOrder.CheckIfFilled()
                froCurrentCtrlWorkOrder.CurrentChangesSaved = False

                'this is done so that if the user does not have security to modify the technician(s) for the current work order, it will still show their name(s) in the textbox...and it works
                DataTrack.Forms.modForms.frmMain.pnlFenraNor.txtTechnicianName.Text = GenerateTechnicianString(True)

                Me.Close()
            End If
        Else 'if not allow to select multiple users
            If TypeOf DataTrack.Forms.modForms.frmMain.tbMain.SelectedTab.Controls.Item(0) Is ctrlWorkOrder Then
                Dim froCurrentCtrlWorkOrder As ctrlWorkOrder = CType(DataTrack.Forms.modForms.frmMain.tbMain.SelectedTab.Controls.Item(0), ctrlWorkOrder)
                If froCurrentCtrlWorkOrder.CurrentUser.User_SecurityRestrictions.Allow_editRequester = True Then
                    ' No selection, or more than one, clears the requester.
                    If lstUsers.SelectedItems.Count = 1 Then
                        froCurrentCtrlWorkOrder.CurrentWorkOrder.WoRequester = lstUsers.SelectedItems.Item(0).Text
                        DataTrack.Forms.modForms.frmMain.pnlFenraNor.txtRequesterName.Text = lstUsers.SelectedItems.Item(0).Text
                    Else
                        froCurrentCtrlWorkOrder.CurrentWorkOrder.WoRequester = ""
                        DataTrack.Forms.modForms.frmMain.pnlFenraNor.txtRequesterName.Text = ""
                    End If
                End If
                froCurrentCtrlWorkOrder.CheckIfFilled()
                froCurrentCtrlWorkOrder.CurrentChangesSaved = False
                Me.Close()
            End If
        End If

        ' Runs whether or not a work order was updated, so the chosen type is reused next time.
        Select Case MainUserType
            Case TheUserType.Staff : DataTrack.Settings.ModSettings.BrowseForRequestersUserType = lstUserType.SelectedIndex
            Case TheUserType.Technician : DataTrack.Settings.ModSettings.BrowseForTechniciansUserType = lstUserType.SelectedIndex
        End Select
    End Sub
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        OK()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    Private Sub txtUserName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserName.TextChanged
        If Users Is Nothing Then Exit Sub
        ' Before the list is cleared, checks on the visible items are merged into CheckedUsers so
        ' they survive the new filter.
        Dim Filters As ArrayList = dtFunctions.GetStrings(txtUserName.Text)
        For Each x As ListViewItem In lstUsers.Items
            If x.Checked AndAlso CheckedUsers.IndexOf(x.Text) = -1 Then CheckedUsers.Add(x.Text)
            If Not x.Checked Then CheckedUsers.Remove(x.Text)
        Next
        lstUsers.Items.Clear()

        For Each Users As Object() In Me.Users
            ' Blank or whitespace-only text shows every user.
            Dim FilterLength As Integer = txtUserName.Text.Trim.Length
            If FilterLength = 0 Then
                Dim lviAll As New ListViewItem
                If CheckedUsers.IndexOf(Users(1)) > -1 Then lviAll.Checked = True
                lviAll.Text = CStr(Users(1))
                lstUsers.Items.Add(lviAll)
            Else
                Dim Filter As String
                ' A user is shown when the name contains any string from GetStrings, ignoring
                ' case; Exit For stops a name that matches several strings from being added twice.
                For Each Filter In Filters
                    If InStr(CStr(Users(1)).ToLower, Filter.ToLower) Then
                        Dim lviCurrent As New ListViewItem
                        If CheckedUsers.IndexOf(Users(1)) > -1 Then lviCurrent.Checked = True
                        lviCurrent.Text = CStr(Users(1))
                        lstUsers.Items.Add(lviCurrent)
                        Exit For
                    End If
                Next
            End If
        Next
        ' Preselecting the first match lets OK in staff mode take it without a click.
        If lstUsers.Items.Count > 0 Then lstUsers.Items.Item(0).Selected = True

        dtFunctions.RefreshListView(lstUsers)
    End Sub

    ''' <summary>
    ''' With commas, {"Ann","Bob"} gives "Ann, Bob": the item at index 0 starts the string and later
    ''' ones add ", ". Without commas each name gets a leading space, giving " Ann Bob". An empty
    ''' list returns Nothing.
    ''' </summary>
    Function GenerateTechnicianString(ByVal WithCommas As Boolean)
        Dim blnWithCommas As Boolean = True
        Dim strResults As String
        For Each str As String In CheckedUsers
            If WithCommas = False Then
                strResults &= " " & str
            Else
                If WithCommas = blnWithCommas Then
                    Dim intIndexOf As Integer = CheckedUsers.IndexOf(str)
                    If intIndexOf = 0 Then
                        strResults = str
                    Else
                        strResults &= ", " & str
                    End If

                End If
            End If
        Next
        Return strResults
    End Function
    Private Sub lstUsers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstUsers.SelectedIndexChanged

    End Sub
    Private Sub lstUserType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstUserType.SelectedIndexChanged
        ' The list's item order must match TheUserType's numeric values, since the index is used
        ' as the type.
        UserType = lstUserType.SelectedIndex
        GetUsers()
    End Sub

    ''' <summary>
    ''' Double-clicking a user confirms the same way as the OK button.
    ''' </summary>
    Private Sub lstUsers_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstUsers.DoubleClick
        OK()
    End Sub
End Class
