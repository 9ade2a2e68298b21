Imports FenraNor.ColorScheme
Imports FenraNor.DataTrack.Forms
Imports FenraNor.DataTrack.Management

Public Class ctrlUser
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Assigning txtUsername.Text fires TextChanged, which can mark the record unsaved. Add mode
    ''' therefore resets the flag at the end, and Edit mode resets it once the user is loaded.
    ''' </summary>
    Public Sub New(ByVal TabPage As TabPage, ByVal TemporaryUserName As String, ByVal CurrentMode As TheCurrentMode, ByVal UserSecurityRestrictionSettings As DataTrack.Components.UserSecurityRestrictions)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

        'Sets up the current tab page
        Me.CurrentUserTabPage = TabPage

        'Set up the control mode
        Me.CurrentMode = CurrentMode

        'Set up the Current User Name
        Me.CurrentUser.User_Name = TemporaryUserName

        'Set up the textbox
        Me.txtUsername.Text = TemporaryUserName

        'Set up the current temporary name
        Me.CurrentTemporaryUserName = TemporaryUserName

        'Renames the current tab page
        Me.CurrentUserTabPage.Text = TemporaryUserName

        'Sets the user info control
        Me.ctrlUserInfo.UserName = TemporaryUserName

        'Sets up user security restrictions
        Me.CurrentUserSecurityRestrictions = UserSecurityRestrictionSettings

        'Sets the information display
        Me.lstDisplay.SelectedIndex = 1

        'Sets the current image of the tab
        Me.CurrentUserTabPage.ImageIndex = 27

        'Sets the parent of the control to this instance
        Me.ctrlUserInfo.ControlParent = Me

        ' Set up the control based on the current mode
        Select Case Me.CurrentMode
            ' We are adding
            Case TheCurrentMode.Add

                ' Set the user type
                If modForms.frmMain.pnlFenraNor.chkUserRequester.Checked Then
                    ' The profile is taken from whichever user type box is checked on the main
                    ' form, in the order Requester, Administrator, Technician. If none is checked,
                    ' the user keeps its default restrictions and type.
                    Me.CurrentUser.User_SecurityRestrictions = DataTrack.Settings.ModSettings.Profiles_Requester.User_SecurityRestrictions
                    Me.CurrentUser.User_Type = TheUserType.Staff
                ElseIf modForms.frmMain.pnlFenraNor.chkUserAdministrator.Checked Then
                    Me.CurrentUser.User_SecurityRestrictions = DataTrack.Settings.ModSettings.Profiles_Administrator.User_SecurityRestrictions
                    Me.CurrentUser.User_Type = TheUserType.Administrator
                ElseIf modForms.frmMain.pnlFenraNor.chkUserTechnician.Checked Then
                    Me.CurrentUser.User_SecurityRestrictions = DataTrack.Settings.ModSettings.Profiles_Technician.User_SecurityRestrictions
                    Me.CurrentUser.User_Type = TheUserType.Technician
                End If

                ' Set our flags
                Me.CurrentChangesSaved = True

                ' Hide the status panel
                pnlStat.Visible = False

                ' We are editing/viewing
            Case TheCurrentMode.Edit

                ' Render security restrictions
                Me.RenderSecurityRestrictions()

                ' Retrieve the user
                Me.GetUser()

        End Select
    End Sub

#Region " Variables "

#Region " Public "

    ''' <summary>
    ''' Gets  or sets the current user's original user name
    '''</summary>
    ''' <remarks></remarks>
    ''' 
    Public Property CurrentTemporaryUserName() As String
        Get
            Return xCurrentTemporaryUserName
        End Get
        Set(ByVal Value As String)
            xCurrentTemporaryUserName = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets  or sets the current mode of the form
    '''</summary>
    ''' <remarks></remarks>
    ''' 
    Public Property CurrentMode() As TheCurrentMode
        Get
            Return xCurrentMode
        End Get
        Set(ByVal Value As TheCurrentMode)
            xCurrentMode = Value

            ' Edit mode enables printing; Add mode leaves the Print button as it is.
            Select Case Value
                Case TheCurrentMode.Add
                    Me.btnOK.Text = "&Create"
                Case TheCurrentMode.Edit
                    Me.btnOK.Text = "&Save"
                    Me.btnPrint.Enabled = True
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the current tab page
    ''' </summary>
    ''' <remarks></remarks>
    ''' 
    Public Property CurrentUserTabPage() As TabPage
        Get
            Return xCurrentUserTabPage
        End Get
        Set(ByVal Value As TabPage)
            xCurrentUserTabPage = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets if changes have been saved or not
    ''' </summary>
    ''' <remarks></remarks>
    ''' 
    Public Property CurrentChangesSaved() As Boolean
        Get
            Return xCurrentChangesSaved
        End Get
        Set(ByVal Value As Boolean)
            Const xIsChangesSaved As Boolean = True

            xCurrentChangesSaved = Value

            ' The flag drives both this control's OK button and the main form's Save User menu, so
            ' "saved" means there is nothing left to send.
            If Value = False Then
                Me.btnOK.Enabled = True
                modForms.frmMain.mnuSaveUser.Enabled = True
            ElseIf Value = xIsChangesSaved Then
                Me.btnOK.Enabled = False
                modForms.frmMain.mnuSaveUser.Enabled = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the user created/edited (see DataTrack.Components.User for more information).
    ''' </summary>
    ''' <remarks></remarks>
    Public Property CurrentUser() As DataTrack.Components.User
        Get
            Return xCurrentUser
        End Get
        Set(ByVal Value As DataTrack.Components.User)
            xCurrentUser = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets a DataTrack.Components.UserSecurityRestrictions object containing current user security restriction settings.
    ''' </summary>
    ''' <remarks>User security restriction settings dictate what the user can and must do when creating and editing users.  For example, select "Users can not modify anything but their own user name and password" will disable the form from editing fields expect for the user name and password.</remarks>
    ''' 
    Public Property CurrentUserSecurityRestrictions() As DataTrack.Components.UserSecurityRestrictions
        Get
            Return xCurrentUserSecurityRestrictions
        End Get
        Set(ByVal Value As DataTrack.Components.UserSecurityRestrictions)
            xCurrentUserSecurityRestrictions = Value
        End Set
    End Property

#End Region

#Region " Private "

    ' Keep track of the current mode
    Private xCurrentMode As TheCurrentMode = TheCurrentMode.Add
    ''' <summary>
    ''' Created up front so the constructor can set User_Name before any user is loaded.
    ''' </summary>
    Private xCurrentUser As New DataTrack.Components.User
    Private xCurrentTemporaryUserName As String
    Private xCurrentUserSecurityRestrictions As DataTrack.Components.UserSecurityRestrictions

#End Region

#End Region

#Region " Subs / Functions "

    ''' <summary>
    ''' Applies only in Edit mode. Full modify rights enable everything; self-account rights enable
    ''' it only when the logged-on user matches this record, ignoring case; otherwise everything is
    ''' disabled. The main form's user panel and restrictions label follow the same state.
    ''' </summary>
    Sub RenderSecurityRestrictions()
        ' Set the security restrictions
        If Me.CurrentMode = TheCurrentMode.Edit Then
            If CurrentUserSecurityRestrictions.Allow_usersModify Then
                ' Enable everything

                Me.pnlUserInformation.Enabled = True
                modForms.frmMain.pnlFenraNor.pnlMidUserInformation.Enabled = True
                modForms.frmMain.pnlFenraNor.lblUserRestrictions.Enabled = True
                Me.btnPassword.Enabled = True
                Me.ctrlUserInfo.Enabled = True

            ElseIf CurrentUserSecurityRestrictions.Allow_usersModifySelfAccount Then

                ' User can modify own account.  So if the 
                ' current user is equal to logged on user,
                ' allow access.

                If CurrentSession.CurrentUser.User_Name.ToLower = Me.CurrentUser.User_Name.ToLower Then


                    Me.pnlUserInformation.Enabled = True
                    modForms.frmMain.pnlFenraNor.pnlMidUserInformation.Enabled = True
                    modForms.frmMain.pnlFenraNor.lblUserRestrictions.Enabled = True
                    Me.btnPassword.Enabled = True
                    Me.ctrlUserInfo.Enabled = True

                Else

                    Me.pnlUserInformation.Enabled = False
                    modForms.frmMain.pnlFenraNor.pnlMidUserInformation.Enabled = False
                    modForms.frmMain.pnlFenraNor.lblUserRestrictions.Enabled = False
                    Me.btnPassword.Enabled = False
                    Me.ctrlUserInfo.Enabled = False

                End If

            Else
                ' User can modify nothing

                Me.pnlUserInformation.Enabled = False
                modForms.frmMain.pnlFenraNor.pnlMidUserInformation.Enabled = False
                modForms.frmMain.pnlFenraNor.lblUserRestrictions.Enabled = False
                Me.btnPassword.Enabled = False
                Me.ctrlUserInfo.Enabled = False

            End If
        End If

    End Sub

    Sub PaintForm()
        Me.pnlSide.BackColor = modColorScheme.Color_SubColor
        Me.pnlSep.BackColor = modColorScheme.Color_SubColor

        Me.BackColor = modColorScheme.Color_FormBackColor

    End Sub

    Function Add() As Boolean
        ' Think of this as the beginning of the thing...

        ' Check if we have security clearance

        If Me.CurrentUserSecurityRestrictions.Allow_usersAdd Then
            ' We have security clearance.  Run code here...

            ' Add the current department field to history
            Me.AddDepartmentFieldToHistory()
            Me.AddLocationFieldToHistory()

            ' Add all of the users information into the user object
            Me.CurrentUser.User_Name = txtUsername.Text
            Me.CurrentUser.User_FirstName = txtFirst.Text
            Me.CurrentUser.User_LastName = txtLast.Text
            Me.CurrentUser.User_PhoneNumber = txtPhone.Text
            Me.CurrentUser.User_Email = txtEmail.Text
            Me.CurrentUser.User_Department = txtDepartment.Text
            Me.CurrentUser.User_Location = txtLocation.Text
            ' Comments are encoded here and decoded by DecodeString when loaded; both sides must
            ' keep using the same pair.
            Me.CurrentUser.User_Comments = dtFunctions.EncodeString(txtNotes.Text)


            ' The notes list box is the source of truth: the user's notes are cleared and rebuilt
            ' from it on every add or edit.
            Me.CurrentUser.User_Notes.Clear()
            For i As Integer = 0 To Me.ctrlUserInfo.lstNotes.Items.Count - 1
                Me.CurrentUser.User_Notes.Add((Me.ctrlUserInfo.lstNotes.Items(i)))
            Next

            ' Register the user on the server 

            ' We will register the user here.  However, before we register the user, we should
            ' make sure that all of the fields are correctly filled before we send it to the server.

            ' Register the user and check the result
            Dim tmpRequestResponse As TheRequestResponse = DataTrack.RemoteAccess.Service.modService.User_Add(Me.CurrentUser)
            ' After a successful add, the form switches to Edit mode so the next OK sends
            ' User_Edit. The old name is set to the created name, because that is the name the
            ' server now holds.
            Select Case tmpRequestResponse
                Case TheRequestResponse.[True]

                    ' User has been added.

                    ' With the current implementation, the server automaticly stores the uploaded
                    ' data from the user in the database and retains the current connection.  This
                    ' lets for a very initative approch in that no work will be lost, if some error
                    ' on the client is to occur, allowing huge flexiblity and user-friendliness.

                    ' Set the mode of the form to "Edit"
                    Me.CurrentMode = TheCurrentMode.Edit

                    ' Change the flag to true
                    Me.CurrentChangesSaved = True

                    ' set the user temp old user name
                    Me.CurrentTemporaryUserName = Me.CurrentUser.User_Name

                    ' Sets up the user info control
                    Me.ctrlUserInfo.UserName = Me.CurrentTemporaryUserName

                    ' Change the name of the current tab
                    Me.CurrentUserTabPage.Text = Me.CurrentUser.User_Name

                    '''' Add the new user to the list view

                    ' The first question we must ask is if the current view is the Users folder or not.
                    ' If it is, we will add the new user to the list view so he/she can be seen.  If it
                    ' is not the current view, we will add the user to the list (not the listview) contained
                    ' in the main form and add him/her to the listview at a later stage when the controls for
                    ' the Users folder is loaded.

                    ' Retrieve the user ID
                    Me.CurrentUser.User_ID = DataTrack.RemoteAccess.Service.modService.User_GetUserIDByName(Me.CurrentUser.User_Name)

                    ' Check if we have to refresh the listview
                    If dtFunctions.FormatPath(modForms.frmMain.CurrentDirectory) = "\Users" Then

                        ' Lets add the user to the listview
                        modForms.frmMain.AddUserToListView(Me.CurrentUser.GenerateCollectionData, True)

                        ' Update the listviews
                        dtFunctions.RefreshListView(modForms.frmMain.ctrlMain.lstMain)

                    End If

                    ' Return
                    Return True

                Case Else

                    MessageBox.Show(dtFunctions.ErrorGenerator(tmpRequestResponse), _
                                        Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

                    Return False


            End Select

        Else

            ' We do not have security clearance.  Prompt the user
            Dim fAccessDenied As New frmSecurityDialog()
            fAccessDenied.ShowDialog()


        End If
    End Function

    ''' <summary>
    ''' The self-account test reads Allow_usersModifySelfAccount from the edited user object, not
    ''' from CurrentUserSecurityRestrictions. User names are compared in lower case.
    ''' </summary>
    Function Edit(Optional ByVal DisplayErrorMessage As Boolean = True) As TheRequestResponse
        ' Think of this as a save/close operation...

        ' Check if we have security clearance
        If Me.CurrentUserSecurityRestrictions.Allow_usersModify Or _
            (CurrentSession.CurrentUser.User_Name.ToLower = Me.CurrentUser.User_Name.ToLower And _
             Me.CurrentUser.User_SecurityRestrictions.Allow_usersModifySelfAccount) = True Then
            ' We have security clearance.  Run code here...

            ' Add the current department field to history
            Me.AddDepartmentFieldToHistory()
            Me.AddLocationFieldToHistory()

            ' Check if we are modifying our own account
            Me.CheckIfChangingOwnAccount(DisplayErrorMessage)

            ' Add all of the users information into the user object
            Me.CurrentUser.User_Name = txtUsername.Text
            Me.CurrentUser.User_FirstName = txtFirst.Text
            Me.CurrentUser.User_LastName = txtLast.Text
            Me.CurrentUser.User_PhoneNumber = txtPhone.Text
            Me.CurrentUser.User_Email = txtEmail.Text
            Me.CurrentUser.User_Department = txtDepartment.Text
            Me.CurrentUser.User_Location = txtLocation.Text
            Me.CurrentUser.User_Comments = dtFunctions.EncodeString(txtNotes.Text)


            Me.CurrentUser.User_Notes.Clear()
            For i As Integer = 0 To Me.ctrlUserInfo.lstNotes.Items.Count - 1
                Me.CurrentUser.User_Notes.Add((Me.ctrlUserInfo.lstNotes.Items(i)))
            Next

            ' Register the user on the server 

            ' We will register the user here.  However, before we register the user, we should
            ' make sure that all of the fields are correctly filled before we send it to the server.

            ' Register the user and check the result
            Dim tmpRequestResponse As TheRequestResponse = DataTrack.RemoteAccess.Service.modService.User_Edit(Me.CurrentTemporaryUserName, Me.CurrentUser, CurrentUserSecurityRestrictions)
            Select Case tmpRequestResponse
                Case TheRequestResponse.[True]

                    ' User has been edited.

                    ' Check if we have to refresh the listview
                    If dtFunctions.FormatPath(modForms.frmMain.CurrentDirectory) = "\Users" Then

                        ' Lets add the user to the listview
                        modForms.frmMain.EditUserToListView(Me.CurrentTemporaryUserName, Me.CurrentUser.GenerateCollectionData)

                        ' Update the listviews
                        dtFunctions.RefreshListView(modForms.frmMain.ctrlMain.lstMain)

                    End If

                    ' set the user temp old user name
                    Me.CurrentTemporaryUserName = Me.CurrentUser.User_Name

                    ' Set the mode of the form to "Edit"
                    Me.CurrentMode = TheCurrentMode.Edit

                    ' Change the flag to true
                    Me.CurrentChangesSaved = True

                    ' Change the name of the current tab
                    Me.CurrentUserTabPage.Text = Me.CurrentUser.User_Name

                    ' Sets up the user info control
                    Me.ctrlUserInfo.UserName = Me.CurrentTemporaryUserName

                Case Else

                    ' Passing False suppresses both the error box and the own-account password
                    ' balloon.
                    If DisplayErrorMessage Then
                        MessageBox.Show(dtFunctions.ErrorGenerator(tmpRequestResponse), _
                           Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

            End Select

            Return tmpRequestResponse

        Else

            ' We do not have security clearance.  Prompt the user
            Dim fAccessDenied As New frmSecurityDialog()
            fAccessDenied.ShowDialog()


        End If
    End Function

    Function Close()
        ' First we must check if the user has any changes saved.  If so, we will close.  If not we will prompt
        ' to save before closing

        ' Check if the changes are saved

        Const xIsChangesSaved As Boolean = True

        Select Case Me.CurrentChangesSaved
            ' Choosing Yes saves and then calls Close again. If the save fails or is denied, the
            ' flag stays False and the prompt appears again until a save succeeds or the user
            ' picks No or Cancel.
            Case False

                ' Changes are not saved. Prompt to save changes before closing

                Select Case MessageBox.Show("Would you like to save changes made to " & Me.CurrentTemporaryUserName & "?", _
                    Application.ProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, _
                    MessageBoxDefaultButton.Button1)

                    Case DialogResult.Yes

                        ' Save and close

                        ' Save
                        If Me.CurrentMode = TheCurrentMode.Add Then
                            Me.Add()
                        Else
                            Me.Edit()
                        End If

                        ' Close
                        Me.Close()

                    Case DialogResult.No

                        ' Close without saving

                        Me.CurrentChangesSaved = True

                        ' Dispose the Control
                        Me.Dispose()

                        ' Remove the current user tab page
                        modForms.frmMain.tbMain.TabPages.Remove(Me.CurrentUserTabPage)

                    Case DialogResult.Cancel

                        ' Do nothing and return

                End Select

            ' The constant only names the True case; a Boolean has no third value, so one of the
            ' two branches always runs.
            Case xIsChangesSaved

                ' No Changes.  Just Close

                Me.Dispose()

                ' Remove the current user tab page
                modForms.frmMain.tbMain.TabPages.Remove(Me.CurrentUserTabPage)

        End Select

    End Function

    Sub Print()
        Const xTrue As Boolean = True

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' These indexes follow the designer's item order: 0 is "Job History" and 1 is "Notes".
        Select Case Me.lstDisplay.SelectedIndex
            Case 1
                ' Show notes

                DataTrack.Components.PrintExport.print_User(Me.CurrentUser, Nothing, Me.ctrlUserInfo.lstNotes)

            Case 0
                ' Show job history

                Select Case Me.ctrlUserInfo.chkFilter.Checked
                    Case False

                        ' Show all of the work orders

                        DataTrack.Components.PrintExport.print_User(Me.CurrentUser, "Job History: <I>Since Beginning</I>", Me.ctrlUserInfo.lstWorkOrders)

                    Case xTrue

                        ' Show the work orders with the filter

                        DataTrack.Components.PrintExport.print_User(Me.CurrentUser, "Job History Filtered By: <I>" & Me.ctrlUserInfo.lstWoDate.SelectedItem & "</I>, Date(s): <I>" & Me.ctrlUserInfo.txtWoDates.Text & "</I>", Me.ctrlUserInfo.lstWorkOrders)

                End Select

        End Select

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Any field change marks the record unsaved only while the user name is non-blank. A blank or
    ''' whitespace-only user name marks it saved, which disables OK and the Save menu, so it cannot
    ''' be submitted.
    ''' </summary>
    Sub CheckIfFilled()
        ' Checks if the control has all of the fields filled in so it can enable the form

        ' Check if the changes are saved
        If txtUsername.Text.Trim.Length > 0 Then
            Me.CurrentChangesSaved = False
        Else
            Me.CurrentChangesSaved = True
        End If
    End Sub

    ''' <summary>
    ''' Printing stays off until the background load succeeds and re-enables it.
    ''' </summary>
    Sub GetUser()

        ' Disable the print option
        Me.btnPrint.Enabled = False

        ' Start the get user thread
        Dim frmGetUser As New System.Threading.Thread(AddressOf Me.xGetUser)
        frmGetUser.Start()

    End Sub

    ''' <summary>
    ''' Runs on the worker thread started by GetUser. Filling the text boxes fires their TextChanged
    ''' handlers, which mark the record unsaved, so the saved flag is reset only after every field
    ''' is loaded.
    ''' </summary>
    Private Sub xGetUser()

        ' Creates the get user operation
        Dim tmpRequestResponse As TheRequestResponse
        ' tmpRequestResponse is read only when no user object comes back, to explain the failure.
        Dim tmpUser As DataTrack.Components.User = DataTrack.RemoteAccess.Service.modService.User_GetUser(CurrentSession.CurrentUser.User_Name, _
                                                                                                           CurrentSession.CurrentUser.User_Password, _
                                                                                                           Me.CurrentTemporaryUserName, _
                                                                                                           tmpRequestResponse, _
                                                                                                           Me.CurrentUserSecurityRestrictions)

        ' Checks if the user has been retrieved; nothing is rendered once the tab is closed
        Try
            If Not tmpUser Is Nothing Then

                ' Show the user on the UI thread
                Me.Invoke(New del_RenderUser(AddressOf Me.RenderUser), tmpUser)

            Else

                ' Render error

                ' Render the reason of why the server has failed
                Me.Invoke(New del_RenderError(AddressOf Me.RenderError), tmpRequestResponse)
            End If
        Catch ex As InvalidOperationException When Not IsHandleCreated OrElse IsDisposed OrElse Disposing
        End Try


    End Sub

    ''' <summary>
    ''' Fills the form with the retrieved user. Runs on the UI thread.
    ''' </summary>
    Private Sub RenderUser(ByVal tmpUser As DataTrack.Components.User)

            ' Set the user object
            Me.CurrentUser = tmpUser

            ' Set the textboxes
            Me.txtUsername.Text = Me.CurrentUser.User_Name
            ' Only the password's length reaches the screen: a 6-character password shows as six
            ' '7' characters, which the PasswordChar then masks.
            Me.txtUserPassword.Text = New String("7"c, Me.CurrentUser.User_Password.Length)
            Me.txtDepartment.Text = Me.CurrentUser.User_Department
            Me.txtEmail.Text = Me.CurrentUser.User_Email
            Me.txtFirst.Text = Me.CurrentUser.User_FirstName
            Me.txtLast.Text = Me.CurrentUser.User_LastName
            Me.txtLocation.Text = Me.CurrentUser.User_Location
            Me.txtPhone.Text = Me.CurrentUser.User_PhoneNumber

            Dim t As String = Me.CurrentUser.User_Comments
            Me.txtNotes.Text = dtFunctions.DecodeString(t)

            ' Set the user type
            Select Case Me.CurrentUser.User_Type
                Case TheUserType.Administrator
                    modForms.frmMain.pnlFenraNor.chkUserAdministrator.Checked = True
                Case TheUserType.Staff
                    modForms.frmMain.pnlFenraNor.chkUserRequester.Checked = True
                Case TheUserType.Technician
                    modForms.frmMain.pnlFenraNor.chkUserTechnician.Checked = True
            End Select

            ' Clear the control and add the items to the notes list box
            Me.ctrlUserInfo.lstNotes.BeginUpdate()
            Me.ctrlUserInfo.lstNotes.Items.Clear()
            For Each xNote As String In Me.CurrentUser.User_Notes
                Me.ctrlUserInfo.lstNotes.Items.Add(xNote)
            Next
            Me.ctrlUserInfo.lstNotes.EndUpdate()

            ' Disable changes saved
            Me.CurrentChangesSaved = True

            ' Enable print
            Me.btnPrint.Enabled = True

            ' Turn off the status panel
            Me.pnlStat.Visible = False

    End Sub

    ''' <summary>
    ''' The status panel stays over the form with the error text and warning icon. The record is
    ''' marked saved so Close does not prompt and OK stays disabled.
    ''' </summary>
    Sub RenderError(ByVal RequestResponse As TheRequestResponse)

        ' Create a new object
        Me.CurrentUser = New DataTrack.Components.User

        ' Disable and change labels as necessary
        Me.btnClose.Enabled = True

        ' Set up the error and display to the user
        Me.pnlUserInformation.Enabled = False
        modForms.frmMain.pnlFenraNor.pnlMidUserInformation.Enabled = False
        modForms.frmMain.pnlFenraNor.lblUserRestrictions.Enabled = False
        Me.ctrlUserInfo.Enabled = False

        ' Display the error message and image to the user
        Me.lblStat.Text = dtFunctions.ErrorGenerator(RequestResponse)
        Me.imgWarning.Visible = True

        ' Change the current changes saved to true
        Me.CurrentChangesSaved = True

    End Sub

    ''' <summary>
    ''' Blank or whitespace-only departments are skipped. The stored text is not trimmed, and a
    ''' value already found by IndexOf is not added again.
    ''' </summary>
    Sub AddDepartmentFieldToHistory()
        Dim Deptment As String = Me.txtDepartment.Text

        ' Check if the text field is not blank

        If Deptment.Trim.Length > 0 Then

            ' The string is longer than zero, so indeed it has a 
            ' value.  Check if the IndexOf is equal to -1 (value
            ' not found).  If so, add it to the settings list

            If DataTrack.Settings.ModSettings.DepartmentHistory.IndexOf(Deptment) = -1 Then

                ' No match.  Add it to the history list

                DataTrack.Settings.ModSettings.DepartmentHistory.Add(Deptment)

            End If
        End If
    End Sub

    Sub AddLocationFieldToHistory()
        Dim Location As String = Me.txtLocation.Text

        ' Check if the text field is not blank

        If Location.Trim.Length > 0 Then

            ' The string is longer than zero, so indeed it has a 
            ' value.  Check if the IndexOf is equal to -1 (value
            ' not found).  If so, add it to the settings list

            If DataTrack.Settings.ModSettings.LocationHistory.IndexOf(Location) = -1 Then

                ' No match.  Add it to the history list

                DataTrack.Settings.ModSettings.LocationHistory.Add(Location)

            End If
        End If

    End Sub

    Sub CheckIfChangingOwnAccount(ByVal Check As Boolean)
        If Check = True Then
            ' Because txtUsername_TextChanged keeps User_Name in step with the text box, this
            ' compares the name as currently typed, ignoring case.
            If Me.CurrentUser.User_Name.ToLower = CurrentSession.CurrentUser.User_Name.ToLower Then
                ' Lets check if the current users is equal to the our user
                ' (if they are the same, lets warn them (in case they changed their password)
                Application.DoEvents()
                DraderelBalloon.Show("Because you are modifying your own account, if you change your password you will be locked out of the " & Application.ProductName & "." & ControlChars.NewLine & ControlChars.NewLine & "If this is the case, please log off after you have finished modifying your account.", Application.ProductName, BalloonTooltipIcon.Info, Me.btnOK, BalloonAlignment.TopRight, True, False, 15)
            End If
        End If


    End Sub

    Sub RenderMode()
        ' Bold/font
        Select Case Me.ctrlUserInfo.UserInformationMode
            Case TheUserInformationMode.JobHistory
                ' The main form's label for the active display mode is shown in bold, and the
                ' other label in regular type.
                modForms.frmMain.pnlFenraNor.lblViewUserJobHistory.Font = New Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point)
                modForms.frmMain.pnlFenraNor.lblViewUserNotes.Font = New Font("Microsoft Sans Serif", 8.25F)
            Case TheUserInformationMode.Notes
                modForms.frmMain.pnlFenraNor.lblViewUserNotes.Font = New Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point)
                modForms.frmMain.pnlFenraNor.lblViewUserJobHistory.Font = New Font("Microsoft Sans Serif", 8.25F)
        End Select
    End Sub

#End Region

#Region " Form Handles "

    Private Sub ctrlUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Paints the form when it loads
        PaintForm()

        ' Set up the balloon tip
        DraderelBalloon.TabControl = modForms.frmMain.tbMain
    End Sub

    Private Sub ctrlUser_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Start by disabling the form

        Me.btnOK.Enabled = False
        Application.DoEvents()

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Depending on what mode it is, create that 
        Select Case Me.CurrentMode
            Case TheCurrentMode.Add
                ' Create
                Add()

            Case TheCurrentMode.Edit
                ' Edit
                Edit()

        End Select

        ' Enable the form
        Me.btnOK.Enabled = Not Me.CurrentChangesSaved

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub txtNotes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.TextChanged
        Me.CheckIfFilled()
    End Sub

    Private Sub txtDepartment_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDepartment.SelectedIndexChanged
        Me.CheckIfFilled()
    End Sub

    Private Sub txtLocation_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocation.SelectedIndexChanged
        Me.CheckIfFilled()
    End Sub

    Private Sub txtEmail_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmail.TextChanged
        Me.CheckIfFilled()
    End Sub

    Private Sub txtPhone_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhone.TextChanged
        Me.CheckIfFilled()
    End Sub

    Private Sub txtLast_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLast.TextChanged
        Me.CheckIfFilled()
    End Sub

    Private Sub txtFirst_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirst.TextChanged
        Me.CheckIfFilled()
    End Sub

    Private Sub txtUsername_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUsername.TextChanged
        ' User_Name is kept equal to the text box so the own-account checks see the typed name.
        Me.CheckIfFilled()

        ' Set the current user name
        Me.CurrentUser.User_Name = Me.txtUsername.Text
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserPassword.TextChanged
        Me.CheckIfFilled()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtPassword_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserPassword.KeyUp
    End Sub

    Private Sub btnPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPassword.Click
        ' The Enabled check keeps the dialog closed when the button is disabled by security rules.
        If Me.btnPassword.Enabled Then
            Cursor.Current = Cursors.WaitCursor

            Dim f As New frmSetPassword()
            f.lblStat.Text = "Specify a new password for this user"
            Select Case f.ShowDialog
                Case DialogResult.OK

                    ' The new password is stored on the user object at once but reaches the server
                    ' only on the next save. Updating the masked box marks the record unsaved.
                    Me.CurrentUser.User_Password = f.txtPass1.Text
                    Me.txtUserPassword.Text = New String("7"c, f.txtPass1.Text.Length)

                    ' A blank password is accepted; the user only gets a balloon warning.
                    If Me.CurrentUser.User_Password.Length = 0 Then
                        ' Blank password, notify user
                        DraderelBalloon.TabControl = modForms.frmMain.tbMain
                        DraderelBalloon.Show("You have specified a blank password for this user.", "Blank Password", Me.txtUserPassword)
                    End If
            End Select
            f.Dispose()
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub lstDisplay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDisplay.SelectedIndexChanged
        ' The index is assigned straight to the mode, so the item order "Job History", "Notes"
        ' must match the numeric values of TheUserInformationMode.
        Me.ctrlUserInfo.UserInformationMode = Me.lstDisplay.SelectedIndex
        Me.RenderMode()
    End Sub

    ''' <summary>
    ''' The drop-down is rebuilt from the shared history every time it opens, so additions made by
    ''' other user tabs appear, and duplicates are skipped.
    ''' </summary>
    Private Sub txtDepartment_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDepartment.DropDown
        Me.txtDepartment.Items.Clear()
        For Each xDepartment As String In DataTrack.Settings.ModSettings.DepartmentHistory
            If Not Me.txtDepartment.Items.IndexOf(xDepartment) = -1 Then
            Else
                ' if it is not found in the list of com
                Me.txtDepartment.Items.Add(xDepartment)
            End If
        Next
    End Sub

    Private Sub txtDepartment_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDepartment.TextChanged
        Me.CheckIfFilled()
    End Sub

    Private Sub txtLocation_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocation.TextChanged
        Me.CheckIfFilled()
    End Sub

    ''' <summary>
    ''' The drop-down is rebuilt from the shared history each time it opens, skipping duplicates.
    ''' </summary>
    Private Sub txtLocation_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocation.DropDown
        Me.txtLocation.Items.Clear()
        For Each xLocation As String In DataTrack.Settings.ModSettings.LocationHistory
            If Not Me.txtLocation.Items.IndexOf(xLocation) = -1 Then
            Else
                ' if it is not found in the list of com
                Me.txtLocation.Items.Add(xLocation)
            End If
        Next
    End Sub

    Private Sub lblComments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblComments.Click
        Me.txtNotes.Select()
    End Sub

    Private Sub lblDept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDept.Click
        Me.txtDepartment.Select()
    End Sub

    Private Sub lblPhone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPhone.Click
        Me.txtPhone.Select()
    End Sub

    Private Sub lblFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFirst.Click
        Me.txtFirst.Select()
    End Sub

    Private Sub lblUsername_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUsername.Click
        Me.txtUsername.Select()
    End Sub

    Private Sub lblPassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPassword.Click
        Me.btnPassword.Select()
    End Sub

    Private Sub lblLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLast.Click
        Me.txtLast.Select()
    End Sub

    Private Sub lblEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblEmail.Click
        Me.txtEmail.Select()
    End Sub

    Private Sub lblLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLocation.Click
        Me.txtLocation.Select()
    End Sub

    Private Sub ctrlUser_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If modForms.frmMain.Height > 800 Then
        End If

        ' The bottom panel takes a quarter of the height only when the working area is exactly 800
        ' pixels tall, and half otherwise. For a 440-pixel control: 0.5 × 430 = 215, while 0.25 ×
        ' 430 = 107.5, which CInt rounds to 108.
        If Screen.PrimaryScreen.WorkingArea.Height = 800 Then
            Me.pnlBottom.Height = CInt(0.25 * (Me.Height - 10))
        Else
            Me.pnlBottom.Height = CInt(0.5 * (Me.Height - 10))
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Me.Print()
    End Sub

    Private Sub txtPhone_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhone.Leave
        ' Format
        Me.txtPhone.Text = dtFunctions.FormatPhone(Me.txtPhone.Text)
    End Sub

#End Region

    Private xCurrentUserTabPage As TabPage

    Private Delegate Sub del_RenderError(ByVal RequestResponse As TheRequestResponse)

    Private Delegate Sub del_RenderUser(ByVal User As DataTrack.Components.User)

    ''' <summary>
    ''' Starts as False until the constructor, a load or a save sets it.
    ''' </summary>
    Private xCurrentChangesSaved As Boolean

End Class
