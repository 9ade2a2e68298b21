Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Forms.modForms
Imports FenraNor.DataTrack.Organization.modOrganization
Imports ColorScheme = FenraNor.ColorScheme.modColorScheme

''' <summary>
''' Dialog for creating a new user or editing an existing one, chosen by the user ID given to the
''' constructor. Setting CurrentUserID picks Add or Edit mode and fills CurrentUser, which the rest
''' of the form then reads and changes. In Add mode CurrentUser is a new User; in Edit mode it is
''' loaded through UserManagement.GetUser and its values are copied into the text boxes and check
''' boxes. The OK button checks that the two passwords match and that the name is free, then hands
''' off to User_Add or User_Edit, which copy the fields back into CurrentUser and save it. The
''' Restrictions button edits CurrentUser's security restrictions in a child dialog before OK is
''' pressed, so they are saved along with the other fields.
''' </summary>
Public Class frmUserAddEdit

    Public Sub New(ByVal UserID As Integer)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' PaintForm and the CurrentUserID assignment both touch controls, so they must run after
        ' InitializeComponent has created them.
        PaintForm()
        dtFunctions.SetFormLocation(Me)

        Me.CurrentUserID = UserID

        ' An ID of 0 means a new user, so it gives "Add User"; any other value, such as 5, gives
        ' "Edit User". The mode itself is set by the CurrentUserID setter above.
        Select Case UserID
            Case 0
                Me.Text = "Add User"
            Case Else
                Me.Text = "Edit User"
        End Select
    End Sub

#Region "# Variables "

    Private xCurrentMode As TheCurrentMode = TheCurrentMode.Add
    Private xCurrentUserID As Integer

    ''' <summary>
    ''' CurrentUser is the one User object this form changes; the restrictions dialog and the save
    ''' paths both work on it.
    ''' </summary>
    Private xCurrentUser As User

#End Region

#Region "# Properties "

    Public Property CurrentMode() As TheCurrentMode
        Get
            Return xCurrentMode
        End Get
        Set(ByVal Value As TheCurrentMode)
            xCurrentMode = Value
        End Set
    End Property

    Public Property CurrentUser() As User
        Get
            Return xCurrentUser
        End Get
        Set(ByVal Value As User)
            xCurrentUser = Value
        End Set
    End Property

    Public Property CurrentUserID() As Integer
        Get

        End Get
        Set(ByVal Value As Integer)
            xCurrentUserID = Value

            ' Any failure while loading, including a null user from GetUser, disables OK so that a
            ' partly loaded user cannot be saved.
            Try
                If Value <> 0 Then
                    CurrentMode = TheCurrentMode.Edit
                    CurrentUser = UserManagement.GetUser(Value)

                    txtName.Text = CurrentUser.User_Name
                    txtPass1.Text = CurrentUser.User_Password
                    txtPass2.Text = CurrentUser.User_Password

                    ' Only one role box is checked here; a type other than these three leaves all
                    ' three boxes as the designer set them.
                    Select Case CurrentUser.User_Type
                        Case TheUserType.Administrator
                            chkUserAdministrator.Checked = True
                        Case TheUserType.Staff
                            chkUserStandard.Checked = True
                        Case TheUserType.Technician
                            chkUserTechnician.Checked = True
                    End Select
                Else
                    CurrentMode = TheCurrentMode.Add
                    CurrentUser = New User
                End If
            Catch Ex As Exception
                btnOK.Enabled = False
                MessageBox.Show("An error occurred while loading the user. Please try again.", _
                                "DataCenter", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Set
    End Property

#End Region

#Region "# User Actions "

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor.Current = Cursors.WaitCursor

        Select Case CurrentMode
            Case TheCurrentMode.Add
                ' If the two password boxes differ, both are cleared and focus goes back to the
                ' first, so the user has to type both again.
                If txtPass1.Text = txtPass2.Text Then
                    ' In Add mode, any existing user with the typed name blocks the add.
                    Dim tmpUser As User = UserManagement.GetUser(txtName.Text)

                    If tmpUser Is Nothing Then
                        'User Doesn't Exist -- ADD USER
                        User_Add()
                    Else
                        MessageBox.Show("There is already a user with the name specified.  Please use a " &
                                        "different name.", Application.ProductName, MessageBoxButtons.OK, _
                                        MessageBoxIcon.Warning)
                    End If
                Else
                    txtPass1.Clear()
                    txtPass2.Clear()
                    MessageBox.Show("The passwords typed do not match.  Please retype them.", _
                                    "DataCenter", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtPass1.Select()
                End If
            Case TheCurrentMode.Edit
                If txtPass1.Text = txtPass2.Text Then
                    ' In Edit mode, the edit goes ahead if no user has the typed name.
                    Dim tmpUser As User = UserManagement.GetUser(txtName.Text)

                    If tmpUser Is Nothing Then
                        'User Doesn't Exist -- Perform EDIT
                        User_Edit()
                    Else
                        ' When a user is found, the edit still goes ahead if that name equals the
                        ' current user's own name ignoring case, e.g. stored "JSmith" and typed
                        ' "jsmith". A name held by another user ends in an error message.
                        If tmpUser.User_Name.ToLower = CurrentUser.User_Name.ToLower Then
                            'They have not changed their name so skip this.
                            User_Edit()
                        Else
                            MessageBox.Show("An error occurred while processing the request. Please try " & _
                                            "again.", "DataCenter", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    End If
                Else
                    txtPass1.Clear()
                    txtPass2.Clear()
                    MessageBox.Show("The passwords typed do not match.  Please retype them.", _
                                    "DataCenter", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtPass1.Select()
                End If
        End Select

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

#End Region

#Region "# User Manage Functions "

    ''' <summary>
    ''' The name is checked for restricted characters before any field is copied. On a bad name,
    ''' CurrentUser stays unchanged and the form stays open.
    ''' </summary>
    Sub User_Add()
        If StringContainsInvalidCharacters(txtName.Text, RestrictedCharacters) Then
            MessageBox.Show("The username you have specified contains one or more of the following invalid " &
                            "characters: " & vbNewLine & vbNewLine & "\ / : * ? "" < > |", Application. _
                            ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            CurrentUser.User_Name = txtName.Text
            CurrentUser.User_Password = txtPass1.Text

            ' If more than one box is checked, Staff takes priority, then Administrator, then
            ' Technician. If none is checked, User_Type keeps the value it already had.
            If chkUserStandard.Checked Then
                CurrentUser.User_Type = TheUserType.Staff
            ElseIf chkUserAdministrator.Checked Then
                CurrentUser.User_Type = TheUserType.Administrator
            ElseIf chkUserTechnician.Checked Then
                CurrentUser.User_Type = TheUserType.Technician
            End If

            ' AddUser returning 0 is treated as failure: the form stays open with its data. Any
            ' other value counts as success.
            Dim Side As Integer = UserManagement.AddUser(CurrentUser)
            Select Case Side
                Case 0
                    MessageBox.Show("An error occurred while processing the request. Please try again.", _
                                    "DataCenter", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case Else
                    ' The main form's list is updated only when that form exists; either way this
                    ' dialog then closes.
                    If Not (DataTrack.Forms.modForms.frmMain Is Nothing) Then DataTrack.Forms.modForms.frmMain.AddUserToListBox(CurrentUser)
                    Me.Close()
            End Select
        End If
    End Sub

    Sub User_Edit()
        If StringContainsInvalidCharacters(txtName.Text, RestrictedCharacters) Then
            MessageBox.Show("The username you have specified contains one or more of the following invalid " &
                            "characters: " & vbNewLine & vbNewLine & "\ / : * ? "" < > |", Application. _
                            ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' The old name is taken before CurrentUser is overwritten, so the rename call below
            ' gets both the old and the new name.
            Dim OldName As String = CurrentUser.User_Name
            CurrentUser.User_Name = txtName.Text
            CurrentUser.User_Password = txtPass1.Text

            If chkUserStandard.Checked Then
                CurrentUser.User_Type = TheUserType.Staff
            ElseIf chkUserAdministrator.Checked Then
                CurrentUser.User_Type = TheUserType.Administrator
            ElseIf chkUserTechnician.Checked Then
                CurrentUser.User_Type = TheUserType.Technician
            End If

            ' The user is not saved through UserManagement here. The main form's list is updated,
            ' the name change goes to UpdateFileSystemForNewUserName, and ChangeNotSaved is called
            ' before closing.
            If Not (DataTrack.Forms.modForms.frmMain Is Nothing) Then DataTrack.Forms.modForms.frmMain.EditUserToListBox(CurrentUser)

            UserManagement.UpdateFileSystemForNewUserName(OldName, txtName.Text)

            ChangeNotSaved()
            Me.Close()
        End If
    End Sub

    Sub PaintForm()
        tbInformation.BackColor = ColorScheme.Color_TabBackColor
    End Sub

    Private Sub chkUserTechnician_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUserTechnician.CheckedChanged

    End Sub

    Private Sub chkUserAdministrator_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUserAdministrator.CheckedChanged

    End Sub

    Private Sub chkUserStandard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUserStandard.CheckedChanged

    End Sub

    Private Sub btnRestrictions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestrictions.Click
        Cursor.Current = Cursors.WaitCursor

        ' The second argument is True only in Add mode, so the restrictions dialog is told whether
        ' the user is new.
        Dim frmRestrict As New frmRestrictions(CurrentUser, CurrentMode = TheCurrentMode.Add)
        Select Case frmRestrict.ShowDialog()
            Case DialogResult.OK
                ' Only the restrictions are copied back, and only when the dialog returns OK;
                ' cancelling leaves CurrentUser as it was.
                CurrentUser.User_SecurityRestrictions = frmRestrict.CurrentUser.User_SecurityRestrictions
        End Select

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub frmUserAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtName.Select()
    End Sub

    Private Sub lblName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblName.Click
        txtName.Select()
    End Sub

    Private Sub lblPass1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPass1.Click
        txtPass1.Select()
    End Sub

    Private Sub lblPass2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPass2.Click
        txtPass2.Select()
    End Sub

    ''' <summary>
    ''' The tab background colour is applied again on every repaint, not only when the form is
    ''' built.
    ''' </summary>
    Private Sub frmUserAddEdit_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

#End Region

End Class
