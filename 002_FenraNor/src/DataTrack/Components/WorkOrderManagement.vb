Imports System.Windows.Forms
Imports FenraNor.DataTrack.Components.FolderManagement
Imports FenraNor.DataTrack.Organization
Imports FenraNor.DataTrack.Components.UserManagement

Namespace DataTrack.Components

''' <summary>
''' Shared routines that create, edit, move, copy, delete, search and snapshot work orders held in
''' the global Collection. Work orders live in the FolderItems lists of a folder tree rooted at
''' Collection.Folders.Folders. New ids come from the Collection.WorkOrderIds counter, and snapshots
''' are stored in Collection.ShadowCopies. Each routine that changes the tree calls ChangeNotSaved.
''' Most routines report their outcome as a TheRequestResponse value, while Add and Copy return the
''' new work order id through that same result.
''' </summary>
Public Class WorkOrderManagement

    ''' <summary>
    ''' Looks the id up across the whole folder tree. Any exception raised during the lookup is
    ''' treated as "does not exist" and returns False.
    ''' </summary>
    Public Shared Function WorkOrder_Exists(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer) As Boolean
        Try
            Dim WorkOrder As WorkOrder = WorkOrder_Retrieve(UserName, Password, WoID, Collection.Folders.Folders)
            Select Case WorkOrder Is Nothing
                Case True
                    WorkOrder_Exists = False
                Case False
                    WorkOrder_Exists = True
            End Select
        Catch ex As Exception
            WorkOrder_Exists = False
        End Try
    End Function

    ''' <summary>
    ''' The credential-free variant, used by WorkOrder_GetNewID. It has no Try block, so an
    ''' exception from the lookup reaches the caller. Its result type is undeclared, so the Boolean
    ''' comes back as Object.
    ''' </summary>
    Public Shared Function WorkOrder_Exists(ByVal WoID As Integer)
        Dim WorkOrder As WorkOrder = WorkOrder_Retrieve(WoID, Collection.Folders.Folders)

        Select Case WorkOrder Is Nothing
            Case True
                WorkOrder_Exists = False
            Case False
                WorkOrder_Exists = True
        End Select
    End Function

    ''' <summary>
    ''' Pre-increments the shared counter and probes the tree until an unused id turns up, leaving
    ''' the counter at the id it returns. For example, if the counter is 41 and id 42 is taken, 42
    ''' is skipped and 43 is returned, with the counter now 43. Each call walks the full tree at
    ''' least once.
    ''' </summary>
    Public Shared Function WorkOrder_GetNewID() As Integer
        Do
            Collection.WorkOrderIds += 1
            If WorkOrder_Exists(Collection.WorkOrderIds) = False Then
                Return Collection.WorkOrderIds
            End If
        Loop
    End Function


    ''' <summary>
    ''' Stores a caller-built work order in the folder at Path and returns its new id. Otherwise it
    ''' returns Folder_NotFound, False (authentication failed), Permissions_WriteRestriction or
    ''' Unknown.
    ''' </summary>
    Public Shared Function WorkOrder_Add(ByVal UserName As String, ByVal Password As String, ByVal WorkOrder As WorkOrder, ByVal Path As String) As TheRequestResponse
        'Locate a Folder based on the given path.  If none exists. return DestinationFolderDoesNotExist
        Dim FolderPEntries As FolderPermissionEntry

        Try

            ' Path is resolved against the root folder list, and a null result means the
            ' destination does not exist.
            Dim Folder As Folder = Locate(Path, Collection.Folders.Folders)
            If Not Folder Is Nothing Then
                'Verify the user's permissions on the folder
                If UserAuthenticated(UserName, Password, Folder, FolderPEntries) = TheRequestResponse.[True] Then

                    ' Adding needs only Write on the target folder. The id is taken after this
                    ' check, so rejected requests do not advance the id counter.
                    If FolderPEntries.Write = True Then
                        WorkOrder.WoId = WorkOrder_GetNewID()
                        ' Only the path is recorded here. WoParentFolder is filled in later by
                        ' WorkOrder_Retrieve each time the work order is found in the tree.
                        WorkOrder.WoPath = Path
                        WorkOrder.WoProperties.Wo_DateCreated = Now
                        WorkOrder.WoProperties.Wo_DateModified = Now
                        ' Each modification history entry is a two-element ArrayList holding the
                        ' user name and the timestamp, in that order.
                        Dim List As New ArrayList
                        List.Add(UserName)
                        List.Add(Now)
                        WorkOrder.WoProperties.Wo_ModificationHistory.Add(List)
                        ' The work order is attached before the snapshot is taken, so the shadow
                        ' copy carries the new id and path.
                        Folder.FolderItems.Add(WorkOrder)

                        If WorkOrder.WoProperties.Wo_EnableShadowCopy = True Then
                            WorkOrder_CreateShadowCopy(UserName, WorkOrder)
                        End If

                        ChangeNotSaved()
                        Return WorkOrder.WoId
                    Else
                        Return TheRequestResponse.Permissions_WriteRestriction
                    End If
                Else
                    Return TheRequestResponse.[False]
                End If
            Else
                Return TheRequestResponse.Folder_NotFound
            End If
        Catch ex As Exception
            Return TheRequestResponse.Unknown
        End Try

    End Function

    ''' <summary>
    ''' Applies the fields of a detached copy onto the stored instance with the same WoId. It
    ''' returns True, WorkOrder_Modified, WorkOrder_NotFound, a permission code, False or Unknown,
    ''' or any code from WorkOrder_Move when the path changed.
    ''' </summary>
    Public Shared Function WorkOrder_Edit(ByVal UserName As String, ByVal Password As String, ByVal WorkOrder As WorkOrder) As TheRequestResponse
        Try
            Dim _WorkOrder As WorkOrder = WorkOrder_Retrieve(UserName, Password, WorkOrder.WoId, Collection.Folders.Folders)

            If Not _WorkOrder Is Nothing Then
                ' WoParentFolder was just set by WorkOrder_Retrieve, so permissions are checked on
                ' the folder currently holding the order.
                Dim _Folder As Folder = _WorkOrder.WoParentFolder
                Dim FolderPEntries As FolderPermissionEntry
                'Verify the user's permissions on the folder
                If UserAuthenticated(UserName, Password, _Folder, FolderPEntries) = TheRequestResponse.[True] Then
                    ' Editing requires Modify on the current folder. A path change also goes
                    ' through WorkOrder_Move, which checks Write on the destination and Read plus
                    ' Modify on the current folder.
                    If FolderPEntries.Modify = True Then
                        Dim ReturnCode As TheRequestResponse = TheRequestResponse.[True]

                        ' Optimistic concurrency check: the incoming DateModified must not be
                        ' older than the stored one. For example, if the caller loaded at 10:00
                        ' but someone saved at 10:05, then 10:00 < 10:05 and WorkOrder_Modified is
                        ' returned without any change.
                        If WorkOrder.WoProperties.Wo_DateModified >= _WorkOrder.WoProperties.Wo_DateModified Then
                            'Localed by WoId, update other properties
                            If _WorkOrder.WoPath <> WorkOrder.WoPath Then
                                ' The move happens first, so an edit that also relocates is
                                ' abandoned, leaving fields untouched, when the move fails.
                                ReturnCode = WorkOrder_Move(UserName, Password, _WorkOrder.WoId, WorkOrder.WoPath)
                            End If

                            If ReturnCode = TheRequestResponse.[True] Then

                                ' The snapshot flag is read from the incoming object, but the
                                ' snapshot is taken from the stored instance before its fields are
                                ' overwritten. The shadow copy therefore records the pre-edit
                                ' values, after any move.
                                If WorkOrder.WoProperties.Wo_EnableShadowCopy = True Then
                                    WorkOrder_CreateShadowCopy(UserName, _WorkOrder)
                                End If

                                _WorkOrder.WoCharge = WorkOrder.WoCharge
                                _WorkOrder.WoDateAssigned = WorkOrder.WoDateAssigned
                                _WorkOrder.WoDateCompleted = WorkOrder.WoDateCompleted
                                _WorkOrder.WoDepartment = WorkOrder.WoDepartment
                                _WorkOrder.WoHours = WorkOrder.WoHours
                                _WorkOrder.WoLocation = WorkOrder.WoLocation
                                _WorkOrder.WoPriority = WorkOrder.WoPriority
                                _WorkOrder.WoProblemDescription = WorkOrder.WoProblemDescription
                                _WorkOrder.WoProblemResolution = WorkOrder.WoProblemResolution
                                _WorkOrder.WoRequester = WorkOrder.WoRequester
                                _WorkOrder.WoStatus = WorkOrder.WoStatus
                                _WorkOrder.WoSummary = WorkOrder.WoSummary
                                _WorkOrder.WoTechnician = WorkOrder.WoTechnician
                                _WorkOrder.WoApproved = WorkOrder.WoApproved
                                ' The item list is replaced wholesale by the incoming items rather
                                ' than merged.
                                _WorkOrder.WoItems.Clear()

                                For Each item As WorkOrderItem In WorkOrder.WoItems
                                    _WorkOrder.WoItems.Add(item)
                                Next


                                Dim List As New ArrayList
                                List.Add(UserName)
                                List.Add(Now)
                                _WorkOrder.WoProperties.Wo_ModificationHistory.Add(List)
                                ' The stamp is refreshed after the edit, so the next edit must
                                ' carry this timestamp or a later one to pass the concurrency
                                ' check.
                                _WorkOrder.WoProperties.Wo_DateModified = Now

                                ChangeNotSaved()
                                Return TheRequestResponse.[True]

                            Else
                                Return ReturnCode
                            End If

                        Else
                            Return TheRequestResponse.WorkOrder_Modified
                        End If


                    Else
                        Return TheRequestResponse.Permissions_ModifyRestriction
                    End If
                Else
                    Return TheRequestResponse.[False]
                End If
            Else
                Return TheRequestResponse.WorkOrder_NotFound
            End If
        Catch ex As Exception
            Return TheRequestResponse.Unknown
        End Try

    End Function

    ''' <summary>
    ''' Deletes by id. With the recycle bin enabled, an order outside the bin is moved into it, and
    ''' an order already in the bin is removed for good. With the bin disabled, the order is removed
    ''' outright.
    ''' </summary>
    Public Shared Function WorkOrder_Delete(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer) As TheRequestResponse
        Try
            Dim WorkOrder As WorkOrder = WorkOrder_Retrieve(UserName, Password, WoID, Collection.Folders.Folders)
            Dim FolderPEntries As FolderPermissionEntry
            If Not WorkOrder Is Nothing Then
                ChangeNotSaved()
                'Verify the user's permissions on the folder
                Dim _Folder As Folder = WorkOrder.WoParentFolder
                If UserAuthenticated(UserName, Password, _Folder, FolderPEntries) = TheRequestResponse.[True] Then
                    If FolderPEntries.Delete = True Then
                        ' Collection.Settings_EnableRecycleBin decides between soft deletion and
                        ' immediate removal.
                        Select Case Collection.Settings_EnableRecycleBin
                            Case True
                                If Not _Folder Is Nothing Then

                                    ' An order already in the recycle bin is removed permanently.
                                    ' Control then falls through to the shared removal below.
                                    If _Folder.FolderType = TheFolderType.RecycleBin Then
                                        _Folder.FolderItems.Remove(WorkOrder)
                                    Else

                                        ' This confirms the parent link still points at a folder
                                        ' that really lists the order before relocating it.
                                        If _Folder.FolderItems.IndexOf(WorkOrder) <> -1 Then
                                            ' The original path is kept so
                                            ' WorkOrder_RecycleBinRestore can later move the order
                                            ' back there.
                                            WorkOrder.WoProperties.Wo_OriginalPath = WorkOrder.WoPath
                                            WorkOrder.WoProperties.Wo_DateDeleted = Now
                                            WorkOrder.WoProperties.Wo_Deleted = True
                                            WorkOrder.WoParentFolder = RecycleBin
                                            ' The path is rebuilt from the recycle bin folder
                                            ' itself, so it matches what Locate would resolve.
                                            WorkOrder.WoPath = RecycleBin.GetFolderPath
                                            RecycleBin.FolderItems.Add(WorkOrder)
                                            _Folder.FolderItems.Remove(WorkOrder)
                                            Return TheRequestResponse.[True]

                                        Else
                                            Return TheRequestResponse.Unknown
                                        End If

                                    End If

                                Else
                                    Return TheRequestResponse.Unknown
                                End If
                            Case False
                                If Not _Folder Is Nothing Then
                                    _Folder.FolderItems.Remove(WorkOrder)
                                Else
                                    Return TheRequestResponse.Unknown
                                End If
                        End Select

                        ' Reached only by the permanent-removal branches. ArrayList.Remove does
                        ' nothing when the item is no longer present, so repeating the removal
                        ' leaves the list as it is.
                        WorkOrder.WoParentFolder.FolderItems.Remove(WorkOrder)
                        Return TheRequestResponse.[True]
                    Else
                        Return TheRequestResponse.Permissions_DeleteRestriction
                    End If
                Else
                    Return TheRequestResponse.[False]
                End If
            Else
                Return TheRequestResponse.WorkOrder_NotFound
            End If
        Catch exp As Exception
            Return TheRequestResponse.Unknown
        End Try
    End Function

    ''' <summary>
    ''' Relocates an order to DestinationPath. It needs Write on the destination and Read plus
    ''' Modify on the current folder, and also Delete there when the destination is the recycle bin.
    ''' </summary>
    Public Shared Function WorkOrder_Move(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal DestinationPath As String) As TheRequestResponse
        Try
            ' The destination is checked first, so a bad path reports Folder_NotFound before the
            ' order is even looked up.
            Dim DestinationFolder As Folder = Locate(DestinationPath, Collection.Folders.Folders)
            Dim FolderPEntries As FolderPermissionEntry
            If Not DestinationFolder Is Nothing Then
                'Verify the user's permissions on the folder
                If UserAuthenticated(UserName, Password, DestinationFolder, FolderPEntries) = TheRequestResponse.[True] Then
                    'Locate the work order
                    If FolderPEntries.Write = True Then
                        Dim WorkOrder As WorkOrder = WorkOrder_Retrieve(UserName, Password, WoID, Collection.Folders.Folders)

                        If Not WorkOrder Is Nothing Then
                            Dim OriginalFolder As Folder = WorkOrder.WoParentFolder

                            If Not OriginalFolder Is Nothing Then
                                Dim OriginalFolderPerms As FolderPermissionEntry
                                'Verify user can read and modify the original folder
                                If UserAuthenticated(UserName, Password, OriginalFolder, OriginalFolderPerms) = TheRequestResponse.[True] Then
                                    ' And is used rather than AndAlso here, which only matters for
                                    ' side effects; both are Boolean reads.
                                    If OriginalFolderPerms.Read = True And OriginalFolderPerms.Modify = True Then
                                        If OriginalFolder.FolderItems.IndexOf(WorkOrder) <> -1 Then
                                            'Change the deleted property based on the destination folder type
                                            Select Case DestinationFolder.FolderType
                                                ' Moving into the recycle bin counts as a deletion.
                                                ' It requires Delete on the source folder and
                                                ' records the restore path and deletion time.
                                                Case TheFolderType.RecycleBin
                                                    If OriginalFolderPerms.Delete = True Then
                                                        WorkOrder.WoProperties.Wo_OriginalPath = WorkOrder.WoPath
                                                        WorkOrder.WoProperties.Wo_Deleted = True
                                                        WorkOrder.WoProperties.Wo_DateDeleted = Now
                                                    Else
                                                        Return TheRequestResponse.Permissions_DeleteRestriction
                                                    End If
                                                Case Else
                                                    ' Any non-bin destination clears the deleted flag,
                                                    ' which is how moving out of the bin acts as a
                                                    ' restore.
                                                    WorkOrder.WoProperties.Wo_Deleted = False
                                            End Select
                                            WorkOrder.WoProperties.Wo_DateModified = Now
                                            ' The order is detached from the old folder before its
                                            ' path and parent are rewritten and it is added to the
                                            ' destination, so it is never listed in both folders.
                                            OriginalFolder.FolderItems.Remove(WorkOrder)
                                            ChangeNotSaved()
                                            WorkOrder.WoPath = DestinationPath
                                            WorkOrder.WoParentFolder = DestinationFolder
                                            DestinationFolder.FolderItems.Add(WorkOrder)
                                            Return TheRequestResponse.[True]
                                        Else
                                            Return TheRequestResponse.Unknown
                                        End If
                                    Else
                                        ' This is reached when Read or Modify is missing. If both
                                        ' are missing, the Modify restriction is the one reported.
                                        If OriginalFolderPerms.Modify = False Then
                                            Return TheRequestResponse.Permissions_ModifyRestriction
                                        ElseIf OriginalFolderPerms.Read = False Then
                                            Return TheRequestResponse.Permissions_ReadRestriction
                                        End If
                                    End If

                                Else
                                    Return TheRequestResponse.[False]
                                End If
                            Else
                                Return TheRequestResponse.Unknown
                            End If
                        Else
                            Return TheRequestResponse.WorkOrder_NotFound
                        End If
                    Else
                        Return TheRequestResponse.Permissions_WriteRestriction
                    End If
                Else
                    Return TheRequestResponse.[False]
                End If
            Else
                Return TheRequestResponse.Folder_NotFound
            End If
        Catch exp As Exception
            Return TheRequestResponse.Unknown
        End Try
    End Function

    ''' <summary>
    ''' Duplicates an order into DestinationPath under a fresh id and returns that id. The source
    ''' only needs Read, and the destination needs Write.
    ''' </summary>
    Public Shared Function WorkOrder_Copy(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal DestinationPath As String) As TheRequestResponse
        Try
            Dim DestinationFolder As Folder = Locate(DestinationPath, Collection.Folders.Folders)
            Dim FolderPEntries As FolderPermissionEntry
            If Not DestinationFolder Is Nothing Then
                'Verify the user's permissions on the folder
                If UserAuthenticated(UserName, Password, DestinationFolder, FolderPEntries) = TheRequestResponse.[True] Then
                    'Locate the work order
                    If FolderPEntries.Write = True Then
                        Dim OldWorkOrder As WorkOrder = WorkOrder_Retrieve(UserName, Password, WoID, Collection.Folders.Folders)

                        If Not OldWorkOrder Is Nothing Then
                            Dim ParentFolder As Folder = OldWorkOrder.WoParentFolder

                            If Not ParentFolder Is Nothing Then
                                Dim FolderPerms As FolderPermissionEntry
                                If UserAuthenticated(UserName, Password, ParentFolder, FolderPerms) = TheRequestResponse.[True] Then
                                    If FolderPerms.Read = True Then

                                        ' Only the fields assigned below are carried over. Other
                                        ' WoProperties, such as the shadow copy flag, keep
                                        ' whatever a new WorkOrder starts with, and no snapshot is
                                        ' taken for the copy.
                                        Dim NewWorkOrder As New WorkOrder
                                        NewWorkOrder.WoId = WorkOrder_GetNewID()
                                        NewWorkOrder.WoCharge = OldWorkOrder.WoCharge
                                        NewWorkOrder.WoDateAssigned = OldWorkOrder.WoDateAssigned
                                        NewWorkOrder.WoDateCompleted = OldWorkOrder.WoDateCompleted
                                        NewWorkOrder.WoDepartment = OldWorkOrder.WoDepartment
                                        NewWorkOrder.WoHours = OldWorkOrder.WoHours
                                        NewWorkOrder.WoLocation = OldWorkOrder.WoLocation
                                        NewWorkOrder.WoPriority = OldWorkOrder.WoPriority
                                        NewWorkOrder.WoProblemDescription = OldWorkOrder.WoProblemDescription
                                        NewWorkOrder.WoProblemResolution = OldWorkOrder.WoProblemResolution
                                        NewWorkOrder.WoRequester = OldWorkOrder.WoRequester
                                        NewWorkOrder.WoStatus = OldWorkOrder.WoStatus
                                        NewWorkOrder.WoSummary = OldWorkOrder.WoSummary
                                        NewWorkOrder.WoTechnician = OldWorkOrder.WoTechnician
                                        ' The copy gets the destination path and parent directly,
                                        ' whereas Add leaves the parent to be set on retrieval.
                                        NewWorkOrder.WoPath = DestinationPath
                                        NewWorkOrder.WoApproved = OldWorkOrder.WoApproved

                                        NewWorkOrder.WoItems.Clear()

                                        For Each item As WorkOrderItem In OldWorkOrder.WoItems
                                            NewWorkOrder.WoItems.Add(item)
                                        Next

                                        Dim List As New ArrayList
                                        List.Add(UserName)
                                        List.Add(Now)
                                        NewWorkOrder.WoProperties.Wo_ModificationHistory.Add(List)
                                        NewWorkOrder.WoParentFolder = DestinationFolder
                                        NewWorkOrder.WoProperties.Wo_DateModified = Now
                                        NewWorkOrder.WoProperties.Wo_DateCreated = Now
                                        'Change the deleted property based on the destination folder type
                                        Select Case DestinationFolder.FolderType
                                            Case TheFolderType.RecycleBin
                                                NewWorkOrder.WoProperties.Wo_Deleted = True
                                                NewWorkOrder.WoProperties.Wo_DateDeleted = Now
                                                NewWorkOrder.WoProperties.Wo_OriginalPath = OldWorkOrder.WoPath
                                            Case Else
                                                NewWorkOrder.WoProperties.Wo_Deleted = False
                                        End Select
                                        DestinationFolder.FolderItems.Add(NewWorkOrder)

                                        ChangeNotSaved()
                                        Return NewWorkOrder.WoId
                                    Else
                                        Return TheRequestResponse.Permissions_ReadRestriction
                                    End If
                                Else
                                    Return TheRequestResponse.[False]
                                End If
                            Else
                                Return TheRequestResponse.Unknown
                            End If
                        Else
                            Return TheRequestResponse.WorkOrder_NotFound
                        End If
                    Else
                        Return TheRequestResponse.Permissions_WriteRestriction
                    End If
                Else
                    Return TheRequestResponse.[False]
                End If
            Else
                Return TheRequestResponse.Folder_NotFound
            End If
        Catch exp As Exception
            Return TheRequestResponse.Unknown
        End Try
    End Function

    ''' <summary>
    ''' Returns the FolderItems list of the folder at Path. It returns Nothing when authentication
    ''' fails or an exception occurs, because the empty Catch falls off the end. A missing folder
    ''' yields a new empty list instead.
    ''' </summary>
    Public Shared Function WorkOrder_GetWorkOrders(ByVal UserName As String, ByVal Password As String, ByVal Path As String) As ArrayList
        Try
            Dim Folder As Folder = Locate(Path, Collection.Folders.Folders)
            If Not Folder Is Nothing Then
                ' This uses the three-argument UserAuthenticated overload, so no particular
                ' permission flag is checked, only the overall authentication result.
                If UserAuthenticated(UserName, Password, Folder) = TheRequestResponse.[True] Then

                    Return Folder.FolderItems

                Else
                    Return Nothing
                End If
            Else
                Return New ArrayList
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Fills a ListView with one row per work order in the folder at Path. The columns are id,
    ''' summary and status.
    ''' </summary>
    Public Shared Sub Populate(ByVal Path As String, ByVal ListView As ListView)
        ListView.Items.Clear()

        Dim Items As ArrayList = WorkOrder_GetWorkOrders("administrator", "ADMIN_PASSWORD_PLACEHOLDER", Path)
        ' Nothing, returned when authentication fails or an error occurs, leaves the view cleared.
        ' An empty list for a missing folder also produces no rows.
        If Not Items Is Nothing Then


            For n = 0 To Items.Count - 1

                Dim Wo As New ListViewItem
                ' Each element is cast to WorkOrder, so any other object type in FolderItems would
                ' raise an InvalidCastException here.
                Wo.Text = CType(Items(n), WorkOrder).WoId
                Wo.SubItems.Add(CType(Items(n), WorkOrder).WoSummary)
                Wo.SubItems.Add(CType(Items(n), WorkOrder).WoStatus)


                ListView.Items.Add(Wo)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Criteria layout: 0 is free text, 1 is status (2 means any), 2 is approval (0 approved only,
    ''' 1 unapproved only, 2 any), 3 and 4 are the completed-date bounds, and 5 is hours (0 means
    ''' any). It returns an Object array of GenerateCollectionArray rows, or False when the user
    ''' fails authentication on Folder.
    ''' </summary>
    Public Shared Function WorkOrder_Search(ByVal UserName As String, ByVal Password As String, ByVal Criteria() As Object, ByVal Folder As Folder, ByVal SearchSubFolders As Boolean)
        If UserAuthenticated(UserName, Password, Folder) = TheRequestResponse.[True] Then
            Dim FoundItems As New ArrayList
            If SearchSubFolders = True Then
                ' Subfolders are searched depth-first and their rows come before this folder's own
                ' rows. A subfolder that fails authentication returns False, which the TypeOf test
                ' below skips.
                For Each _folder As Folder In Folder.Folders
                    Dim SubResult As Object = WorkOrder_Search(UserName, Password, Criteria, _folder, SearchSubFolders)
                    If TypeOf SubResult Is Object() Then
                        For Each Lst As Object In DirectCast(SubResult, Object())
                            FoundItems.Add(Lst)
                        Next
                    End If
                Next
            End If

            For Each WorkOrder As WorkOrder In Folder.FolderItems

                ' A blank text criterion matches every order, and otherwise IsCriteriaInString
                ' tests the order's criteria string. Or evaluates both sides, so Criteria(0) must
                ' support Trim even when the first test passes.
                If IsCriteriaInString(Criteria(0), WorkOrder.GenerateCriteriaString) = True Or Criteria(0).Trim.Length = 0 Then
                    Dim Status As Integer
                    Dim Approval As Integer
                    Dim DateFrom As Date
                    Dim DateTo As Date
                    Dim Hours As Double

                    ' The numeric and date criteria are converted again for every order that
                    ' passes the text filter. An unconvertible criterion throws out of the whole
                    ' search.
                    Status = CInt(Criteria(1))
                    Approval = CInt(Criteria(2))
                    DateFrom = CDate(Criteria(3))
                    DateTo = CDate(Criteria(4))
                    Hours = CDbl(Criteria(5))

                    'Filter Dates
                    If IsDate(WorkOrder.WoDateCompleted) = True Then
                        ' The default Date value, CDate(Nothing), stands for an unset bound. For
                        ' example, with From = 1 March and To unset, an order completed on 28
                        ' February is skipped and one completed on 2 March is kept.
                        If DateFrom <> CDate(Nothing) And DateTo <> CDate(Nothing) Then
                            If CDate(WorkOrder.WoDateCompleted) < DateFrom Or CDate(WorkOrder.WoDateCompleted) > DateTo Then
                                Continue For
                            End If
                        ElseIf DateFrom <> CDate(Nothing) Then
                            If CDate(WorkOrder.WoDateCompleted) < DateFrom Then
                                Continue For
                            End If
                        ElseIf DateTo <> CDate(Nothing) Then
                            If CDate(WorkOrder.WoDateCompleted) > DateTo Then
                                Continue For
                            End If
                        End If
                    ElseIf DateFrom <> CDate(Nothing) Or DateTo <> CDate(Nothing) Then
                        ' An order with no valid completion date is dropped whenever either date
                        ' bound is set.
                        Continue For
                    End If

                    'Filter Hours
                    If Hours = 0 OrElse Hours = CDbl(WorkOrder.WoHours) Then

                        'Filter Status
                        If Status = CInt(WorkOrder.WoStatus) Or Status = 2 Then

                            'Filter Approval
                            Select Case Approval
                                ' Approval 0 keeps only approved orders, 1 keeps only unapproved
                                ' ones, and 2 applies no filter.
                                Case 0
                                    If WorkOrder.WoApproved = False Then
                                        Continue For
                                    End If
                                Case 1
                                    If WorkOrder.WoApproved = True Then
                                        Continue For
                                    End If
                                Case 2

                            End Select

                            FoundItems.Add(WorkOrder.GenerateCollectionArray)

                        End If
                    End If
                End If
            Next

            ' With zero matches the bound is -1, which in Visual Basic declares an empty array, so
            ' an empty result is a zero-length array rather than Nothing.
            Dim Returned(FoundItems.Count - 1) As Object
            FoundItems.CopyTo(Returned)
            Return Returned

        Else
            'Request User is not authorized
            Return False

        End If

    End Function

    ''' <summary>
    ''' Collects GenerateCollectionArray rows for every order in Folder and its subfolders whose
    ''' requester equals UserName, ignoring case. No authentication is performed, and subfolder rows
    ''' come first.
    ''' </summary>
    Public Shared Function WorkOrder_GetWorkOrdersFromUser(ByVal UserName As String, ByVal Folder As Folder)
        Dim FoundItems As New ArrayList
        For Each _folder As Folder In Folder.Folders
            Dim SubReturned() As Object = WorkOrder_GetWorkOrdersFromUser(UserName, _folder)
            If Not SubReturned Is Nothing Then
                For Each Lst As Object In SubReturned
                    FoundItems.Add(Lst)
                Next
            End If
        Next

        For Each _workorder As WorkOrder In Folder.FolderItems
            ' Errors are swallowed per order, so one failing order is skipped without aborting the
            ' scan.
            Try
                If Not _workorder.WoRequester Is Nothing Then
                    If _workorder.WoRequester.ToLower = UserName.ToLower Then
                        FoundItems.Add(_workorder.GenerateCollectionArray)
                    End If
                End If
            Catch ex As Exception

            End Try
        Next

        ' As in WorkOrder_Search, a zero count gives an empty array, so the caller's Nothing check
        ' only guards unexpected cases.
        Dim Returned(FoundItems.Count - 1) As Object
        FoundItems.CopyTo(Returned)
        Return Returned
    End Function

    ''' <summary>
    ''' Depth-first search: each folder's own items are checked before its subfolders, so the first
    ''' match in that order wins. The credentials are only passed down the recursion and are not
    ''' checked here.
    ''' </summary>
    Public Shared Function WorkOrder_Retrieve(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal Collection As ArrayList) As WorkOrder
        Dim Value As WorkOrder
        Try
            If Not Collection Is Nothing Then
                For Each _folder As Folder In Collection
                    For Each WorkOrder As WorkOrder In _folder.FolderItems
                        If WorkOrder.WoId = WoID Then
                            ' On every hit the parent link is refreshed. Edit, Delete, Move and
                            ' Copy all rely on this to know which folder holds the order.
                            WorkOrder.WoParentFolder = _folder
                            Return WorkOrder
                        End If
                    Next

                    Value = WorkOrder_Retrieve(UserName, Password, WoID, _folder.Folders)
                    If Not Value Is Nothing Then
                        Return Value
                    End If
                Next
            End If
            ' Value is still Nothing if nothing matched, so a missing id yields Nothing, as does
            ' any exception.
            Return Value
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same search as the four-argument overload, but it also fills ParentFolderPermissionEntry
    ''' with the caller's entry for the folder holding the match. The authentication result itself
    ''' is ignored.
    ''' </summary>
    Public Shared Function WorkOrder_Retrieve(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal Collection As ArrayList, ByRef ParentFolderPermissionEntry As FolderPermissionEntry, ByVal UserGUID As String) As WorkOrder
        Dim Value As WorkOrder
        Try
            If Not Collection Is Nothing Then
                For Each _folder As Folder In Collection
                    For Each WorkOrder As WorkOrder In _folder.FolderItems
                        If WorkOrder.WoId = WoID Then
                            WorkOrder.WoParentFolder = _folder
                            ' A top-level hit is authenticated against the folder it was found in.
                            UserAuthenticated(UserName, Password, _folder, ParentFolderPermissionEntry)
                            Return WorkOrder
                        End If
                    Next

                    ' The nested search uses the plain overload, which has already set
                    ' Value.WoParentFolder, so permissions are resolved for the folder that
                    ' actually holds the order.
                    Value = WorkOrder_Retrieve(UserName, Password, WoID, _folder.Folders)
                    If Not Value Is Nothing Then
                        UserAuthenticated(UserName, Password, Value.WoParentFolder, ParentFolderPermissionEntry)
                        Return Value
                    End If
                Next
            End If
            ' This is reached only when nothing matched, so Value is Nothing here. The resulting
            ' exception is caught below and Nothing is returned.
            UserAuthenticated(UserName, Password, Value.WoParentFolder, ParentFolderPermissionEntry)
            Return Value
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Credential-free depth-first lookup used for id probing and existence checks. It follows the
    ''' same order and also sets WoParentFolder on the hit.
    ''' </summary>
    Public Shared Function WorkOrder_Retrieve(ByVal WoID As Integer, ByVal Collection As ArrayList) As WorkOrder
        Dim Value As WorkOrder
        Try
            If Not Collection Is Nothing Then

                For Each _folder As Folder In Collection

                    For Each WorkOrder As WorkOrder In _folder.FolderItems
                        If WorkOrder.WoId = WoID Then
                            WorkOrder.WoParentFolder = _folder
                            Return WorkOrder
                        End If
                    Next

                    Value = WorkOrder_Retrieve(WoID, _folder.Folders)
                    If Not Value Is Nothing Then

                        Return Value
                    End If
                Next
            End If
            Return Value
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Stores a snapshot of an order's current fields under a new shadow copy id, tagged with the
    ''' user and time. Failures are swallowed, so a failed snapshot never aborts the Add or Edit
    ''' that requested it.
    ''' </summary>
    Public Shared Sub WorkOrder_CreateShadowCopy(ByVal Username As String, ByVal WorkOrder As WorkOrder)
        Try

            Dim ShadowCopy As New ShadowCopy
            ShadowCopy.ShadowCopy_WoID = WorkOrder.WoId
            ShadowCopy.ShadowCopy_Date = Now
            ShadowCopy.ShadowCopy_User = Username

            ' The shadow copy counter is pre-incremented, so if it was 7 this snapshot gets id 8.
            Collection.ShadowCopyIds += 1
            ShadowCopy.ShadowCopy_ID = Collection.ShadowCopyIds

            Dim NewShadowCopy As New WorkOrder
            ' The snapshot keeps the original WoId, which is how the history and restore lookups
            ' below group snapshots by work order.
            NewShadowCopy.WoId = WorkOrder.WoId
            NewShadowCopy.WoCharge = WorkOrder.WoCharge
            NewShadowCopy.WoDateAssigned = WorkOrder.WoDateAssigned
            NewShadowCopy.WoDateCompleted = WorkOrder.WoDateCompleted
            NewShadowCopy.WoDepartment = WorkOrder.WoDepartment
            NewShadowCopy.WoHours = WorkOrder.WoHours
            NewShadowCopy.WoLocation = WorkOrder.WoLocation
            NewShadowCopy.WoPriority = WorkOrder.WoPriority
            NewShadowCopy.WoProblemDescription = WorkOrder.WoProblemDescription
            NewShadowCopy.WoProblemResolution = WorkOrder.WoProblemResolution
            NewShadowCopy.WoRequester = WorkOrder.WoRequester
            NewShadowCopy.WoStatus = WorkOrder.WoStatus
            NewShadowCopy.WoSummary = WorkOrder.WoSummary
            NewShadowCopy.WoTechnician = WorkOrder.WoTechnician
            NewShadowCopy.WoApproved = WorkOrder.WoApproved
            NewShadowCopy.WoPath = WorkOrder.WoPath

            ' Of WoProperties, only these four fields are captured.
            NewShadowCopy.WoProperties.Wo_EnableShadowCopy = WorkOrder.WoProperties.Wo_EnableShadowCopy
            NewShadowCopy.WoProperties.Wo_Description = WorkOrder.WoProperties.Wo_Description
            NewShadowCopy.WoProperties.Wo_Location = WorkOrder.WoProperties.Wo_Location
            NewShadowCopy.WoProperties.Wo_Summary = WorkOrder.WoProperties.Wo_Summary

            For Each item As WorkOrderItem In WorkOrder.WoItems
                NewShadowCopy.WoItems.Add(item)
            Next

            ShadowCopy.ShadowCopy_WorkOrder = NewShadowCopy

            'Add the shadowcopy to the collection
            Collection.ShadowCopies.Add(ShadowCopy)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns one row of shadow copy id, user and date for each snapshot of WoID, in collection
    ''' order. An unknown id gives a zero-length array, and Nothing is returned on error.
    ''' </summary>
    Public Shared Function WorkOrder_GetShadowCopyHistory(ByVal WoID As Integer)
        Try

            Dim Lst As New ArrayList
            For Each ShadowCopy As ShadowCopy In Collection.ShadowCopies
                If ShadowCopy.ShadowCopy_WoID = WoID Then
                    Lst.Add(ShadowCopy)
                End If
            Next
            Dim Returned((Lst.Count - 1)) As Object
            For Each ShadowCopy As ShadowCopy In Lst
                ' The slot is the snapshot's position in Lst, which matches the loop order because
                ' each snapshot object appears only once.
                Returned(Lst.IndexOf(ShadowCopy)) = New Object() {ShadowCopy.ShadowCopy_ID, ShadowCopy.ShadowCopy_User, ShadowCopy.ShadowCopy_Date}
            Next

            Return Returned

        Catch ex As Exception
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Rows here have six entries: work order id, snapshot summary, user, shadow copy id, user
    ''' again, and date. Position 2 and position 4 both hold the user.
    ''' </summary>
    Public Shared Function WorkOrder_GetShadowCopyRestore_WorkOrderID(ByVal WoID As Integer)
        Try

            Dim Lst As New ArrayList
            For Each ShadowCopy As ShadowCopy In Collection.ShadowCopies
                If ShadowCopy.ShadowCopy_WoID = WoID Then
                    Lst.Add(ShadowCopy)
                End If
            Next
            Dim Returned((Lst.Count - 1)) As Object
            For Each ShadowCopy As ShadowCopy In Lst
                Returned(Lst.IndexOf(ShadowCopy)) = New Object() {ShadowCopy.ShadowCopy_WoID, ShadowCopy.ShadowCopy_WorkOrder.WoSummary, ShadowCopy.ShadowCopy_User, ShadowCopy.ShadowCopy_ID, ShadowCopy.ShadowCopy_User, ShadowCopy.ShadowCopy_Date}
            Next

            Return Returned

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Matches the text criterion against each snapshot's own criteria string across every work
    ''' order, using the same six-entry row layout as the lookup by id.
    ''' </summary>
    Public Shared Function WorkOrder_GetShadowCopyRestore_Criteria(ByVal Criteria As String)
        Try

            Dim Lst As New ArrayList
            For Each ShadowCopy As ShadowCopy In Collection.ShadowCopies
                If IsCriteriaInString(Criteria, ShadowCopy.ShadowCopy_WorkOrder.GenerateCriteriaString) Then
                    Lst.Add(ShadowCopy)
                End If
            Next
            Dim Returned((Lst.Count - 1)) As Object
            For Each ShadowCopy As ShadowCopy In Lst
                Returned(Lst.IndexOf(ShadowCopy)) = New Object() {ShadowCopy.ShadowCopy_WoID, ShadowCopy.ShadowCopy_WorkOrder.WoSummary, ShadowCopy.ShadowCopy_User, ShadowCopy.ShadowCopy_ID, ShadowCopy.ShadowCopy_User, ShadowCopy.ShadowCopy_Date}
            Next

            Return Returned

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the stored snapshot as a serialized WorkOrder string. When no id matches, the loop
    ''' ends and the function returns Nothing by default.
    ''' </summary>
    Public Shared Function WorkOrder_GetShadowCopyWorkOrder(ByVal ShadowCopyID As Integer) As String
        Try
            For Each ShadowCopy As ShadowCopy In Collection.ShadowCopies
                If ShadowCopy.ShadowCopy_ID = ShadowCopyID Then
                    Return GetSerializedClass(ShadowCopy.ShadowCopy_WorkOrder, GetType(WorkOrder))
                End If
            Next
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Restores a deleted order by moving it back to the path recorded when it entered the recycle
    ''' bin. All of WorkOrder_Move's permission checks apply, and the response code is returned as
    ''' an Integer.
    ''' </summary>
    Public Shared Function WorkOrder_RecycleBinRestore(ByVal Username As String, ByVal Password As String, ByVal WoID As Integer) As Integer

        Try
            Dim WorkOrder As WorkOrder = WorkOrder_Retrieve(Username, Password, WoID, Collection.Folders.Folders)
            If Not WorkOrder Is Nothing Then

                ' If the recorded folder no longer resolves, WorkOrder_Move reports
                ' Folder_NotFound and the order stays in the bin.
                Return WorkOrder_Move(Username, Password, WoID, WorkOrder.WoProperties.Wo_OriginalPath)

            Else
                'Work order not found
                Return TheRequestResponse.WorkOrder_NotFound
            End If
        Catch ex As Exception
            Return TheRequestResponse.Unknown
        End Try

    End Function

End Class

End Namespace
