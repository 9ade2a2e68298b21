Imports FenraNor.DataTrack.Organization
Imports FenraNor.DataTrack.Forms

Namespace DataTrack.Components
''' <summary>
''' Shared helpers over the shared Collection: looking up users, checking logins and folder access,
''' adding and deleting users with id assignment, gathering job history from the folder tree, and
''' carrying a user rename through folders and shadow copies.
''' </summary>
Public Class UserManagement
    ''' <summary>
    ''' Finds the user by name, ignoring case, then checks the password with PasswordMatches. An
    ''' unknown name, a wrong password and any exception all return [False], so a caller cannot tell
    ''' these cases apart.
    ''' </summary>
    Public Shared Function UserAuthenticated(ByVal UserName As String, _
                                             ByVal Password As String) As TheRequestResponse

        Try
            Dim User As User = GetUser(UserName)
            If Not User Is Nothing Then
                If PasswordMatches(User.User_Password, Password) Then
                    Return TheRequestResponse.[True]
                Else : Return TheRequestResponse.[False]
                End If
            Else : Return TheRequestResponse.[False]
            End If
        Catch Ex As Exception
            Return TheRequestResponse.[False]
        End Try
    End Function
    ''' <summary>
    ''' Makes the same check as the two-argument overload, and on success also returns the user's
    ''' security restrictions through the ByRef parameter.
    ''' </summary>
    Public Shared Function UserAuthenticated(ByVal UserName As String, _
                                             ByVal Password As String, _
                                             ByRef UserSecurityRestrictions As UserSecurityRestrictions) As TheRequestResponse

        Try
            Dim User As User = GetUser(UserName)
            If Not User Is Nothing Then
                If PasswordMatches(User.User_Password, Password) Then
                    ' Written only on the success path. On every [False] result the caller's
                    ' variable keeps the value it had before the call.
                    UserSecurityRestrictions = User.User_SecurityRestrictions
                    Return TheRequestResponse.[True]
                Else : Return TheRequestResponse.[False]
                End If
            Else : Return TheRequestResponse.[False]
            End If
        Catch Ex As Exception
            Return TheRequestResponse.[False]
        End Try
    End Function
    ''' <summary>
    ''' Adds a folder check after the password check. A Nothing folder is denied. A folder whose
    ''' FolderType is not Folder is allowed, and so is an unrestricted Folder. A restricted Folder
    ''' is allowed only for users named in its permission entries.
    ''' </summary>
    Public Shared Function UserAuthenticated(ByVal UserName As String, _
                                             ByVal Password As String, _
                                             ByVal Folder As Folder) As TheRequestResponse

        Try
            Dim User As User = GetUser(UserName)
            If Not User Is Nothing Then
                If PasswordMatches(User.User_Password, Password) Then
                    If Not Folder Is Nothing Then
                        Select Case Folder.FolderType
                            Case TheFolderType.Folder
                                Select Case Folder.FolderIsRestricted
                                    Case False
                                        Return TheRequestResponse.[True]
                                    Case True

                                        For Each PermissionEntry As FolderPermissionEntry In Folder.FolderPermissionEntries
                                            ' Names are compared in lower case, so "Ann" matches
                                            ' an entry for "ANN". A matching entry grants access
                                            ' whatever its Read, Write or other flags hold.
                                            If PermissionEntry.User.ToLower = UserName.ToLower Then
                                                Return TheRequestResponse.[True]
                                            End If
                                        Next
                                        Return TheRequestResponse.[False]
                                End Select
                            ' Every other folder type, WorkOrders included, passes here once the
                            ' password has matched.
                            Case Else
                                Return TheRequestResponse.[True]
                        End Select
                    Else
                        Return TheRequestResponse.[False]
                    End If
                Else : Return TheRequestResponse.[False]
                End If
            Else : Return TheRequestResponse.[False]
            End If
        Catch Ex As Exception
            Return TheRequestResponse.[False]
        End Try
    End Function
    ''' <summary>
    ''' Works like the folder overload, but also hands back the permission entry behind the result.
    ''' Here WorkOrders folders get the same restriction check as plain folders instead of passing
    ''' automatically.
    ''' </summary>
    Public Shared Function UserAuthenticated(ByVal UserName As String, _
                                             ByVal Password As String, _
                                             ByVal Folder As Folder, _
                                             ByRef PermissionEntry As FolderPermissionEntry) As TheRequestResponse

        Try
            Dim User As User = GetUser(UserName)
            If Not User Is Nothing Then
                If PasswordMatches(User.User_Password, Password) Then
                    If Not Folder Is Nothing Then
                        Select Case Folder.FolderType
                            Case TheFolderType.Folder
                                Select Case Folder.FolderIsRestricted
                                    Case False
                                        ' An unrestricted folder yields a new entry with
                                        ' FolderPermissionEntry's default flags, not one stored on
                                        ' the folder.
                                        PermissionEntry = New FolderPermissionEntry
                                        Return TheRequestResponse.[True]
                                    Case True
                                        ' The ByRef parameter itself is the loop variable, so on a
                                        ' match the caller receives the folder's own matching
                                        ' entry object.
                                        For Each PermissionEntry In Folder.FolderPermissionEntries
                                            If PermissionEntry.User.ToLower = UserName.ToLower Then
                                                Return TheRequestResponse.[True]
                                            End If
                                        Next
                                        ' When nothing matched, the loop has left the parameter
                                        ' holding the last entry in the list, or unchanged if the
                                        ' list is empty. It is therefore replaced with an entry
                                        ' that denies everything.
                                        PermissionEntry = New FolderPermissionEntry
                                        PermissionEntry.Write = False
                                        PermissionEntry.Read = False
                                        PermissionEntry.Modify = False
                                        PermissionEntry.Delete = False
                                        PermissionEntry.ListContents = False
                                        Return TheRequestResponse.[False]
                                End Select
                            Case TheFolderType.WorkOrders
                                Select Case Folder.FolderIsRestricted
                                    Case False
                                        PermissionEntry = New FolderPermissionEntry
                                        Return TheRequestResponse.[True]
                                    Case True
                                        For Each PermissionEntry In Folder.FolderPermissionEntries
                                            If PermissionEntry.User.ToLower = UserName.ToLower Then
                                                Return TheRequestResponse.[True]
                                            End If
                                        Next
                                        PermissionEntry = New FolderPermissionEntry
                                        PermissionEntry.Write = False
                                        PermissionEntry.Read = False
                                        PermissionEntry.Modify = False
                                        PermissionEntry.Delete = False
                                        PermissionEntry.ListContents = False
                                        Return TheRequestResponse.[False]
                                End Select
                            ' Other folder types pass with a default entry, as the unrestricted
                            ' case does.
                            Case Else
                                PermissionEntry = New FolderPermissionEntry
                                Return TheRequestResponse.[True]
                        End Select
                    Else
                        PermissionEntry = New FolderPermissionEntry
                        PermissionEntry.Write = False
                        PermissionEntry.Read = False
                        PermissionEntry.Modify = False
                        PermissionEntry.Delete = False
                        PermissionEntry.ListContents = False
                        Return TheRequestResponse.[False]
                    End If
                Else
                    PermissionEntry = New FolderPermissionEntry
                    PermissionEntry.Write = False
                    PermissionEntry.Read = False
                    PermissionEntry.Modify = False
                    PermissionEntry.Delete = False
                    PermissionEntry.ListContents = False
                    Return TheRequestResponse.[False]
                End If
            Else
                PermissionEntry = New FolderPermissionEntry
                PermissionEntry.Write = False
                PermissionEntry.Read = False
                PermissionEntry.Modify = False
                PermissionEntry.Delete = False
                PermissionEntry.ListContents = False
                Return TheRequestResponse.[False]
            End If
        Catch Ex As Exception
            ' This path too leaves a non-Nothing entry with every flag False. Every [False] return
            ' hands back such an entry, so the caller's variable is never left as the last loop
            ' item or as Nothing.
            PermissionEntry = New FolderPermissionEntry
            PermissionEntry.Write = False
            PermissionEntry.Read = False
            PermissionEntry.Modify = False
            PermissionEntry.Delete = False
            PermissionEntry.ListContents = False
            Return TheRequestResponse.[False]
        End Try
    End Function
    ''' <summary>
    ''' If either side is Nothing the check fails. Otherwise the comparison is ordinal and
    ''' case-sensitive, so "Secret" against "secret" is False, even though user names in this class
    ''' are matched ignoring case.
    ''' </summary>
    Private Shared Function PasswordMatches(ByVal Stored As String, ByVal Supplied As String) As Boolean
        If Stored Is Nothing OrElse Supplied Is Nothing Then Return False
        Return String.Equals(Stored, Supplied, StringComparison.Ordinal)
    End Function
    ''' <summary>
    ''' Walks Users by index and returns the first user whose User_ID equals the id. Nothing entries
    ''' are skipped. No match, or any exception, returns Nothing.
    ''' </summary>
    Public Shared Function GetUser(ByVal UserID As Integer) As User
        Try
            For X As Integer = 0 To Collection.Users.Count - 1
                ' CType throws for an entry that is not a User. The Catch then turns the whole
                ' lookup into Nothing.
                Dim User As User = CType(Collection.Users(X), User)
                If Not User Is Nothing Then
                    If User.User_ID = UserID Then
                        Return User
                    End If
                End If
            Next
            Return Nothing
        Catch Ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The first user whose name equals UserName, after both are lower-cased, is returned. A
    ''' Nothing UserName, or any user whose User_Name is Nothing, throws inside the loop and makes
    ''' the lookup return Nothing.
    ''' </summary>
    Public Shared Function GetUser(ByVal UserName As String) As User
        Try
            For Each User As User In Collection.Users
                If Not User Is Nothing Then
                    Dim ThisUsername As String = User.User_Name.ToLower
                    If ThisUsername = UserName.ToLower Then
                        Return User
                    End If
                End If
            Next
            Return Nothing
        Catch Ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The shared UserIds counter is raised first and then stamped on the user. With the counter at
    ''' 4, the new user gets id 5 and the counter stays at 5. The delete methods never lower it, so
    ''' this class does not hand out an id twice.
    ''' </summary>
    Public Shared Function AddUser(ByVal User As User) As Integer
        Try
            ' A Nothing user skips the block and the function falls through. It then returns
            ' Integer's default of 0, the same value as the failure path.
            If Not User Is Nothing Then
                Collection.UserIds += 1
                User.User_ID = Collection.UserIds
                Collection.Users.Add(User)
                ' ChangeNotSaved is reached only after the user has actually been added.
                ChangeNotSaved()
                Return User.User_ID
            End If
        Catch Ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Removes the first user whose name matches, ignoring case. When none matches, the function
    ''' falls through to Boolean's default, False.
    ''' </summary>
    Public Shared Function DeleteUser(ByVal UserName As String) As Boolean
        Try
            For Each User As User In Collection.Users
                If User.User_Name.ToLower = UserName.ToLower Then
                    ' Returning right after Remove ends the For Each before its enumerator can
                    ' step over a list that has just changed.
                    Collection.Users.Remove(User)
                    ChangeNotSaved()
                    Return True
                End If
            Next
        Catch Ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Works like the name overload but matches on User_ID. Unlike GetUser, a Nothing entry in
    ''' Users throws here, and the Catch returns False.
    ''' </summary>
    Public Shared Function DeleteUser(ByVal UserID As Integer) As Boolean
        Try
            For Each User As User In Collection.Users
                If User.User_ID = UserID Then
                    Collection.Users.Remove(User)
                    ChangeNotSaved()
                    Return True
                End If
            Next
        Catch Ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' No return type is declared, so it returns Object. The value is an Object() of
    ''' GenerateCollectionArray results for each matching work order in this folder and all its
    ''' subfolders, with subfolder results placed before this folder's own.
    ''' </summary>
    Public Overloads Shared Function GetJobHistory(ByVal User As User, _
                                               ByVal Folder As Folder)

        ' This local list hides the shared Collection for the rest of the method, so Collection
        ' here means the result being built.
        Dim Collection As New ArrayList
        For Each ChildFolder As Folder In Folder.Folders
            ' Each recursive call returns an Object(), which is copied into this list one item at
            ' a time, flattening the tree into a single level.
            Dim ChildCollection As Object() = CType(GetJobHistory(User, ChildFolder), Object())
            If Not ChildCollection Is Nothing Then
                For X As Integer = 0 To ChildCollection.Length - 1
                    Collection.Add(ChildCollection(X))
                Next
            End If

        Next

        For Each WorkOrder As WorkOrder In Folder.FolderItems
            If Not WorkOrder Is Nothing Then
                ' Technicians get orders they are assigned to, and Staff get orders they
                ' requested. Every other type gets orders they either requested or are assigned
                ' to.
                Select Case User.User_Type
                    Case TheUserType.Technician
                        For Each Technician As String In WorkOrder.WoTechnician
                            If User.User_Name.ToLower = Technician.ToLower Then
                                Collection.Add(WorkOrder.GenerateCollectionArray)
                            End If
                        Next
                    Case TheUserType.Staff
                        If WorkOrder.WoRequester.ToLower = User.User_Name.ToLower Then
                            Collection.Add(WorkOrder.GenerateCollectionArray)
                        End If
                    ' For a user of another type who both requested an order and is listed as its
                    ' technician, the requester test succeeds first, so the Else loop is skipped
                    ' and the order is added only once.
                    Case Else
                        If WorkOrder.WoRequester.ToLower = User.User_Name.ToLower Then
                            Collection.Add(WorkOrder.GenerateCollectionArray)
                        Else
                            For Each Technician As String In WorkOrder.WoTechnician
                                If User.User_Name.ToLower = Technician.ToLower Then
                                    Collection.Add(WorkOrder.GenerateCollectionArray)
                                End If
                            Next
                        End If
                End Select
            End If

        Next
        ' When nothing was collected, Count - 1 is -1, which creates an empty array rather than
        ' Nothing, so the caller always gets an array.
        Dim Array As [Object]() = New [Object](Collection.Count - 1) {}
        Collection.CopyTo(Array)
        Return Array
    End Function
    ''' <summary>
    ''' Gathers results the same way as the other overload, but only from work orders that pass the
    ''' search filter.
    ''' </summary>
    Public Overloads Shared Function GetJobHistory(ByVal User As User, _
                                               ByVal Search As Search, ByVal Folder As Folder)

        Dim Collection As New ArrayList
        For Each ChildFolder As Folder In Folder.Folders
            Dim ChildCollection As Object() = CType(GetJobHistory(User, Search, ChildFolder), Object())
            If Not ChildCollection Is Nothing Then
                For X As Integer = 0 To ChildCollection.Length - 1
                    Collection.Add(ChildCollection(X))
                Next
            End If

        Next

        ' A blank or all-space Search_Criteria lets every order through. Otherwise an order passes
        ' if the criteria appear in its GenerateCriteriaString, or if the command filter accepts
        ' it. The tests are joined with OrElse, so later tests are skipped once one passes.
        For Each WorkOrder As WorkOrder In Folder.FolderItems
            ' Only the work orders that the search's criteria find, as in a folder search.
            If Not WorkOrder Is Nothing AndAlso (Search.Search_Criteria.Trim.Length = 0 OrElse dtFunctions.IsCriteriaInString(Search.Search_Criteria, WorkOrder.GenerateCriteriaString) OrElse dtFunctions.CommandFilterIsTrue(Search.Search_Criteria, WorkOrder)) Then
                Select Case User.User_Type
                    Case TheUserType.Technician
                        For Each Technician As String In WorkOrder.WoTechnician
                            If User.User_Name.ToLower = Technician.ToLower Then
                                Collection.Add(WorkOrder.GenerateCollectionArray)
                            End If
                        Next
                    Case TheUserType.Staff
                        If WorkOrder.WoRequester.ToLower = User.User_Name.ToLower Then
                            Collection.Add(WorkOrder.GenerateCollectionArray)
                        End If
                    Case Else
                        If WorkOrder.WoRequester.ToLower = User.User_Name.ToLower Then
                            Collection.Add(WorkOrder.GenerateCollectionArray)
                        Else
                            For Each Technician As String In WorkOrder.WoTechnician
                                If User.User_Name.ToLower = Technician.ToLower Then
                                    Collection.Add(WorkOrder.GenerateCollectionArray)
                                End If
                            Next
                        End If
                End Select
            End If

        Next
        Dim Array As [Object]() = New [Object](Collection.Count - 1) {}
        Collection.CopyTo(Array)
        Return Array
    End Function
    ''' <summary>
    ''' Renames a user in the WorkOrders folder tree, then in the RecycleBin folder tree, then in
    ''' the shadow copies. Permission entries in other top-level folders keep the old name.
    ''' </summary>
    Public Shared Sub UpdateFileSystemForNewUserName(ByVal OldUserName As String, _
                                                     ByVal NewUserName As String)
        ' UpdateWorkOrdersToNewUserName reads its folder straight away, so each Locate call must
        ' find its folder or the rename throws.
        Dim WorkOrdersFolder As Folder = FolderManagement.Locate(TheFolderType.WorkOrders, Collection.Folders.Folders)
        Dim ShadowCopiesFolder As Folder = FolderManagement.Locate(TheFolderType.RecycleBin, Collection.Folders.Folders)
        UpdateWorkOrdersToNewUserName(OldUserName, NewUserName, WorkOrdersFolder)
        UpdateWorkOrdersToNewUserName(OldUserName, NewUserName, ShadowCopiesFolder)
        UpdateShadowCopiesToNewUserName(OldUserName, NewUserName)

    End Sub
    ''' <summary>
    ''' Recursively walks a folder. It renames matching permission entries and each work order's
    ''' requester and technician names, then repeats for every subfolder. Matching ignores case,
    ''' while the replacement is stored exactly as NewUserName.
    ''' </summary>
    Public Shared Sub UpdateWorkOrdersToNewUserName(ByVal OldUserName As String, _
                                                    ByVal NewUserName As String, _
                                                    ByVal Folder As Folder)

        For Each PermissionEntry As FolderPermissionEntry In Folder.FolderPermissionEntries
            If PermissionEntry.User.ToLower = OldUserName.ToLower Then
                PermissionEntry.User = NewUserName
            End If
        Next
        For Each WorkOrder As WorkOrder In Folder.FolderItems
            If WorkOrder.WoRequester.ToLower = OldUserName.ToLower Then
                WorkOrder.WoRequester = NewUserName
            End If
            ' Matches are collected first because assigning into the list while For Each walks it
            ' would invalidate the enumerator for ArrayList and List(Of T).
            Dim PreviousTechnicians As New ArrayList
            For Each Technician As String In WorkOrder.WoTechnician
                If Technician.ToLower = OldUserName.ToLower Then
                    PreviousTechnicians.Add(Technician)
                End If
            Next
            For Each Technician As String In PreviousTechnicians
                ' IndexOf finds the first equal entry, so duplicates are handled. With ["ann",
                ' "ann"], the first pass replaces index 0 and the next IndexOf then finds index 1.
                WorkOrder.WoTechnician(WorkOrder.WoTechnician.IndexOf(Technician)) = NewUserName
            Next
        Next
        For Each ChildFolder As Folder In Folder.Folders
            ' Child entries are renamed here, and the recursive call below scans them again. At
            ' most, that second scan writes the same new name a second time.
            For Each PermissionEntry As FolderPermissionEntry In ChildFolder.FolderPermissionEntries
                If PermissionEntry.User.ToLower = OldUserName.ToLower Then
                    PermissionEntry.User = NewUserName
                End If
            Next
            UpdateWorkOrdersToNewUserName(OldUserName, NewUserName, ChildFolder)
        Next
    End Sub
    ''' <summary>
    ''' Applies the same requester and technician rename to the work order held by each shadow copy.
    ''' A shadow copy whose work order is Nothing throws on the first access.
    ''' </summary>
    Public Shared Sub UpdateShadowCopiesToNewUserName(ByVal OldUsername As String, _
                                                      ByVal NewUserName As String)
        For Each ShadowCopy As ShadowCopy In Collection.ShadowCopies
            Dim WorkOrder As WorkOrder = ShadowCopy.ShadowCopy_WorkOrder
            If WorkOrder.WoRequester.ToLower = OldUsername.ToLower Then
                WorkOrder.WoRequester = NewUserName
            End If
            Dim PreviousTechnicians As New ArrayList
            For Each Technician As String In WorkOrder.WoTechnician
                If Technician.ToLower = OldUsername.ToLower Then
                    PreviousTechnicians.Add(Technician)
                End If
            Next
            For Each Technician As String In PreviousTechnicians
                WorkOrder.WoTechnician(WorkOrder.WoTechnician.IndexOf(Technician)) = NewUserName
            Next
        Next
    End Sub
    ''' <summary>
    ''' Refills the list box with the users whose User_Type equals Type, or with every user when
    ''' Type is AllUsers.
    ''' </summary>
    Public Shared Sub Populate(ByVal Type As TheUserType, _
                                                 ByVal DraderelListBox As DraderelListBox)
        With DraderelListBox
            .BeginUpdate()
            .Items.Clear()
            For Each User As User In Collection.Users
                ' A failure for one user is swallowed, so the remaining users are still listed and
                ' EndUpdate is still reached.
                Try
                    Select Case Type
                        ' The case expression is the current user's type, so this branch runs when
                        ' the requested Type equals it. The AllUsers branch is checked second and
                        ' catches every other user.
                        Case User.User_Type
                            ' Users are added through the main form's AddUserToListBox, not
                            ' through this method's DraderelListBox parameter.
                            DataTrack.Forms.modForms.frmMain.AddUserToListBox(User)
                        Case TheUserType.AllUsers
                            DataTrack.Forms.modForms.frmMain.AddUserToListBox(User)
                    End Select
                Catch Ex As Exception

                End Try
            Next
            .EndUpdate()
        End With
    End Sub ' Populate
End Class 'UserManagement
End Namespace
