Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Components.WorkOrder
Imports FenraNor.DataTrack.Components.Archive
Imports FenraNor.DataTrack.Components.User
Imports FenraNor.DataTrack.Components.Server
Imports FenraNor.DataTrack.Components.Folder
Imports FenraNor.DataTrack.Components.LogEntry
Imports FenraNor.DataTrack.Components.ServerProperties
Imports FenraNor.DataTrack.Components.Search
Imports FenraNor.DataTrack.Organization
Imports FenraNor.DataTrack.Organization.modOrganization
Imports FenraNor.DataTrack.Forms
Imports FenraNor.DataTrack.Forms.modForms

Namespace DataTrack.Server

''' <summary>
''' Public service facade for the work order collection: each method checks the caller, usually by
''' user name and password, delegates to FolderManagement, WorkOrderManagement, UserManagement or
''' ArchiveManagement, and sends results back as XML strings, object arrays or TheRequestResponse
''' codes. Because the class inherits MarshalByRefObject, callers in another application domain
''' reach it through a proxy. Its methods may therefore run on threads other than the form's UI
''' thread, which is why every method that touches frmMain controls marshals onto that form first.
''' </summary>
<Serializable()> _
Public Class ServerComponent
    Inherits MarshalByRefObject

    ''' <summary>
    ''' Always returns True with no other work, so a client that gets any answer back knows the
    ''' connection to this object works.
    ''' </summary>
    Public Function IsConnected() As Boolean
        Return True
    End Function


    ''' <summary>
    ''' Bundles the two calls a client needs at startup into one round trip. Element 0 is the folder
    ''' tree with special folders included, and element 1 is the item list of the "\Work Orders"
    ''' folder. Folders_RetrieveFolderItems has no handler of its own, so a failure there reaches
    ''' this Catch and the whole result becomes Nothing.
    ''' </summary>
    Public Function System_GetInitialCollection(ByVal UserName As String, ByVal Password As String) As Object
        Try
            Return New Object() {Folders_RetrieveTreeView(UserName, Password, True), Folders_RetrieveFolderItems(UserName, Password, "\Work Orders")}
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' These delegate types match the signatures of the methods they wrap, so Invoke and
    ''' BeginInvoke on frmMain can call those methods back on the UI thread with the same arguments.
    ''' </summary>
    Delegate Sub del_CreateLogEntry(ByVal Operation As String, ByVal User As String)
    Delegate Sub del_StandardDelegate()
    Delegate Function del_User_Add(ByVal AdministratorUsername As String, ByVal AdministratorPassword As String, ByVal UserXML As String) As Integer
    Delegate Function del_Server_CreateClient(ByVal UserName As String, ByVal ClientInformationXML As String) As Integer
    Delegate Function del_Server_DisconnectClient(ByVal GUID As String) As Boolean
    Delegate Function del_Server_EditClient(ByVal UserName As String, ByVal ClientPropertiesXML As String) As Boolean
    Delegate Function del_Server_GetClients() As Object
    Delegate Function del_Server_GetClientInformation(ByVal GUID As String) As String

    ''' <summary>
    ''' Queues the log write on the form's UI thread with BeginInvoke and returns at once, so the
    ''' calling server method never waits for the list view. As a result, the log entry may appear
    ''' after the calling method has already returned its result.
    ''' </summary>
    Public Sub CreateLogEntry(ByVal Operation As String, ByVal User As String)
        modForms.frmMain.BeginInvoke(New del_CreateLogEntry(AddressOf xCreateLogEntry), New Object() {Operation, User})
    End Sub
    ''' <summary>
    ''' Builds the LogEntry and shows it as the newest row of lstLog. The InvokeRequired check lets
    ''' the method also be called directly from any thread: off the UI thread it re-enters itself
    ''' through Invoke and then exits, so the list view is only touched on the thread that owns it.
    ''' </summary>
    Public Sub xCreateLogEntry(ByVal Operation As String, ByVal User As String)
        If modForms.frmMain.InvokeRequired Then modForms.frmMain.Invoke(New del_CreateLogEntry(AddressOf xCreateLogEntry), Operation, User) : Exit Sub
        Dim objLogEntry As New LogEntry
        Dim objListViewItem As ListViewItem

        With objLogEntry
            .Operation = Operation
            .User = User
            ' The LogEntry records Now and the current CollectionPath, so each entry keeps the
            ' collection file that was open when the operation happened.
            .DateTime = Now
            .FilePath = CollectionPath
        End With

        objListViewItem = New ListViewItem
        ' Row numbers count up from the current row count, while the row is inserted at index 0.
        ' With 3 rows already present, the new row is labelled "4" and shown on top, so the list
        ' reads newest first.
        objListViewItem.Text = modForms.frmMain.lstLog.Items.Count + 1
        objListViewItem.SubItems.Add(Operation)
        objListViewItem.SubItems.Add(User)
        objListViewItem.SubItems.Add(CStr(Now))
        ' The full LogEntry is kept in Tag, so code that reads the list can reach the FilePath and
        ' DateTime, which are not shown as columns.
        objListViewItem.Tag = objLogEntry
        modForms.frmMain.lstLog.Items.Insert(0, objListViewItem)
    End Sub

    'Folders

    'The Folders_RetrieveFolderItems Method Returns an array that contains the contents of a given folder path
    Public Function Folders_RetrieveFolderItems(ByVal UserName As String, ByVal Password As String, ByVal Path As String) As Object
        ' No Try block is used here. Exceptions from FolderManagement reach the caller, and
        ' System_GetInitialCollection and Folders_RetrieveSpecialFolderItems turn them into
        ' Nothing. ToArray turns the returned ArrayList into an object array that can be sent back
        ' to the client.
        Return FolderManagement.RetrieveFolderItems(UserName, Password, Path, False).ToArray
    End Function

    'The Folders_RetrieveFolderItemsMobile Method Returns a serialized structure that contains the contents of a given folder path
    Public Function Folders_RetrieveFolderItemsMobile(ByVal UserName As String, ByVal Password As String, ByVal Path As String) As String
        ' Same lookup as Folders_RetrieveFolderItems, except that the fourth argument is True. The
        ' resulting list is wrapped in a MobileFileStructure and returned as an XML string rather
        ' than an object array. Any failure, including a serialization failure, returns Nothing.
        Try
            Dim objMobileFileStructure As New MobileFileStructure
            Dim objArray As ArrayList
            objArray = FolderManagement.RetrieveFolderItems(UserName, Password, Path, True)
            objMobileFileStructure.Structure = objArray
            Return GetSerializedClass(objMobileFileStructure, objMobileFileStructure.GetType)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'This Method returns the contents of any special folder
    Public Function Folders_RetrieveSpecialFolderItems(ByVal UserName As String, ByVal Password As String, ByVal FolderType As TheFolderType) As Object
        Try
            Dim objFolder As Folder
            ' The folder is found by its special type, not by a path. Its own GetFolderPath is
            ' then passed to the normal item lookup, so permission checks follow the same path
            ' rules as ordinary folders.
            objFolder = FolderManagement.Locate(FolderType, Collection.Folders.Folders)
            ' When no folder of that type exists, the If is skipped and the function ends without
            ' a Return, which in Visual Basic yields Nothing.
            If Not objFolder Is Nothing Then
                Return Folders_RetrieveFolderItems(UserName, Password, objFolder.GetFolderPath)
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'The Folders_Search Method Returns an arrayList that contains the search results
    Public Function Folders_Search(ByVal UserName As String, ByVal Password As String, ByVal strSearch As String) As Object
        ' The search request arrives as serialized XML. The caller gets back whatever the matching
        ' FolderManagement search produces, or Nothing on any failure, denial or unknown mode.
        Try

            'Declarations
            Dim objUserRestrictions As UserSecurityRestrictions
            Dim objSearch As Search
            Dim objFolder As Folder


            'Deserialize the string
            objSearch = GetDeserializedClass(strSearch, GetType(Search))

            'Check if it is null
            If objSearch Is Nothing Then Return Nothing


            'Authenticate the secuirty permissions 
            If UserManagement.UserAuthenticated(UserName, Password, objUserRestrictions) <> TheRequestResponse.[True] Then Return Nothing


            'Check the mode
            Select Case objSearch.Search_Mode
                ' For work order searches, Search_Folder is used as a folder path. If the folder
                ' cannot be located, the search ends with Nothing before anything is logged.
                Case TheSearchMode.WorkOrders
                    objFolder = FolderManagement.Locate(objSearch.Search_Folder, Collection.Folders.Folders)
                    If objFolder Is Nothing Then Return Nothing
                    CreateLogEntry("Performing Search (" & objSearch.Search_Folder & ")", "\\LOCALHOST\" & UserName)
                    Return FolderManagement.SearchFolder(UserName, Password, objSearch, objFolder)

                Case TheSearchMode.Archives
                    ' In the Archives and Users branches, the log entry is written before the
                    ' permission check. A denied search is therefore still recorded in lstLog,
                    ' although it returns Nothing.
                    CreateLogEntry("Performing Archives Search (" & objSearch.Search_Folder & ")", "\\LOCALHOST\" & UserName)
                    If objUserRestrictions.Allow_manageArchives = False Then Return Nothing
                    Return FolderManagement.SearchArchives(objSearch)

                Case TheSearchMode.Users
                    CreateLogEntry("Performing Users Search (" & objSearch.Search_Folder & ")", "\\LOCALHOST\" & UserName)
                    If objUserRestrictions.Allow_usersListUsersContents = False Then Return Nothing
                    Return FolderManagement.SearchUsers(objSearch)


                Case TheSearchMode.RecycleBin
                    CreateLogEntry("Performing Recycle Bin Search (" & objSearch.Search_Folder & ")", "\\LOCALHOST\" & UserName)
                    ' If Search_Mode matches none of these four cases, control leaves the Select
                    ' and the function returns Nothing.
                    Return FolderManagement.SearchRecycleBin(objSearch)
            End Select

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'The Folders_RetrieveTreeView Method returns a collection to build a folder tree view
    Public Function Folders_RetrieveTreeView(ByVal UserName As String, ByVal Password As String, ByVal SpecialFolders As Boolean) As Object
        Try
            ' Passes the whole Collection.Folders root, so the tree is built from the top.
            ' SpecialFolders controls whether the special folders are included.
            Return FolderManagement.GetFolderCollection(UserName, Password, Collection.Folders, SpecialFolders)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'The Folders_RetrieveTreeViewMobile Method returns a collection to build a folder tree view
    Public Function Folders_RetrieveTreeViewMobile(ByVal UserName As String, ByVal Password As String, ByVal SpecialFolders As Boolean) As String
        Try
            ' Mobile variant of the tree lookup. GetFolderCollectionMobile already returns a
            ' String, so no further serialization is done here.
            Return FolderManagement.GetFolderCollectionMobile(UserName, Password, Collection.Folders, SpecialFolders)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'This function will check if the folder exists based on the path
    Public Function Folders_Exists(ByVal Path As String) As Boolean
        ' No credentials are needed here. Only the path lookup decides the result, and any
        ' exception also counts as not found.
        Try
            Dim objFolder As Folder
            objFolder = FolderManagement.Locate(Path, Collection.Folders.Folders)
            If Not objFolder Is Nothing Then Return True
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    'Retrieve the folder security info
    Public Function Folders_RetrieveFolderSecurityProperties(ByVal UserName As String, ByVal Password As String, ByVal Path As String) As String
        ' Builds a FolderSecurityProperties object: the caller's effective rights on the folder
        ' plus the folder's complete list of permission entries, serialized to XML. An unknown
        ' path returns Nothing.
        Try

            'Declarations
            Dim objFolderPermissionEntry As FolderPermissionEntry
            Dim objFolder As Folder
            Dim objFolderSecurityProperties As FolderSecurityProperties
            Dim objFolderPermissionEntryEnumerator As IEnumerator
            Dim objFolderPermissionEntryLoop As FolderPermissionEntry

            'Locate folder
            objFolder = FolderManagement.Locate(Path, Collection.Folders.Folders)

            'Check if null
            If objFolder Is Nothing Then Return Nothing

            'Initialize new class
            objFolderSecurityProperties = New FolderSecurityProperties

            'Get the effective security properties
            UserManagement.UserAuthenticated(UserName, Password, objFolder, objFolderPermissionEntry)

            'Add to class
            With objFolderSecurityProperties
                .Folder_Read = objFolderPermissionEntry.Read
                .Folder_Write = objFolderPermissionEntry.Write
                .Folder_Modify = objFolderPermissionEntry.Modify
                .Folder_Delete = objFolderPermissionEntry.Delete
                .Folder_ListContents = objFolderPermissionEntry.ListContents
                .Folder_Type = objFolder.FolderType
                .FolderIsRestricted = objFolder.FolderIsRestricted
            End With

            'Get the permission entries
            objFolderPermissionEntryEnumerator = objFolder.FolderPermissionEntries.GetEnumerator
            ' Every permission entry of the folder is copied into the result, not only the
            ' caller's. A client can therefore show the complete access list alongside the
            ' caller's own rights.
            While objFolderPermissionEntryEnumerator.MoveNext
                objFolderPermissionEntryLoop = objFolderPermissionEntryEnumerator.Current
                objFolderSecurityProperties.FolderPermissionEntries.Add(objFolderPermissionEntryLoop)
            End While

            Return GetSerializedClass(objFolderSecurityProperties, objFolderSecurityProperties.GetType)

        Catch ex As Exception
            Return Nothing
        End Try
    End Function


    'Folders Properties
    Public Function Folders_Properties(ByVal Path As String) As String
        ' Returns the folder's own GenerateFolderProperties result as XML. An unknown path skips
        ' the If and ends the function with Nothing. No credentials are checked.
        Try
            Dim objFolder As Folder

            'Locate the folder
            objFolder = FolderManagement.Locate(Path, Collection.Folders.Folders)

            If Not objFolder Is Nothing Then
                Dim objFolderProperties As FolderProperties
                objFolderProperties = objFolder.GenerateFolderProperties()
                Return GetSerializedClass(objFolderProperties, objFolderProperties.GetType)
            End If

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'Work Orders

    'This methods submits an incoming work orders from the web server to the incoming folder
    Public Function WorkOrder_Submit(ByVal UserName As String, ByVal Password As String, ByVal WorkOrderXML As String) As Integer
        ' Web-submitted work orders always go to the folder named by
        ' Settings_DefaultIncomingWorkOrder, whatever folder the sender might want. The method
        ' returns the value from WorkOrderManagement, or Unknown when the XML cannot be read or an
        ' exception occurs.
        Try

            'Declaration
            Dim objWorkOrder As WorkOrder
            Dim intWoId As Integer

            'Deserialize XML
            objWorkOrder = GetDeserializedClass(WorkOrderXML, GetType(WorkOrder))
            If objWorkOrder Is Nothing Then Return TheRequestResponse.Unknown

            'Add workorder
            intWoId = WorkOrderManagement.WorkOrder_Add(UserName, Password, objWorkOrder, Collection.Settings_DefaultIncomingWorkOrder)

            'Check
            If intWoId >= 50 Then CreateLogEntry("Add Work Order #" & intWoId, "\\LOCALHOST\" & UserName)

            'Return
            Return intWoId

        Catch ex As Exception
            Return TheRequestResponse.Unknown
        End Try
    End Function

    'The WorkOrder_Add method will create a new work order and add it to the collection
    Public Function WorkOrder_Add(ByVal UserName As String, ByVal Password As String, ByVal WorkOrderXML As String, ByVal Path As String, ByVal ClientGUID As String) As Integer
        ' Adds a work order into the folder named by Path for a connected client. On success it
        ' also records the change in CollectionModifications, tagged with the client GUID.
        Try

            'Declaration
            Dim objWorkOrder As WorkOrder
            Dim intWoId As Integer


            'Deserialize workorder information
            objWorkOrder = GetDeserializedClass(WorkOrderXML, GetType(WorkOrder))
            If objWorkOrder Is Nothing Then Return TheRequestResponse.Unknown

            'Add workorder
            intWoId = WorkOrderManagement.WorkOrder_Add(UserName, Password, objWorkOrder, Path)

            'Check
            If intWoId >= 50 Then
                ' The modification record is pipe-delimited: "Add", id, client GUID, path. For id
                ' 57, client "abc" and path "\Work Orders" it reads "Add|57|abc|\Work Orders". The
                ' Edit and Delete records below use the same layout without the path.
                CollectionModifications.Add("Add|" & intWoId & "|" & ClientGUID & "|" & Path)
                CreateLogEntry("Add Work Order #" & intWoId, "\\LOCALHOST\" & UserName)
            End If

            'Return
            Return intWoId

        Catch ex As Exception
            Return TheRequestResponse.Unknown
        End Try
    End Function

    'The WorkOrder_Edit method will edit the contents of a work order
    Public Function WorkOrder_Edit(ByVal UserName As String, ByVal Password As String, ByVal WorkOrderXML As String, ByVal ClientGUID As String) As Integer
        ' The returned Integer is the TheRequestResponse value from
        ' WorkOrderManagement.WorkOrder_Edit. On an exception, Return Nothing converts to 0 for an
        ' Integer function.
        Try

            'Declaration
            Dim intResults As TheRequestResponse
            Dim objWorkOrder As WorkOrder

            'Deserialize
            objWorkOrder = GetDeserializedClass(WorkOrderXML, GetType(WorkOrder))

            'Edit work order
            intResults = WorkOrderManagement.WorkOrder_Edit(UserName, Password, objWorkOrder)

            Select Case intResults

                ' The modification record and the log entry are written only when the edit returns
                ' True. Any other response code is passed back with no side effects here.
                Case TheRequestResponse.[True]
                    CollectionModifications.Add("Edit|" & objWorkOrder.WoId & "|" & ClientGUID)
                    CreateLogEntry("Edit Work Order #" & objWorkOrder.WoId, "\\LOCALHOST\" & UserName)
            End Select
            'Return
            Return intResults

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'The WorkOrder_Move method will move a work order and store the shadow copy if Entry is a work order and shadow copy is enabled
    Public Function WorkOrder_Move(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal DestinationPath As String) As Integer
        ' Both Move and Copy log before delegating, so the entry appears even when the move or
        ' copy then fails. The result code from WorkOrderManagement is returned as is, and an
        ' exception gives 0.
        Try
            CreateLogEntry("Moving Work Order #" & WoID, "\\LOCALHOST\" & UserName)
            Return WorkOrderManagement.WorkOrder_Move(UserName, Password, WoID, DestinationPath)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'The WorkOrder_Delete Method will remove a WorkOrder from the collection
    Public Function WorkOrder_Delete(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal ClientGUID As String) As Integer
        Try

            'Declaration
            Dim intResults As TheRequestResponse
            ' The delete itself is done by WorkOrderManagement. This wrapper adds the
            ' "Delete|id|GUID" record and the log entry only when the delete reports True.
            intResults = WorkOrderManagement.WorkOrder_Delete(UserName, Password, WoID)

            Select Case intResults
                Case TheRequestResponse.[True]
                    CollectionModifications.Add("Delete|" & WoID & "|" & ClientGUID)
                    CreateLogEntry("Deleting Work Order #" & WoID, "\\LOCALHOST\" & UserName)
            End Select
            'Return
            Return intResults

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'The WorkOrder_Copy Method will duplicate a work order
    Public Function WorkOrder_Copy(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal DestinationPath As String) As Integer
        ' Returns WorkOrderManagement's Integer result. On an exception, Return Nothing becomes 0.
        Try
            CreateLogEntry("Copying Work Order #" & WoID, "\\LOCALHOST\" & UserName)
            Return WorkOrderManagement.WorkOrder_Copy(UserName, Password, WoID, DestinationPath)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Any exception is reported as False, the same as a missing work order.
    ''' </summary>
    Public Function WorkOrder_Exists(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer) As Boolean
        Try
            Return WorkOrderManagement.WorkOrder_Exists(UserName, Password, WoID)
        Catch ex As Exception
            Return False
        End Try
    End Function

    'This method will return an array to update the collection for a folder
    Public Function WorkOrder_GetWorkOrderCollectionItem(ByVal UserName As String, ByVal password As String, ByVal WoId As Integer) As Object
        ' Produces one row for a client's folder list. The 13 elements are a type tag, summary,
        ' id, assigned and completed dates, requester, technician string, status text, hours,
        ' priority as Integer, path, approval flag and charge.
        Try
            Dim objReturnValue As Object
            objReturnValue = WorkOrderManagement.WorkOrder_Retrieve(UserName, password, WoId, Collection.Folders.Folders)
            If objReturnValue Is Nothing Then Return Nothing
            ' Select Case True picks the first Case that evaluates to True. A retrieved object
            ' that is not a WorkOrder matches no Case, so the function ends and returns Nothing.
            Select Case True
                Case TypeOf objReturnValue Is WorkOrder
                    Dim objWorkOrder As WorkOrder
                    objWorkOrder = objReturnValue
                    Return New Object() {"Work Order", objWorkOrder.WoSummary, objWorkOrder.WoId, objWorkOrder.WoDateAssigned, objWorkOrder.WoDateCompleted, objWorkOrder.WoRequester, objWorkOrder.GenerateTechnicianString(True), objWorkOrder.WoStatus.ToString, objWorkOrder.WoHours, CInt(objWorkOrder.WoPriority), objWorkOrder.WoPath, objWorkOrder.WoApproved, objWorkOrder.WoCharge}
            End Select
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'This method will return a work order
    Public Function WorkOrder_Retrieve(ByVal UserName As String, ByVal Password As String, ByVal WoId As Integer, ByVal UserGUID As String) As Object
        ' The result is either a serialized WorkOrder string or a boxed TheRequestResponse
        ' Integer. Callers tell them apart by the type of the returned object. UserGUID is passed
        ' through to the retrieval.
        Try

            'Declarations
            Dim objFolderPermissionEntry As FolderPermissionEntry
            Dim objWorkOrder As WorkOrder

            'Retrieve work order
            objWorkOrder = WorkOrderManagement.WorkOrder_Retrieve(UserName, Password, WoId, Collection.Folders.Folders, objFolderPermissionEntry, UserGUID)

            'Check
            If Not objWorkOrder Is Nothing Then
                ' objFolderPermissionEntry is filled by the retrieval call. A work order that was
                ' found is still withheld unless its folder grants Read, and
                ' Permissions_ReadRestriction is returned instead.
                If objFolderPermissionEntry.Read Then
                    CreateLogEntry("Opened Work Order #" & WoId, "\\LOCALHOST\" & UserName)
                    Return GetSerializedClass(objWorkOrder, objWorkOrder.GetType)
                Else
                    Return CInt(TheRequestResponse.Permissions_ReadRestriction)
                End If
            Else
                Return CInt(TheRequestResponse.WorkOrder_NotFound)
            End If

        Catch ex As Exception
            Return CInt(TheRequestResponse.Unknown)
        End Try
    End Function

    'This method will return a work order
    Public Function WorkOrder_RetrieveWebClient(ByVal UserName As String, ByVal Password As String, ByVal WoId As Integer) As Object
        ' Web client variant: it passes Nothing as the client GUID. Its result is shaped like
        ' WorkOrder_Retrieve: a serialized work order or an Integer code.
        Try

            'Declarations
            Dim objFolderPermissionEntry As FolderPermissionEntry
            Dim objWorkOrder As WorkOrder

            'Retrieve work order
            objWorkOrder = WorkOrderManagement.WorkOrder_Retrieve(UserName, Password, WoId, Collection.Folders.Folders, objFolderPermissionEntry, Nothing)

            'Check
            If Not objWorkOrder Is Nothing Then
                CreateLogEntry("Opened Work Order #" & WoId, "\\LOCALHOST\" & UserName)
                Return GetSerializedClass(objWorkOrder, objWorkOrder.GetType)
            Else
                Return CInt(TheRequestResponse.WorkOrder_NotFound)
            End If


        Catch ex As Exception
            Return CInt(TheRequestResponse.Unknown)
        End Try
    End Function

    'This method will return the work orders from a specific user
    Public Function WorkOrder_GetWorkOrdersFromUser(ByVal UserName As String) As Object
        Try
            ' Searches the whole folder tree for work orders tied to the named user. No password
            ' is taken, and failures return Nothing.
            Return WorkOrderManagement.WorkOrder_GetWorkOrdersFromUser(UserName, Collection.Folders)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'This method will approve a workorder
    Public Function WorkOrder_Approve(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal Approved As Boolean) As Boolean
        ' Returns True only when the work order exists, the caller authenticates against its
        ' parent folder, and that folder grants Modify. Every other outcome, including exceptions,
        ' is False.
        Try
            Dim objWorkOrder As WorkOrder
            objWorkOrder = WorkOrderManagement.WorkOrder_Retrieve(UserName, Password, WoID, Collection.Folders.Folders)
            If Not objWorkOrder Is Nothing Then
                'Approving changes the work order, so it takes the folder's modify permission
                Dim objPermissions As FolderPermissionEntry
                If UserManagement.UserAuthenticated(UserName, Password, objWorkOrder.WoParentFolder, objPermissions) <> TheRequestResponse.[True] OrElse Not objPermissions.Modify Then Return False
                objWorkOrder.WoApproved = Approved
                ' ChangeNotSaved marks the collection as modified. The approval flag is only set
                ' in memory here and is persisted by whatever saves the collection later.
                ChangeNotSaved()
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    'This method will generate and sent the work order properties 
    Public Function WorkOrder_Properties(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer) As String
        ' Fills the work order's WoProperties with its current description, summary, path and
        ' computed size just before serializing. The XML therefore reflects the live work order.
        ' An unknown id skips the If and returns Nothing.
        Try

            'Declarations
            Dim strXml As String
            Dim objWorkOrder As WorkOrder
            Dim objWoProperties As WoProperties

            'Retrieve the work order
            objWorkOrder = WorkOrderManagement.WorkOrder_Retrieve(UserName, Password, WoID, Collection.Folders.Folders)

            'Check if null
            If Not objWorkOrder Is Nothing Then
                objWoProperties = objWorkOrder.WoProperties
                With objWoProperties
                    .Wo_Description = objWorkOrder.WoProblemDescription
                    .Wo_Summary = objWorkOrder.WoSummary
                    .Wo_Location = objWorkOrder.WoPath
                    .Wo_Size = objWorkOrder.GenerateSize
                End With
                'Serialize
                strXml = GetSerializedClass(objWoProperties, objWoProperties.GetType)
                CreateLogEntry("Getting Properties for Work Order #" & WoID, "\\LOCALHOST\" & UserName)
                Return strXml
            End If

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'This Method will retrieve a brief summary of a work order when selected in the collection tree
    Public Function WorkOrder_GetSummary(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer) As Object
        ' Returns either an 8-element array of display texts or a boxed Integer code. The codes,
        ' in order of checking, are WorkOrder_NotFound, Folder_NotFound, False when authentication
        ' fails, Permissions_ReadRestriction, and Unknown on an exception.
        Try

            'Declarations
            Dim objWorkOrder As WorkOrder
            Dim objFolder As Folder
            Dim objFolderPermissionEntry As FolderPermissionEntry
            Dim objRetrievedValue As Object

            'Retrieve the work order
            objRetrievedValue = WorkOrderManagement.WorkOrder_Retrieve(UserName, Password, WoID, Collection.Folders.Folders)
            ' The retrieval result is assigned to a WorkOrder variable. A value of another type
            ' makes this conversion throw, and the Catch returns Unknown.
            objWorkOrder = objRetrievedValue

            'Check if its null
            If objWorkOrder Is Nothing Then Return CInt(TheRequestResponse.WorkOrder_NotFound)

            'Find its parent folder
            objFolder = objWorkOrder.WoParentFolder

            If objFolder Is Nothing Then Return CInt(TheRequestResponse.Folder_NotFound)

            'Check the user permissions
            If UserManagement.UserAuthenticated(UserName, Password, objFolder, objFolderPermissionEntry) <> TheRequestResponse.[True] Then Return CInt(TheRequestResponse.[False])

            'Check if its read or full
            If Not objFolderPermissionEntry.Read Then Return CInt(TheRequestResponse.Permissions_ReadRestriction)


            ' Each field is passed through FormatDataBaseText with False. The array starts with
            ' the "Work Order" tag, so clients can tell this shape from other summary rows.
            Return New Object() {"Work Order", FormatDataBaseText(objWorkOrder.WoLocation, False), FormatDataBaseText(objWorkOrder.WoDepartment, False), FormatDataBaseText(objWorkOrder.WoHours, False), FormatDataBaseText(objWorkOrder.WoDateAssigned, False), FormatDataBaseText(objWorkOrder.WoDateCompleted, False), FormatDataBaseText(objWorkOrder.WoProblemDescription, False), FormatDataBaseText(objWorkOrder.WoProblemResolution, False)}


        Catch ex As Exception
            Return CInt(TheRequestResponse.Unknown)
        End Try
    End Function

    'The WorkOrder_GetShadowCopyHistory function will return an array of the shadow copy history for a workorder
    Public Function WorkOrder_GetShadowCopyHistory(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer) As Object
        ' The shadow copy lookups below only check that the credentials are valid. No folder
        ' permission is read, and the history for any work order id is returned once login
        ' succeeds.
        If UserManagement.UserAuthenticated(UserName, Password) = TheRequestResponse.[True] Then
            Return WorkOrderManagement.WorkOrder_GetShadowCopyHistory(WoID)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Same pattern as the history lookup: authentication only, then delegation by work order id.
    ''' Nothing is returned for bad credentials or errors.
    ''' </summary>
    Public Function WorkOrder_GetShadowCopyRestore_WorkOrderId(ByVal Username As String, ByVal Password As String, ByVal WoID As Integer) As Object
        Try
            If UserManagement.UserAuthenticated(Username, Password) = TheRequestResponse.[True] Then
                Return WorkOrderManagement.WorkOrder_GetShadowCopyRestore_WorkOrderID(WoID)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Looks up shadow copy restore data by a free-form criteria string instead of an id. It has
    ''' the same authentication-only check.
    ''' </summary>
    Public Function WorkOrder_GetShadowCopyRestore_Criteria(ByVal Username As String, ByVal Password As String, ByVal Criteria As String) As Object
        Try
            If UserManagement.UserAuthenticated(Username, Password) = TheRequestResponse.[True] Then
                Return WorkOrderManagement.WorkOrder_GetShadowCopyRestore_Criteria(Criteria)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Takes a shadow copy id, not a work order id, and returns the string produced by
    ''' WorkOrderManagement.
    ''' </summary>
    Public Function WorkOrder_GetShadowCopyWorkOrder(ByVal UserName As String, ByVal Password As String, ByVal ShadowCopyId As Integer) As String
        Try
            If UserManagement.UserAuthenticated(UserName, Password) = TheRequestResponse.[True] Then
                Return WorkOrderManagement.WorkOrder_GetShadowCopyWorkOrder(ShadowCopyId)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'The WorkOrder_EnableDisableShadowCopy enables or disables the shadow copy and returns the result
    Public Function WorkOrder_EnableDisableShadowCopy(ByVal Username As String, ByVal Password As String, ByVal WoId As Integer, ByVal Enabled As Boolean) As Integer
        ' Changing the shadow copy setting needs Modify on the work order's parent folder.
        ' Authentication failure and a missing Modify right both return False, a missing work
        ' order returns WorkOrder_NotFound, and success returns True.
        Try
            Dim objWorkOrder As WorkOrder
            Dim objFolderPermissionEntry As FolderPermissionEntry

            'Retrieve the work order
            objWorkOrder = WorkOrderManagement.WorkOrder_Retrieve(Username, Password, WoId, Collection.Folders.Folders)

            'Check if it was retrieve successfully
            If Not objWorkOrder Is Nothing Then


                'Authenticate the user and get the effective permissions
                If UserManagement.UserAuthenticated(Username, Password, objWorkOrder.WoParentFolder, objFolderPermissionEntry) <> TheRequestResponse.[True] Then Return TheRequestResponse.[False]

                'Check the permissions
                If objFolderPermissionEntry.Modify = False Then Return TheRequestResponse.[False]

                'Set the enabled property
                objWorkOrder.WoProperties.Wo_EnableShadowCopy = Enabled
                ' The flag is changed on the live WoProperties. ChangeNotSaved flags the
                ' collection so the change is written on the next save.
                ChangeNotSaved()

                'Return the result
                Return CInt(TheRequestResponse.[True])
            Else
                Return CInt(TheRequestResponse.WorkOrder_NotFound)
            End If

        Catch ex As Exception
            Return CInt(TheRequestResponse.Unknown)
        End Try
    End Function

    Public Function WorkOrder_RecycleBinRestore(ByVal Username As String, ByVal Password As String, ByVal WoID As Integer) As Integer
        Try
            ' Pure pass-through. Only exceptions are turned into Unknown here.
            Return WorkOrderManagement.WorkOrder_RecycleBinRestore(Username, Password, WoID)
        Catch ex As Exception
            Return TheRequestResponse.Unknown
        End Try
    End Function

    ''' <summary>
    ''' Returns only the serialized WoProperties of the work order, not the whole work order. The
    ''' WoProperties object carries the properties data a client needs to compare. An unknown id
    ''' returns Nothing.
    ''' </summary>
    Public Function WorkOrder_GetLastWriteInfo(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer) As String
        Try

            'Declarations
            Dim objWorkOrder As WorkOrder

            objWorkOrder = WorkOrderManagement.WorkOrder_Retrieve(UserName, Password, WoID, Collection.Folders.Folders)
            If objWorkOrder Is Nothing Then Return Nothing
            Return GetSerializedClass(objWorkOrder.WoProperties, objWorkOrder.WoProperties.GetType)

        Catch ex As Exception
            Return Nothing
        End Try
    End Function


    'Users

    'This method will authenticate the user
    Public Function User_IsAuthenticated(ByVal UserName As String, ByVal Password As String) As Boolean
        ' Looks the user up by name and compares the passwords after ToLower on both sides, so the
        ' comparison ignores case. A Password of Nothing makes ToLower throw, and the Catch turns
        ' that into False.
        Try

            'Declarations
            Dim objUser As User

            'Try to locate the user
            objUser = UserManagement.GetUser(UserName)

            'Check that they have the correct password
            If Not objUser Is Nothing Then
                If objUser.User_Password.ToLower = Password.ToLower Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    'This method will return the user object
    Public Function User_GetUser(ByVal UserName As String, ByVal Password As String) As String
        Try

            ' The user object is only serialized after the same password check, so a caller can
            ' fetch only their own record through this method.
            If User_IsAuthenticated(UserName, Password) Then
                Return GetSerializedClass(UserManagement.GetUser(UserName), GetType(User))
            Else
                Return Nothing
            End If


        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'The User_GetUser will return the user object with this method
    Public Function User_GetUser1(ByVal AdministratorUserName As String, ByVal AdministratorPassword As String, ByVal UserNameToGet As String, ByVal SessionSecurityRestictions As String) As Object
        ' Lets one user read another account. The caller must authenticate and hold
        ' Allow_usersAccessOtherAccounts. The result is the target user's XML, or a boxed Integer:
        ' User_ReadAccessDenied, User_NotFound, or Unknown for missing restrictions or an
        ' exception.
        Try
            Dim objAdministratorUser As User
            Dim objUser As User
            Dim objUserSecurityRestrictions As UserSecurityRestrictions

            'Ensure that the administrator is authenticated
            If User_IsAuthenticated(AdministratorUserName, AdministratorPassword) = False Then
                Return CInt(TheRequestResponse.User_ReadAccessDenied)
            End If

            'locate the administrator user
            objAdministratorUser = UserManagement.GetUser(AdministratorUserName)
            If objAdministratorUser Is Nothing Then Return CInt(TheRequestResponse.User_NotFound)

            'Retrieve the restriction collection of the administrator user
            objUserSecurityRestrictions = objAdministratorUser.User_SecurityRestrictions
            If objUserSecurityRestrictions Is Nothing Then Return CInt(TheRequestResponse.Unknown)

            'Check the security restrictions of the administrator user
            If objUserSecurityRestrictions.Allow_usersAccessOtherAccounts = False Then
                Return CInt(TheRequestResponse.User_ReadAccessDenied)
            End If

            'Find the user to get
            objUser = UserManagement.GetUser(UserNameToGet)
            If objUser Is Nothing Then Return CInt(TheRequestResponse.User_NotFound)

            'Serialize the object and send it back
            Return GetSerializedClass(objUser, objUser.GetType)

        Catch ex As Exception
            Return CInt(TheRequestResponse.Unknown)
        End Try
    End Function

    'This method will retrieve a collection of users
    Public Function User_GetUsers(ByVal Type As TheUserType) As Object
        ' Returns an object array of {User_ID, User_Name} pairs for users of the requested type.
        ' No credentials are taken.
        Try

            'Declarations
            Dim objArrayList As ArrayList
            Dim objUser As User
            Dim objItemType1 As Object
            Dim objItemType2 As Object
            Dim objReturn As Object
            Dim objUserEnumerator As IEnumerator

            'Initialize ArrayList
            objArrayList = New ArrayList

            'Get the enumerator
            objUserEnumerator = Collection.Users.GetEnumerator

            While objUserEnumerator.MoveNext

                'Retrieve item
                objUser = objUserEnumerator.Current
                ' Each user sits inside its own Try, so one entry that throws is skipped and the
                ' rest of the list is still built.
                Try
                    Select Case Type
                        ' Cases are tried in order. A user is added when its User_Type equals
                        ' Type. Otherwise, when Type is AllUsers, the second Case adds every
                        ' remaining user. For example, Type = AllUsers and a user whose type is
                        ' something else fails the first Case but matches the second.
                        Case objUser.User_Type
                            objItemType1 = New Object() {objUser.User_ID, objUser.User_Name}
                            objArrayList.Add(objItemType1)
                        Case TheUserType.AllUsers
                            objItemType2 = New Object() {objUser.User_ID, objUser.User_Name}
                            objArrayList.Add(objItemType2)
                    End Select
                Catch ex As Exception

                End Try
            End While

            'Move contents to the return object
            objReturn = CType(Array.CreateInstance(GetType(Object), objArrayList.Count), Object())
            objArrayList.CopyTo(objReturn)

            'Return 
            Return objReturn

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'This method will retrieve a detailed collection of users
    Public Function User_GetUsers_Detailed(ByVal username As String, ByVal password As String, ByVal Type As TheUserType) As Object
        ' Element 0 is always a "Folder Information" row describing the Users special folder:
        ' name, parent path, own path, and folder type as Integer. The rows after it come from
        ' each matching user's GenerateCollectionData. Without a Users folder the result is
        ' Nothing.
        Try
            Dim objFolderUsers As Folder
            Dim objArrayList As ArrayList
            Dim objUser As User
            Dim objReturn As Object
            Dim objUserEnumerator As IEnumerator


            'Check if its authenticated
            If Not User_IsAuthenticated(username, password) Then Return Nothing

            objArrayList = New ArrayList

            objFolderUsers = FolderManagement.Locate(TheFolderType.Users, Collection.Folders.Folders)

            If Not objFolderUsers Is Nothing Then
                ' ParentFolder is dereferenced directly. If the Users folder has no parent, this
                ' throws, and the outer Catch returns Nothing for the whole call.
                objArrayList.Add(New Object() {"Folder Information", objFolderUsers.FolderName, objFolderUsers.ParentFolder.GetFolderPath, objFolderUsers.GetFolderPath, CInt(objFolderUsers.FolderType)})

                'Get the enumerator
                objUserEnumerator = Collection.Users.GetEnumerator

                While objUserEnumerator.MoveNext

                    'Retrieve item
                    objUser = objUserEnumerator.Current
                    Try
                        ' The same ordered matching as in User_GetUsers, so AllUsers includes
                        ' every user, and per-user exceptions only skip that one user.
                        Select Case Type
                            Case objUser.User_Type
                                objArrayList.Add(objUser.GenerateCollectionData)
                            Case TheUserType.AllUsers
                                objArrayList.Add(objUser.GenerateCollectionData)
                        End Select
                    Catch ex As Exception

                    End Try
                End While


                'Move contents to the return object
                objReturn = CType(Array.CreateInstance(GetType(Object), objArrayList.Count), Object())
                objArrayList.CopyTo(objReturn)
                Return objReturn

            Else
                Return Nothing
            End If

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'The User_Edit function will modify the object
    Public Function User_Edit(ByVal AdministratorUsername As String, ByVal AdministratorPassword As String, ByVal SessionSecurityRestrictions As String, ByVal OldUserName As String, ByVal UserXML As String) As Integer
        ' Edits or renames an account on behalf of an administrator. The modified user is
        ' deserialized and its name is checked for RestrictedCharacters before any authentication.
        ' Malformed input therefore gets Unknown or User_UsernameRestrictedCharacters even from a
        ' caller who would later fail the credential check.
        Try

            'Declarations
            Dim objModifiedUser As User
            Dim objOldUser As User
            Dim objAdministratorUser As User
            Dim objAdministratorSecurityRestrictions As UserSecurityRestrictions
            Dim objNewUser As User

            'Deserialize in the wob
            objModifiedUser = GetDeserializedClass(UserXML, GetType(User))
            If objModifiedUser Is Nothing Then Return TheRequestResponse.Unknown

            'Check for bad characters
            If StringContainsInvalidCharacters(objModifiedUser.User_Name, RestrictedCharacters) = True Then Return TheRequestResponse.User_UsernameRestrictedCharacters

            'Ensure that the administrator is authenticated
            If User_IsAuthenticated(AdministratorUsername, AdministratorPassword) = False Then Return TheRequestResponse.User_ReadAccessDenied

            'Locate the administrator user account
            objAdministratorUser = UserManagement.GetUser(AdministratorUsername)
            If objAdministratorUser Is Nothing Then Return TheRequestResponse.Unknown

            'Retrieve the restriction collection of the administrator user
            objAdministratorSecurityRestrictions = objAdministratorUser.User_SecurityRestrictions
            If objAdministratorSecurityRestrictions Is Nothing Then Return TheRequestResponse.[False]

            'Check if the administrator can modify users
            If (objAdministratorSecurityRestrictions.Allow_usersModify Or (objAdministratorSecurityRestrictions.Allow_usersModifySelfAccount And AdministratorUsername.ToLower = OldUserName.ToLower)) = False Then
                Return TheRequestResponse.User_ModifyAccessDenied
            End If

            'Attempt to find the user
            objOldUser = UserManagement.GetUser(OldUserName)
            objNewUser = UserManagement.GetUser(objModifiedUser.User_Name)

            'Check to see if the user exist
            If objOldUser Is Nothing = False And objNewUser Is Nothing = False Then
                If objOldUser.User_Name.ToLower = objNewUser.User_Name.ToLower Then
                    With objOldUser
                        .User_DefaultFolder = objModifiedUser.User_DefaultFolder
                        .User_Department = objModifiedUser.User_Department
                        .User_eMail = objModifiedUser.User_eMail
                        .User_FirstName = objModifiedUser.User_FirstName
                        .User_LastName = objModifiedUser.User_LastName
                        .User_Location = objModifiedUser.User_Location
                        .User_Name = objModifiedUser.User_Name
                        .User_Comments = objModifiedUser.User_Comments
                        .User_Notes = objModifiedUser.User_Notes
                        .User_Password = objModifiedUser.User_Password
                        .User_PhoneNumber = objModifiedUser.User_PhoneNumber
                        .User_SecurityRestrictions = objModifiedUser.User_SecurityRestrictions
                        .User_Type = objModifiedUser.User_Type
                    End With
                    'Update the file system
                    UserManagement.UpdateFileSystemForNewUserName(OldUserName, objModifiedUser.User_Name)
                    'Set the not saved property
                    ChangeNotSaved()
                    'Return 
                    Return TheRequestResponse.[True]
                Else
                    'Cannot edit UserName to something that exist
                    Return TheRequestResponse.User_UsernameAlreadyUsed
                End If
            ElseIf objOldUser Is Nothing = True Then
                Return TheRequestResponse.User_NotFound
            ElseIf objNewUser Is Nothing = True Then
                objOldUser.User_DefaultFolder = objModifiedUser.User_DefaultFolder
                objOldUser.User_Department = objModifiedUser.User_Department
                objOldUser.User_eMail = objModifiedUser.User_eMail
                objOldUser.User_FirstName = objModifiedUser.User_FirstName
                objOldUser.User_LastName = objModifiedUser.User_LastName
                objOldUser.User_Location = objModifiedUser.User_Location
                objOldUser.User_Name = objModifiedUser.User_Name
                objOldUser.User_Comments = objModifiedUser.User_Comments
                objOldUser.User_Notes = objModifiedUser.User_Notes
                objOldUser.User_Password = objModifiedUser.User_Password
                objOldUser.User_PhoneNumber = objModifiedUser.User_PhoneNumber
                objOldUser.User_SecurityRestrictions = objModifiedUser.User_SecurityRestrictions
                objOldUser.User_Type = objModifiedUser.User_Type
                'Update the file system
                UserManagement.UpdateFileSystemForNewUserName(OldUserName, objModifiedUser.User_Name)
                'Set the not saved property
                ChangeNotSaved()
                'Return 
                Return TheRequestResponse.[True]
            Else
                Return TheRequestResponse.Unknown
            End If

        Catch ex As Exception
            Return TheRequestResponse.Unknown
        End Try
    End Function

    'This method will edit a user account
    Public Function User_Edit1(ByVal OldUserName As String, ByVal UserXML As String, ByVal Password As String) As Integer
        ' Self-service variant of User_Edit: the account's own password authorizes the change, and
        ' no administrator restrictions are consulted. Wrong credentials return False. XML that
        ' cannot be read returns User_NotFound here, not Unknown.
        Try

            'Declarations
            Dim objModifiedUser As User
            Dim objOldUser As User
            Dim objNewUser As User

            'Check the password of the account being edited
            If UserManagement.UserAuthenticated(OldUserName, Password) = TheRequestResponse.[True] Then

                'Deserialize in the wob
                objModifiedUser = GetDeserializedClass(UserXML, GetType(User))
                If objModifiedUser Is Nothing Then Return TheRequestResponse.User_NotFound

                'Check for bad characters
                If StringContainsInvalidCharacters(objModifiedUser.User_Name, RestrictedCharacters) = True Then Return TheRequestResponse.User_UsernameRestrictedCharacters

                'Attempt to find the user
                objOldUser = UserManagement.GetUser(OldUserName)
                objNewUser = UserManagement.GetUser(objModifiedUser.User_Name)

                'Check to see if the user exist
                If objOldUser Is Nothing = False And objNewUser Is Nothing = False Then
                    If objOldUser.User_Name.ToLower = objNewUser.User_Name.ToLower Then
                        With objOldUser
                            .User_DefaultFolder = objModifiedUser.User_DefaultFolder
                            .User_Department = objModifiedUser.User_Department
                            .User_eMail = objModifiedUser.User_eMail
                            .User_FirstName = objModifiedUser.User_FirstName
                            .User_LastName = objModifiedUser.User_LastName
                            .User_Location = objModifiedUser.User_Location
                            .User_Name = objModifiedUser.User_Name
                            .User_Comments = objModifiedUser.User_Comments
                            .User_Notes = objModifiedUser.User_Notes
                            .User_Password = objModifiedUser.User_Password
                            .User_PhoneNumber = objModifiedUser.User_PhoneNumber
                            .User_SecurityRestrictions = objModifiedUser.User_SecurityRestrictions
                            .User_Type = objModifiedUser.User_Type
                        End With
                        'Update the file system
                        UserManagement.UpdateFileSystemForNewUserName(OldUserName, objModifiedUser.User_Name)
                        'Set the not saved property
                        ChangeNotSaved()
                        'Return 
                        Return TheRequestResponse.[True]
                    Else
                        'Cannot edit UserName to something that exist
                        Return TheRequestResponse.User_UsernameAlreadyUsed
                    End If
                ElseIf objOldUser Is Nothing = True Then
                    Return TheRequestResponse.User_NotFound
                ElseIf objNewUser Is Nothing = True Then
                    objOldUser.User_DefaultFolder = objModifiedUser.User_DefaultFolder
                    objOldUser.User_Department = objModifiedUser.User_Department
                    objOldUser.User_eMail = objModifiedUser.User_eMail
                    objOldUser.User_FirstName = objModifiedUser.User_FirstName
                    objOldUser.User_LastName = objModifiedUser.User_LastName
                    objOldUser.User_Location = objModifiedUser.User_Location
                    objOldUser.User_Name = objModifiedUser.User_Name
                    objOldUser.User_Comments = objModifiedUser.User_Comments
                    objOldUser.User_Notes = objModifiedUser.User_Notes
                    objOldUser.User_Password = objModifiedUser.User_Password
                    objOldUser.User_PhoneNumber = objModifiedUser.User_PhoneNumber
                    objOldUser.User_SecurityRestrictions = objModifiedUser.User_SecurityRestrictions
                    objOldUser.User_Type = objModifiedUser.User_Type
                    'Update the file system
                    UserManagement.UpdateFileSystemForNewUserName(OldUserName, objModifiedUser.User_Name)
                    'Set the not saved property
                    ChangeNotSaved()
                    'Return 
                    Return TheRequestResponse.[True]
                Else
                    Return TheRequestResponse.Unknown
                End If
            Else
                Return TheRequestResponse.[False]
            End If

        Catch ex As Exception
            Return TheRequestResponse.Unknown
        End Try
    End Function

    'The User_Add instance will add a new user
    Public Function User_Add(ByVal AdministratorUsername As String, ByVal AdministratorPassword As String, ByVal UserXML As String) As Integer
        ' This method adds a row to a list box on frmMain, so a call from another thread re-runs
        ' the method on the UI thread through Invoke and returns its result synchronously. On the
        ' UI thread InvokeRequired is False, so the second run carries on past this line.
        If modForms.frmMain.InvokeRequired Then Return modForms.frmMain.Invoke(New del_User_Add(AddressOf User_Add), AdministratorUsername, AdministratorPassword, UserXML)
        Try

            'Check if the administrator may add users
            Dim objAdministratorRestrictions As UserSecurityRestrictions
            ' objAdministratorRestrictions is filled by UserAuthenticated. Bad credentials give
            ' User_ReadAccessDenied, and an account without Allow_usersAdd gives
            ' User_ModifyAccessDenied, before the new user's XML is read.
            If UserManagement.UserAuthenticated(AdministratorUsername, AdministratorPassword, objAdministratorRestrictions) <> TheRequestResponse.[True] Then Return TheRequestResponse.User_ReadAccessDenied
            If objAdministratorRestrictions.Allow_usersAdd = False Then Return TheRequestResponse.User_ModifyAccessDenied

            'Declaration
            Dim objNewUser As User
            Dim intActionCode As Integer

            'Deserialize
            objNewUser = GetDeserializedClass(UserXML, GetType(User))
            If objNewUser Is Nothing Then Return TheRequestResponse.Unknown

            'Check for bad characters
            If StringContainsInvalidCharacters(objNewUser.User_Name, RestrictedCharacters) = True Then Return TheRequestResponse.User_UsernameRestrictedCharacters

            'Try to locate the user
            If Not UserManagement.GetUser(objNewUser.User_Name) Is Nothing Then
                Return TheRequestResponse.User_UsernameAlreadyUsed
            End If

            intActionCode = UserManagement.AddUser(objNewUser)

            'Add to listbox
            modForms.frmMain.AddUserToListBox(objNewUser)

            'Return the action code
            Return TheRequestResponse.[True]

        Catch ex As Exception
            Return TheRequestResponse.Unknown
        End Try
    End Function

    'The User_Delete instance will delete a user
    Public Function User_Delete(ByVal AdministratorUsername As String, ByVal AdministratorPassword As String, ByVal UserName As String) As Boolean
        Try
            'Check if the administrator may delete users
            Dim objAdministratorRestrictions As UserSecurityRestrictions
            ' OrElse skips reading the restrictions when authentication fails, so a Nothing
            ' restrictions object is never dereferenced. Both failures give False without
            ' distinguishing the reason.
            If UserManagement.UserAuthenticated(AdministratorUsername, AdministratorPassword, objAdministratorRestrictions) <> TheRequestResponse.[True] OrElse Not objAdministratorRestrictions.Allow_usersDelete Then Return False
            Return UserManagement.DeleteUser(UserName)
        Catch ex As Exception
            Return False
        End Try
    End Function

    'This method will return an object array to generate a user info
    Public Function User_GetUserSummary(ByVal UserName As String) As Object()
        ' Returns a 3-element array of formatted e-mail, phone number and comments. An unknown
        ' user skips the Return, and the function ends with Nothing.
        Try

            'Declaration
            Dim objUser As User

            'Retrieve user
            objUser = UserManagement.GetUser(UserName)

            'Check if it exists
            If Not objUser Is Nothing Then Return New Object() {FormatDataBaseText(objUser.User_eMail, False), FormatDataBaseText(objUser.User_PhoneNumber, False), FormatDataBaseText(objUser.User_Comments, False)}

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'The User_GetUserHistory Function will return an array list that will mark all the jobs from a work order
    Public Function User_GetUserHistory(ByVal UserName As String) As Object
        ' Hands the user and the whole folder tree to GetJobHistory. An unknown user falls through
        ' and returns Nothing.
        Try

            'Declarations
            Dim objUser As User

            'Try to locate the specified user
            objUser = UserManagement.GetUser(UserName)

            'Check if it exist
            If Not objUser Is Nothing Then
                Return UserManagement.GetJobHistory(objUser, Collection.Folders)
            End If

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    'The User_GetUserIDByName Function will retrieve the ID of a specific user
    Public Function User_GetUserIDByName(ByVal UserName As String) As Integer
        ' Unknown names return 0 instead of raising an error, so callers must treat 0 as not
        ' found. This method has no Try, so exceptions from GetUser reach the caller.
        Dim objUser As User
        objUser = UserManagement.GetUser(UserName)
        If Not objUser Is Nothing Then Return objUser.User_ID
        Return 0
    End Function

    'The User_ChangeRestrictions Function will allow an administrator to change the restrictions of a user
    Public Function User_ChangeRestrictions(ByVal AdministratorUsername As String, ByVal AdministratorPassword As String, ByVal Username As String, ByVal SecurityRestrictions As String) As Integer
        ' Replaces a user's security restrictions. The caller must authenticate and hold
        ' Allow_usersModify. Failed authentication returns Unknown here, not an access code, while
        ' a missing modify right returns User_ModifyAccessDenied.
        Try

            'Check if the administrator can modify users
            If UserManagement.UserAuthenticated(AdministratorUsername, AdministratorPassword) <> TheRequestResponse.[True] Then
                Return TheRequestResponse.Unknown
            End If


            'locate the administrator user
            Dim objAdministratorUser As User
            objAdministratorUser = UserManagement.GetUser(AdministratorUsername)
            If objAdministratorUser Is Nothing Then Return TheRequestResponse.Unknown

            'Check if its the administrator has permission to modify users
            If objAdministratorUser.User_SecurityRestrictions.Allow_usersModify = False Then Return TheRequestResponse.User_ModifyAccessDenied


            Dim objDestinationSecurityRestrictions As UserSecurityRestrictions
            Dim objDestinationUser As User

            'Retrieve the security restrictions 
            objDestinationSecurityRestrictions = GetDeserializedClass(SecurityRestrictions, GetType(UserSecurityRestrictions))

            'Retrieve the user
            objDestinationUser = UserManagement.GetUser(Username)
            If objDestinationUser Is Nothing Then Return TheRequestResponse.User_NotFound

            'Assign the security restrictions
            objDestinationUser.User_SecurityRestrictions.SetSecurityRestrictions(objDestinationSecurityRestrictions)
            ChangeNotSaved()

            'Return 
            Return TheRequestResponse.[True]

        Catch ex As Exception
            Return TheRequestResponse.Unknown
        End Try
    End Function

    'The User_ChangePassword Function will modify the user password from the webserver, given the old one
    Public Function User_ChangePassword(ByVal UserName As String, ByVal NewPassword As String, ByVal Password As String) As Integer

        'Check the old password
        If UserManagement.UserAuthenticated(UserName, Password) = TheRequestResponse.[True] Then
            Dim objUser As User
            objUser = UserManagement.GetUser(UserName)
            If Not objUser Is Nothing Then
                objUser.User_Password = NewPassword
                ChangeNotSaved()
                Return TheRequestResponse.[True]
            Else
                Return TheRequestResponse.User_NotFound
            End If
        Else
            Return TheRequestResponse.[False]
        End If
    End Function


    'Server

    'The Server_GetServerProperties function will return the server properties to the client
    Public Function Server_GetServerProperties() As String
        ' Builds a ServerProperties object from the organization details and web client settings
        ' in Collection and returns it as XML, or Nothing on failure.
        Dim objServerProperties As ServerProperties
        Try
            objServerProperties = New ServerProperties

            'Basic server info
            With Collection
                objServerProperties.xCompanyName = .Organization_Name
                objServerProperties.xServerCity = .Organization_City
                objServerProperties.xServerCountry = .Organization_Country
                objServerProperties.xServerDescription = .Organization_Description
                objServerProperties.xServerFax = .Organization_Fax
                objServerProperties.xServerName = .Organization_ServerName
                objServerProperties.xServerPhone1 = .Organization_Phone1
                objServerProperties.xServerPhone2 = .Organization_Phone2
                objServerProperties.xServerState = .Organization_State
                objServerProperties.xServerStreet1 = .Organization_Street1
                objServerProperties.xServerStreet2 = .Organization_Street2
                objServerProperties.xServerZip = .Organization_Zip
            End With

            'Webclient settings
            objServerProperties.Settings_WebClientTCPipPort = Collection.Settings_WebClientTCPipPort
            objServerProperties.Settings_WebClientUserChangeContactInformation = Collection.Settings_WebClientUserChangeContactInformation
            objServerProperties.Settings_WebClientUserChangePassword = Collection.Settings_WebClientUserChangePassword
            objServerProperties.Settings_WebClientUserViewResolution = Collection.Settings_WebClientUserViewResolution


            'Mobile clients settings
            If Collection.Settings_ClientImportSettings Then
                objServerProperties.Settings_ClientImportSettings = True
                objServerProperties.Settings_ClientDefaultCompletionFolder = Collection.Settings_ClientDefaultCompletionFolder
                objServerProperties.Settings_ClientEnableClientNotification = Collection.Settings_ClientEnableClientNotification
                objServerProperties.Settings_ClientEnableDefaultCompletionFolder = Collection.Settings_ClientEnableDefaultCompletionFolder

                objServerProperties.Profiles_Administrator = Collection.Profiles_Administrator
                objServerProperties.Profiles_Requester = Collection.Profiles_Requester
                objServerProperties.Profiles_Technician = Collection.Profiles_Technician
            Else
                objServerProperties.Settings_ClientImportSettings = False
            End If


            'Return the serialized server properties
            Return GetSerializedClass(objServerProperties, objServerProperties.GetType)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'The Server_CreateClient Function will create a client and start tracking it
    Public Function Server_CreateClient(ByVal UserName As String, ByVal ClientInformationXML As String) As Integer
        ' Registers a connected client in lstClients and tells other clients about it. The list
        ' view belongs to frmMain, so calls from other threads are re-run there through Invoke and
        ' the result is returned synchronously.
        If modForms.frmMain.InvokeRequired Then Return modForms.frmMain.Invoke(New del_Server_CreateClient(AddressOf Server_CreateClient), UserName, ClientInformationXML)
        Try

            'Deserialize xml
            Dim objClientProperties As ClientProperties
            objClientProperties = GetDeserializedClass(ClientInformationXML, GetType(ClientProperties))

            'Check if null
            If objClientProperties Is Nothing Then Return TheRequestResponse.Unknown

            'Add it to the collection
            With modForms.frmMain
                Dim objListViewItem As New ListViewItem
                ' The row text is the client GUID, and Server_DisconnectClient, Server_EditClient
                ' and Server_GetClientInformation all find the row by that text. Sub-items hold
                ' the client name and the user name, and Tag holds the full ClientProperties.
                objListViewItem.Text = objClientProperties.Client_GUID
                objListViewItem.SubItems.Add(objClientProperties.Client_Name)
                objListViewItem.SubItems.Add(UserName)
                objListViewItem.Tag = objClientProperties
                .lstClients.Items.Add(objListViewItem)
            End With

            'Check if it needs to send notifications
            Try

                Dim lvi As ListViewItem
                Dim objClientProp As ClientProperties
                Dim objClient As Client
                For Each lvi In modForms.frmMain.lstClients.Items
                    objClientProp = lvi.Tag
                    ' A message is sent only to clients that enabled notification, are still
                    ' present in TCPServer.Clients under their GUID, and are not the client just
                    ' added. The Is test compares references, which works because the new row's
                    ' Tag holds this very objClientProperties.
                    If objClientProp.Client_EnableClientNotification Then
                        objClient = modForms.frmMain.TCPServer.Clients(objClientProp.Client_GUID)
                        If Not objClient Is Nothing Then
                            If Not objClientProp Is objClientProperties Then
                                ' The message is pipe-delimited: "Notification", the user name,
                                ' the new client's name, and its GUID.
                                objClient.Send("Notification|" & UserName & "|" & objClientProperties.Client_Name & "|" & objClientProperties.Client_GUID)
                            End If
                        End If
                    End If

                Next
            Catch ex As Exception
            End Try

            'Return 
            Return TheRequestResponse.[True]

        Catch ex As Exception
            Return TheRequestResponse.Unknown
        End Try
    End Function

    'The Server_DisconnectClient Function will disconnect a specific client thourgh the GUID
    Public Function Server_DisconnectClient(ByVal GUID As String) As Boolean
        ' Runs on the UI thread for the same reason as Server_CreateClient. It returns True
        ' whenever no exception occurs, including when no client has that GUID.
        If modForms.frmMain.InvokeRequired Then Return modForms.frmMain.Invoke(New del_Server_DisconnectClient(AddressOf Server_DisconnectClient), GUID)
        Try
            Dim strClient As String
            Dim objClient As Client
            Dim lvi As ListViewItem
            ' Clients are matched on their ID, not on the dictionary key. The matching key is
            ' removed while the Keys loop is running, so Exit For leaves the loop at once, before
            ' the enumerator moves on.
            For Each strClient In modForms.frmMain.TCPServer.Clients.Keys
                If Not modForms.frmMain.TCPServer.Clients(strClient) Is Nothing Then
                    objClient = modForms.frmMain.TCPServer.Clients(strClient)
                    If objClient.ID = GUID Then
                        'Remove it from the server and listview
                        modForms.frmMain.TCPServer.Clients.Remove(strClient)
                        ' The loop walks a copy of the list view items in a new ArrayList, so
                        ' removing rows does not disturb the iteration. Every row whose text
                        ' equals the client ID is removed.
                        For Each lvi In New ArrayList(modForms.frmMain.lstClients.Items)
                            If lvi.Text = objClient.ID Then
                                lvi.Remove()
                            End If

                        Next
                        Exit For
                    End If
                End If
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    'The Server_EditClient Function will edit a client based on its GUID
    Public Function Server_EditClient(ByVal UserName As String, ByVal ClientPropertiesXML As String) As Boolean
        ' Updates every row whose GUID matches with the new name, the user and the new
        ' ClientProperties in Tag. It returns True even when no row matched, and False only when
        ' the XML cannot be read or an exception occurs.
        If modForms.frmMain.InvokeRequired Then Return modForms.frmMain.Invoke(New del_Server_EditClient(AddressOf Server_EditClient), UserName, ClientPropertiesXML)
        Try

            'Deserialize xml
            Dim objClientProperties As ClientProperties
            objClientProperties = GetDeserializedClass(ClientPropertiesXML, GetType(ClientProperties))

            'Check if null
            If objClientProperties Is Nothing Then Return False
            Dim lvi As ListViewItem

            'Update it in the collection
            With modForms.frmMain
                For Each lvi In modForms.frmMain.lstClients.Items
                    If lvi.Text = objClientProperties.Client_GUID Then
                        ' Clearing the sub-items also drops the item text, so Text is set back to
                        ' the GUID before the name and user columns are added again in their
                        ' original order.
                        lvi.SubItems.Clear()
                        lvi.Text = objClientProperties.Client_GUID
                        lvi.SubItems.Add(objClientProperties.Client_Name)
                        lvi.SubItems.Add(UserName)
                        lvi.Tag = objClientProperties
                    End If
                Next
            End With

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    'This method will return a collection of all the current clients connected
    Public Function Server_GetClients() As Object
        ' Returns one {GUID, client name, user name} array per row of lstClients.
        If modForms.frmMain.InvokeRequired Then Return modForms.frmMain.Invoke(New del_Server_GetClients(AddressOf Server_GetClients))
        Try

            'Add all the clients to an array
            Dim objReturnArray() As Object
            With modForms.frmMain
                ' The array is sized from the row count. With zero rows, ReDim to -1 gives an
                ' empty array, and the For loop does not run.
                ReDim objReturnArray(.lstClients.Items.Count - 1)
                For X As Integer = 0 To .lstClients.Items.Count - 1
                    ' A row that throws, for example one with missing sub-items, is skipped. Its
                    ' slot stays Nothing, so the array keeps one slot per row.
                    Try
                        Dim objReturnArrayItem() As Object
                        objReturnArrayItem = New Object() {.lstClients.Items.Item(X).Text, .lstClients.Items.Item(X).SubItems(1).Text, .lstClients.Items.Item(X).SubItems(2).Text}
                        objReturnArray(X) = objReturnArrayItem
                    Catch exp As Exception

                    End Try
                Next
                'Return
                Return objReturnArray
            End With
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'The Server_GetClientInformation function will return the client properties class
    Public Function Server_GetClientInformation(ByVal GUID As String) As String
        ' Returns the ClientProperties from the first row whose text equals GUID, as XML. Errors
        ' on individual rows are ignored, and Nothing is returned when no row matches.
        If modForms.frmMain.InvokeRequired Then Return modForms.frmMain.Invoke(New del_Server_GetClientInformation(AddressOf Server_GetClientInformation), GUID)
        Dim lvi As ListViewItem
        Try

            'Loop through each client
            For Each lvi In modForms.frmMain.lstClients.Items
                Try
                    If lvi.Text = GUID Then
                        Dim strReturnXml As String
                        strReturnXml = GetSerializedClass(lvi.Tag, GetType(ClientProperties))
                        Return strReturnXml
                    End If
                Catch exp As Exception
                End Try
            Next
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function


    'The Server_GetCentralServerHost Function will retrieve the central server host so the web client can download the assembly
    Public Function Server_GetCentralServerHost() As String
        ' Returns a fixed host name and does not read any setting.
        Try
            Return "centralserver.example"
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'The Server_GetWebClientPort will return the port of the Web Client
    Public Function Server_GetWebClientPort() As Integer
        ' The port comes from the collection settings. On an exception, Return Nothing converts to
        ' 0 for this Integer function.
        Try
            Return Collection.Settings_WebClientTCPipPort
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'The Server_CheckVersion Function will be used to check client and server compatiblity
    Public Function Server_CheckVersion(ByVal ClientVersion As String, ByVal ProgramGUID As String) As Integer
        ' A client passes only when ProgramGUID equals the fixed identifier and ClientVersion is
        ' at least AssemblyClientCompatibility. Any other program identifier gets
        ' Server_ClientIncompatible without its version being compared.
        Try
            If ProgramGUID = "3db656cb-5586-4af2-898f-7bb75b190e9a" Then

                'Check for minimal compatiblity on both ends
                If ClientVersion >= AssemblyClientCompatibility Then
                    Return CInt(TheRequestResponse.[True])
                Else
                    Return CInt(TheRequestResponse.Server_ClientIncompatible)
                End If
            Else
                Return CInt(TheRequestResponse.Server_ClientIncompatible)
            End If
        Catch ex As Exception
            Return CInt(TheRequestResponse.Unknown)
        End Try
    End Function

    'Archive

    'The Archive_Create will return the properties of the new archive object and will add the archive to the collection
    Public Function Archive_Create(ByVal Archive_Name As String, ByVal Archive_Description As String, ByVal Archive_Type As TheArchiveType, ByVal Archive_Password As String) As Object
        ' Creates an archive keyed by Archive_Name plus ArchiveExtension(False). The name is used
        ' only as that key and is not stored on the archive object. Archive_Password is stored on
        ' the archive object, which Archive_Retrieve later reports only as "*".
        Dim objArchive As Archive
        Dim objThread As Threading.Thread
        Try


            'Initialize new archive
            objArchive = New Archive

            'Retrieve and assign properties
            With objArchive
                .Archive_Type = Archive_Type
                .Archive_Password = Archive_Password
                .Archive_Description = Archive_Description
                .Archive_DateCreated = Now
                .Archive_DateModified = Now
            End With

            'Add the archive to the collection
            If modOrganization.Archive.Item(Archive_Name & ArchiveExtension(False)) Is Nothing Then
                modOrganization.Archive.Add(Archive_Name & ArchiveExtension(False), objArchive)
                ChangeNotSaved()

                'Start the thread
                objThread = New Threading.Thread(AddressOf ArchiveManagement.SaveAll)
                objThread.Priority = Threading.ThreadPriority.Lowest
                objThread.Start()

                'Return archive object
                Return New Object() {"Archive", Archive_Name & ArchiveExtension(False), ArchiveManagement.GenerateArchiveFolder & "\" & Archive_Name & ArchiveExtension(False), objArchive.Archive_DateCreated, objArchive.Archive_DateModified, CInt(TheRequestResponse.[True])}

            Else
                Return Nothing
            End If

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'The Archive_Archive Function will add a workorder to an archive
    Public Function Archive_Archive(ByVal Username As String, ByVal Password As String, ByVal Archive_Name As String, ByVal WoID As Integer) As Integer
        Try
            ' Pure pass-through. Only exceptions are turned into Unknown here.
            Return ArchiveManagement.Archive_Archive(Username, Password, Archive_Name, WoID)
        Catch ex As Exception
            Return TheRequestResponse.Unknown
        End Try
    End Function

    'The Archive_IsArchiveNameUsed will check if the archive name exist
    Public Function Archive_IsArchiveNameUsed(ByVal Archive_name As String) As Boolean
        Try
            ' An exception reports the name as used, so a caller that checks first will not create
            ' an archive under a name that could not be verified.
            Return ArchiveManagement.IsArchiveNameUsed(Archive_name)
        Catch ex As Exception
            Return True
        End Try
    End Function


    'The Archive_Retrieve Function will return an archive property class
    Public Function Archive_Retrieve(ByVal Archive_Name As String) As String
        Try

            'Declaration
            Dim objArchive As Archive
            Dim objArchiveProperties As Archive

            'Retrieve the archive
            objArchive = ArchiveManagement.Archive_Retrieve(Archive_Name)

            If Not objArchive Is Nothing Then
                ' A separate Archive object is filled for the reply, so only description, dates,
                ' type and the password marker are serialized. The stored archive is not sent.
                objArchiveProperties = New Archive
                With objArchiveProperties
                    .Archive_Description = objArchive.Archive_Description
                    .Archive_DateModified = objArchive.Archive_DateModified
                    .Archive_DateCreated = objArchive.Archive_DateCreated
                    'Only whether a password is set is sent, never the password
                    If objArchive.Archive_Password <> Nothing Then .Archive_Password = "*"
                    .Archive_Type = objArchive.Archive_Type
                End With
                Return GetSerializedClass(objArchiveProperties, objArchiveProperties.GetType)
            Else
                Return Nothing
            End If

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'The Archive_RetrieveWorkOrders Function will return a collection of work orders in an archive folder
    Public Function Archive_RetrieveWorkOrders(ByVal Archive_Name As String) As Object
        Try
            ' Returns whatever ArchiveManagement gives for the named archive, with Nothing on an
            ' exception.
            Return ArchiveManagement.Archive_RetrieveWorkOrders(Archive_Name)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'The Archive_RetrieveWorkOrder Function will return a serialized work order class
    Public Function Archive_RetrieveWorkOrder(ByVal Archive_Name As String, ByVal WoID As Integer) As String
        Try

            'Declarations
            Dim objReturnValue As WorkOrder

            'Retrieve the work order
            objReturnValue = ArchiveManagement.Archive_RetrieveWorkOrder(Archive_Name, WoID)

            If Not objReturnValue Is Nothing Then
                'Serialize the class
                Dim strXml As String
                strXml = GetSerializedClass(objReturnValue, objReturnValue.GetType)
                Return strXml
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'The Archive_ExtractWorkOrder Function will create a copy of a work order in the main database and then it will delete the work order from the archive
    Public Function Archive_ExtractWorkOrder(ByVal UserName As String, ByVal Password As String, ByVal Archive_Name As String, ByVal WoID As Integer, ByVal Path As String) As Object
        Try
            ' The return type is Object, and an exception returns the Boolean False. Callers must
            ' expect either ArchiveManagement's result or False.
            Return ArchiveManagement.Archive_ExtractWorkOrder(UserName, Password, Archive_Name, WoID, Path)
        Catch ex As Exception
            Return False
        End Try
    End Function

    'The Archive_DeleteWorkOrder Function will remove a work order from an archive folder permanently
    Public Function Archive_DeleteWorkOrder(ByVal UserName As String, ByVal Password As String, ByVal Archive_Name As String, ByVal WoID As Integer) As Boolean
        Try
            ' Permanent removal is done entirely by ArchiveManagement. Exceptions are reported as
            ' False, the same as a refused delete.
            Return ArchiveManagement.Archive_DeleteWorkOrder(UserName, Password, Archive_Name, WoID)
        Catch ex As Exception
            Return False
        End Try
    End Function


End Class

End Namespace
