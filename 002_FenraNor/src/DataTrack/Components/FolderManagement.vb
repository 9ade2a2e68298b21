' Keeps an in-memory folder tree consistent and serves it to callers. Move, Rename, NewFolder and
' the populate routines set each folder's FolderPath list and ParentFolder link from the parent
' downward, so that a folder's path is its parent's path plus its own name. The three Locate
' overloads search the tree depth-first from a folder list, matching by reference, by normalised
' path or by folder type. RetrieveFolderItems and SearchRecycleBin start from
' modOrganization.Collection.Folders, the root whose children are the top-level folders.
' GetFolderCollection, GetFolderCollectionMobile, RetrieveFolderItems and SearchFolder check
' credentials through UserManagement.UserAuthenticated, and they return rows built by each item's
' own Generate methods. SearchFolder filters dates through DateIsCriteria and its Past and Specify
' helpers.
Namespace DataTrack.Components

    ''' <summary>
    ''' All members are Shared and work on Folder objects passed in or on
    ''' modOrganization.Collection, and the class keeps no state of its own.
    ''' </summary>
    Public Class FolderManagement

#Region " Folder Management "

#Region " Fixes "
        Public Shared Function Move(ByVal SourceFolder As Folder, ByVal DestinationFolder As Folder) As Boolean
            Dim x As Integer
            ' If the destination already has a child with the same FolderName, the move is refused
            ' and False is returned before anything has changed.
            For x = 0 To DestinationFolder.Folders.Count - 1
                If (CType(DestinationFolder.Folders.Item(x), Folder).FolderName = SourceFolder.FolderName) Then
                    Return False
                End If
            Next
            ' The folder is detached from its old parent first, and the later steps only rebuild
            ' the moved subtree.
            SourceFolder.ParentFolder.Folders.Remove(SourceFolder)
            ' The path is rebuilt from nothing as the destination's path plus the folder's own
            ' name. For example, destination path {Projects, Open} and source Alpha give
            ' {Projects, Open, Alpha}.
            SourceFolder.FolderPath.Clear()
            Dim q As Integer
            For q = 0 To DestinationFolder.FolderPath.Count - 1
                SourceFolder.FolderPath.Add(DestinationFolder.FolderPath.Item(q))
            Next
            SourceFolder.FolderPath.Add(SourceFolder.FolderName)
            SourceFolder.ParentFolder = DestinationFolder
            ' Descendants still carry the old path prefix, so xMove rewrites them. A child Beta of
            ' Alpha becomes {Projects, Open, Alpha, Beta}.
            If (SourceFolder.Folders IsNot Nothing) Then
                xMove(SourceFolder, SourceFolder.Folders)
            End If
            DestinationFolder.Folders.Add(SourceFolder)
            ' ChangeNotSaved is called here, and xMove also calls it once for each level it walks.
            DataTrack.Organization.modOrganization.ChangeNotSaved()
            Return True
        End Function

        ''' <summary>
        ''' Recursively makes each folder in Collection a child of Folder: its path becomes Folder's
        ''' path plus its own name, its ParentFolder is set, and then the same is done for its own
        ''' children. This relies on Folder.FolderPath already being correct, which is why callers
        ''' fix the top folder before calling it.
        ''' </summary>
        Private Shared Sub xMove(ByVal Folder As Folder, ByVal Collection As ArrayList)
            If (Collection IsNot Nothing) Then
                Dim x As Integer
                Dim y As Folder
                Dim n As Integer
                For n = 0 To Collection.Count - 1
                    y = CType(Collection.Item(n), Folder)
                    y.FolderPath.Clear()
                    For x = 0 To Folder.FolderPath.Count - 1
                        y.FolderPath.Add(Folder.FolderPath.Item(x))
                    Next
                    y.FolderPath.Add(y.FolderName)
                    y.ParentFolder = Folder
                    xMove(y, y.Folders)
                Next
                ' ChangeNotSaved runs once for every visited level whose child list is not
                ' Nothing.
                DataTrack.Organization.modOrganization.ChangeNotSaved()
            End If
        End Sub

        Public Shared Function Rename(ByVal SourceFolder As Folder, ByVal Name As String, _
                                      ByVal ShowErrorMessage As Boolean) As Boolean

            ' Sibling names are compared in lower case and the folder itself is skipped. Changing
            ' only the case of its own name is therefore allowed, but a clash with any sibling is
            ' not.
            For Each mFolder As Folder In SourceFolder.ParentFolder.Folders
                If (mFolder.FolderName.ToLower = Name.ToLower) And (mFolder IsNot SourceFolder) Then
                    If (ShowErrorMessage) Then
                        MessageBox.Show("A folder with the name you specified already exists.", _
                                        Application.ProductName, MessageBoxButtons.OK, _
                                        MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    End If
                    ' Exit Function leaves the Boolean result at its default, so a duplicate name
                    ' returns False and nothing is changed.
                    Exit Function
                End If
            Next

            SourceFolder.FolderName = Name
            ' Only the last path element is replaced. This assumes FolderPath already ends with
            ' the old name and is not empty, because an empty list would make the index Count - 1
            ' equal to -1.
            SourceFolder.FolderPath(SourceFolder.FolderPath.Count - 1) = Name
            If (SourceFolder.Folders IsNot Nothing) Then
                ' xMove copies the renamed path into every descendant, so their last-but-n
                ' elements pick up the new name.
                xMove(SourceFolder, SourceFolder.Folders)
            End If
            ' Work orders held directly in this folder get WoPath from the new GetFolderPath.
            ' Entries that are not WorkOrder are passed over.
            For Each obj As Object In SourceFolder.FolderItems
                If (TypeOf (obj) Is WorkOrder) Then
                    Dim w As WorkOrder = CType(obj, WorkOrder)
                    w.WoPath = SourceFolder.GetFolderPath
                End If
            Next
            DataTrack.Organization.modOrganization.ChangeNotSaved()
            Return True
        End Function

#End Region


        Public Shared Sub PopulateList(ByVal Collection As TreeNodeCollection, _
                                       ByVal Folder As Folder, _
                                       Optional ByVal ExpandAll As Boolean = True, _
                                       Optional ByVal ShowAdvanced As Boolean = True)
            ' Clearing first means a repeated call rebuilds the nodes instead of adding them a
            ' second time.
            Collection.Clear()
            Dim mFolder As Folder
            Dim mNode As TreeNode
            Dim x As Integer
            For Each mFolder In Folder.Folders
                ' The parent link and path are repaired before the type check. A folder hidden by
                ' ShowAdvanced is still fixed up itself, but the recursion below never reaches its
                ' children.
                mFolder.ParentFolder = Folder
                mFolder.FolderPath.Clear()
                For x = 0 To Folder.FolderPath.Count - 1
                    mFolder.FolderPath.Add(Folder.FolderPath.Item(x))
                Next
                mFolder.FolderPath.Add(mFolder.FolderName)
                mNode = New TreeNode
                mNode.Text = mFolder.FolderName
                mNode.Tag = mFolder
                ' These image indices (0 and 29 to 32) differ from the 0 to 4 used by Populate and
                ' PopulateNode. A TreeNode's ImageIndex refers to the ImageList of the tree that
                ' holds it.
                Select Case mFolder.FolderType
                    Case TheFolderType.Archives
                        mNode.SelectedImageIndex = 30
                        mNode.ImageIndex = 30
                        ' With ShowAdvanced False, Archives, RecycleBin and Users
                        ' folders are left out together with their whole subtree.
                        If (Not ShowAdvanced) Then Continue For
                    Case TheFolderType.RecycleBin
                        mNode.SelectedImageIndex = 32
                        mNode.ImageIndex = 32
                        If (Not ShowAdvanced) Then Continue For
                    Case TheFolderType.WorkOrders
                        mNode.SelectedImageIndex = 29
                        mNode.ImageIndex = 29
                    Case TheFolderType.Folder
                        mNode.SelectedImageIndex = 0
                        mNode.ImageIndex = 0
                    Case TheFolderType.Users
                        mNode.SelectedImageIndex = 31
                        mNode.ImageIndex = 31
                        If (Not ShowAdvanced) Then Continue For
                End Select
                Collection.Add(mNode)
                ' Children are filled into the new node after it has been attached. With
                ' ExpandAll, each node is expanded once its subtree is in place.
                PopulateList(mNode.Nodes, mFolder, ExpandAll, ShowAdvanced)
                If (ExpandAll) Then
                    mNode.Expand()
                End If
            Next
        End Sub

#End Region

#Region " TreeView Management "

        Public Shared Sub Populate(ByVal TreeView As TreeView, _
                                   Optional ByVal ExpandAll As Boolean = True, _
                                   Optional ByVal ShowAdvanced As Boolean = True)
            TreeView.Nodes.Clear()
            ' Top-level folders are the children of the root modOrganization.Collection.Folders,
            ' whose own name is not part of any path. Each of them therefore starts with a
            ' one-element path holding only its name.
            For x As Integer = 0 To DataTrack.Organization.modOrganization.Collection.Folders.Folders.Count - 1
                Dim mFolder As Folder = CType(DataTrack.Organization.modOrganization.Collection.Folders.Folders.Item(x), Folder)
                Dim mNode As New TreeNode
                mFolder.FolderPath.Clear()
                mFolder.FolderPath.Add(mFolder.FolderName)
                mFolder.ParentFolder = DataTrack.Organization.modOrganization.Collection.Folders
                mNode.Text = mFolder.FolderName
                mNode.Tag = mFolder
                Select Case mFolder.FolderType
                    Case TheFolderType.Archives
                        mNode.ImageIndex = 3
                        mNode.SelectedImageIndex = 3
                        ' For a hidden type, the node built here is discarded and PopulateNode is
                        ' never called for it, although the folder's path and parent were already
                        ' reset above.
                        If (Not ShowAdvanced) Then Continue For
                    Case TheFolderType.RecycleBin
                        mNode.ImageIndex = 2
                        mNode.SelectedImageIndex = 2
                        If (Not ShowAdvanced) Then Continue For
                    Case TheFolderType.WorkOrders
                        mNode.ImageIndex = 1
                        mNode.SelectedImageIndex = 1
                    Case TheFolderType.Folder
                        mNode.ImageIndex = 0
                        mNode.SelectedImageIndex = 0
                    Case TheFolderType.Users
                        mNode.ImageIndex = 4
                        mNode.SelectedImageIndex = 4
                        If (Not ShowAdvanced) Then Continue For
                End Select
                TreeView.Nodes.Add(mNode)
                ' PopulateNode adds the whole subtree without any ShowAdvanced filter, so hiding
                ' applies only at the top level.
                PopulateNode(mNode, mFolder)
            Next
            ' Refresh and DoEvents let the control repaint and let pending window messages run
            ' before the caller continues. ExpandAll opens every level in one call.
            TreeView.Refresh()
            If (ExpandAll) Then TreeView.ExpandAll()
            Application.DoEvents()
        End Sub

        ''' <summary>
        ''' Builds nodes for every descendant of Folder under TreeNode. At the same time it rewrites
        ''' each descendant's FolderPath and ParentFolder from the parent down.
        ''' </summary>
        Public Shared Sub PopulateNode(ByVal TreeNode As TreeNode, ByVal Folder As Folder)
            If (Folder.Folders IsNot Nothing) Then
                For x As Integer = 0 To Folder.Folders.Count - 1
                    Try
                        ' Each child is handled in its own Try, so a child that throws is left out
                        ' of the tree while its siblings are still added.
                        Dim mFolder As Folder = CType(Folder.Folders.Item(x), Folder)
                        Dim mNode As New TreeNode
                        mFolder.FolderPath.Clear()
                        Dim y As Integer
                        For y = 0 To Folder.FolderPath.Count - 1
                            mFolder.FolderPath.Add(Folder.FolderPath.Item(y))
                        Next
                        mFolder.FolderPath.Add(mFolder.FolderName)
                        mFolder.ParentFolder = Folder
                        mNode.Text = mFolder.FolderName
                        mNode.Tag = mFolder
                        ' Only four types have a case here; a Users folder, or any other type,
                        ' keeps the node's default image index.
                        Select Case mFolder.FolderType
                            Case TheFolderType.Archives
                                mNode.ImageIndex = 3
                                mNode.SelectedImageIndex = 3
                            Case TheFolderType.RecycleBin
                                mNode.ImageIndex = 2
                                mNode.SelectedImageIndex = 2
                            Case TheFolderType.WorkOrders
                                mNode.ImageIndex = 1
                                mNode.SelectedImageIndex = 1
                            Case TheFolderType.Folder
                                mNode.ImageIndex = 0
                                mNode.SelectedImageIndex = 0
                        End Select
                        ' The child's whole subtree is filled before the child node is attached to
                        ' TreeNode.
                        PopulateNode(mNode, mFolder)
                        TreeNode.Nodes.Add(mNode)
                    Catch ex As Exception

                    End Try
                Next
            End If
        End Sub

#End Region

#Region "   New Folder "
        ''' <summary>
        ''' Attaches Folder under DestinationFolder and returns the same Folder, or Nothing if any
        ''' step throws. The destination's path elements are appended to Folder.FolderPath without
        ''' clearing it, so Folder should arrive with an empty path. The name is appended last:
        ''' destination {Projects} and name Alpha give {Projects, Alpha}.
        ''' </summary>
        Public Shared Function NewFolder(ByVal Folder As Folder, ByVal DestinationFolder As Folder) As Folder
            Try
                Dim n As Integer
                For n = 0 To DestinationFolder.FolderPath.Count - 1
                    Folder.FolderPath.Add(DestinationFolder.FolderPath.Item(n))
                Next
                Folder.FolderDateCreated = Now()
                Folder.FolderPath.Add(Folder.FolderName)
                DestinationFolder.Folders.Add(Folder)
                Return Folder
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
#End Region

#Region " Search Functionality \ Locate Folder "
        ''' <summary>
        ''' Depth-first, pre-order search for the very same Folder instance, matched by reference
        ''' rather than by name, in Collection and in every nested Folders list. Returns Nothing
        ''' when no match is found or when anything throws, such as a Nothing element in one of the
        ''' lists.
        ''' </summary>
        Public Shared Function Locate(ByVal Folder As Folder, ByVal Collection As ArrayList) As Folder
            Try
                Dim nFolder As Folder
                If (Collection IsNot Nothing) Then
                    For Each mFolder As Folder In Collection
                        If (mFolder Is Folder) Then
                            Return mFolder
                        Else
                            nFolder = Locate(Folder, mFolder.Folders)
                            ' A hit in a nested list is returned at once; a miss lets the loop
                            ' continue with the next sibling.
                            If (nFolder IsNot Nothing) Then
                                Return nFolder
                            End If
                        End If
                    Next
                End If
                ' This line is reached only when no element matched, so nFolder holds the last
                ' result, which is Nothing.
                Return nFolder
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
#End Region

#Region " Search Functionality \ Locate Folder \ Path "

        Public Shared Function Locate(ByVal Path As String, ByVal Collection As ArrayList) As Folder
            Try
                Dim nFolder As Folder
                ' An empty path, or a single slash of either kind, names the root itself. The root
                ' is returned even though it is not in Collection.
                If (Path = "") Or (Path = "\") Or (Path = "/") Then
                    Return DataTrack.Organization.modOrganization.Collection.Folders
                End If
                ' The argument is given a leading backslash, stripped of one trailing backslash
                ' and lowered. For example, Projects\Open\ becomes \projects\open, which is then
                ' compared with each folder's lowered GetFolderPath.
                Dim xPath As String = FormatPath(Path).ToLower
                If (Collection IsNot Nothing) Then
                    For Each mFolder As Folder In Collection
                        If (mFolder.GetFolderPath.ToLower = xPath) Then
                            Return mFolder
                        Else
                            ' The raw Path is passed down and normalised again at each level. The
                            ' first match in depth-first order wins.
                            nFolder = Locate(Path, mFolder.Folders)
                            If (nFolder IsNot Nothing) Then
                                Return nFolder
                            End If
                        End If
                    Next
                End If
                Return nFolder
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
#End Region

#Region " Search Functionality \ Locate Folder \ FolderType "

        ''' <summary>
        ''' Depth-first, pre-order search for the first folder whose FolderType equals FolderType.
        ''' With no match, or with a Nothing Collection, the function ends without a Return and so
        ''' yields Nothing.
        ''' </summary>
        Public Shared Function Locate(ByVal FolderType As TheFolderType, ByVal Collection As ArrayList) As Folder
            If (Collection IsNot Nothing) Then
                For Each mFolder As Folder In Collection
                    If (mFolder.FolderType = FolderType) Then
                        Return mFolder
                    Else
                        Dim nFolder As Folder = Locate(FolderType, mFolder.Folders)
                        If (nFolder IsNot Nothing) Then
                            Return nFolder
                        End If
                    End If
                Next
            End If
        End Function
#End Region


#Region " Not Formatted Path Code "

#Region "   Format Path "

        Public Shared Function FormatPath(ByVal Path As String) As String
            ' An empty Path makes Path(0) throw, and the Catch turns that into an empty result.
            Try
                Dim xPath As String
                ' There are four cases. a\b\ becomes \a\b; \a\b\ becomes \a\b; a\b becomes \a\b;
                ' and \a\b is returned unchanged. Only one trailing backslash is removed, and a
                ' lone \ becomes an empty string.
                If (Path(0) <> "\" And Path(Path.Length - 1) = "\") Then
                    xPath = "\" & Path.Remove(Path.Length - 1, 1)
                ElseIf (Path(Path.Length - 1) = "\") Then
                    xPath = Path.Remove(Path.Length - 1, 1)
                ElseIf (Path(0) <> "\") Then
                    xPath = "\" & Path
                Else : xPath = Path
                End If
                Return xPath
            Catch ex As Exception : Return ""
            End Try
        End Function

#End Region

#Region " Parse Path "

        Public Shared Function ParsePath(ByVal Path As String) As ArrayList
            Dim ReturnArray As New ArrayList
            ' The root forms yield an empty list.
            If (Path = "\" Or Path = "") Then Return ReturnArray
            Dim xFolderName As String
            Dim x As Integer
            ' Characters collect in xFolderName, which starts as Nothing and acts as an empty
            ' string when appended to. Trace for \a\b: index 0 is skipped, a is collected, the
            ' backslash adds "a", and the last character b adds "b", giving {a, b}.
            For x = 0 To Path.Length - 1
                ' The first character never closes a name, so a leading backslash is dropped
                ' without producing an empty entry. A one-character path skips this branch and is
                ' handled as the last character.
                If (x = 0) And Path.Length > 1 Then
                    If (Path.Chars(x) <> "\") Then
                        xFolderName += Path.Chars(x)
                    End If
                ElseIf (x = Path.Length - 1) Then
                    ' A trailing backslash is not added to the name, so a\b\ also gives {a, b}.
                    ' Two backslashes in a row add an empty name.
                    If (Path.Chars(x) <> "\") Then xFolderName += Path.Chars(x)
                    Call ReturnArray.Add(xFolderName)
                    Exit For
                Else
                    If (Path.Chars(x) = "\") Then
                        Call ReturnArray.Add(xFolderName)
                        xFolderName = ""
                    Else
                        xFolderName += Path.Chars(x)
                    End If
                End If
            Next
            Return ReturnArray
        End Function

#End Region

#End Region


#Region " Build Folder Collection "

        Public Shared Function GetFolderCollection(ByVal UserName As String, ByVal Password As String, _
                                                   ByVal Folder As Folder, ByVal SpecialFolders As Boolean) As Object

            ' Credentials are checked on every call, including each recursive one. A failure
            ' returns Nothing, which then appears as the fourth element of the parent's entry.
            If (UserManagement.UserAuthenticated(UserName, Password) = TheRequestResponse.[True]) Then
                ' Get Array Size
                Dim Size As Integer = Folder.Folders.Count
                ' The array is sized to all children, and each entry goes to the child's IndexOf
                ' position. Children that are filtered out leave Nothing in their slot, and zero
                ' children give Collection(-1), which is an empty array.
                Dim Collection(Size - 1) As Object
                For Each mFolder As Folder In Folder.Folders
                    ' Without SpecialFolders, only the Folder and WorkOrders types are included;
                    ' every other type is left out together with its whole subtree.
                    If (Not SpecialFolders) Then
                        If (mFolder IsNot Nothing AndAlso ((mFolder.FolderType = TheFolderType.Folder) _
                           Or (mFolder.FolderType = TheFolderType.WorkOrders))) Then
                            ' Each entry is {name, path array, folder type as Integer, nested array
                            ' of that folder's children}. The nested call authenticates again at
                            ' every level.
                            Collection(Folder.Folders.IndexOf(mFolder)) = New Object() {mFolder.FolderName, mFolder.FolderPath.ToArray, CInt(mFolder.FolderType), _
                                                                                 GetFolderCollection(UserName, Password, mFolder, SpecialFolders)}

                        End If
                    ElseIf (SpecialFolders = True) Then
                        If (mFolder IsNot Nothing) Then
                            Collection(Folder.Folders.IndexOf(mFolder)) = New Object() {mFolder.FolderName, mFolder.FolderPath.ToArray, CInt(mFolder.FolderType), _
                                                                                 GetFolderCollection(UserName, Password, mFolder, SpecialFolders)}
                        End If
                    End If
                Next
                Return Collection
            End If
            Return Nothing
        End Function

        Public Shared Function GetFolderCollectionMobile(ByVal UserName As String, ByVal Password As String, _
                                                         ByVal Folder As Folder, ByVal SpecialFolders As Boolean) As String

            If (UserManagement.UserAuthenticated(UserName, Password) = TheRequestResponse.[True]) Then
                ' Collection starts as Nothing, and appending to it acts like appending to an
                ' empty string. A folder whose children are all left out therefore returns
                ' Nothing, the same value returned for failed authentication.
                Dim Collection As String
                For Each mFolder As Folder In Folder.Folders
                    If (Not SpecialFolders) Then
                        If (mFolder IsNot Nothing AndAlso ((mFolder.FolderType = TheFolderType.Folder) _
                           Or (mFolder.FolderType = TheFolderType.WorkOrders))) Then
                            ' Output is pre-order: each child's GetFolderPath and a pipe come
                            ' before its descendants' entries. For children A (holding B) and C,
                            ' the result is pathA|pathB|pathC|.
                            Collection += mFolder.GetFolderPath & "|"
                            Collection += GetFolderCollectionMobile(UserName, Password, mFolder, SpecialFolders)
                        End If
                    ElseIf (SpecialFolders = True) Then
                        If (mFolder IsNot Nothing) Then
                            Collection += mFolder.GetFolderPath & "|"
                            Collection += GetFolderCollectionMobile(UserName, Password, mFolder, SpecialFolders)
                        End If
                    End If
                Next
                Return Collection
            End If
            Return Nothing
        End Function

        ''' <summary>
        ''' The contents of the folder at Path, as Folders_RetrieveFolderItems(Mobile) sends them:
        ''' element 0 is the FolderHeader (XML) with the caller's response and permissions; then,
        ''' when the caller may list the folder, one block per subfolder ("File Folder") and work
        ''' order ("Work Order"), the users in the Users folder ("User") and the archives in the
        ''' Archives folder ("Archive"). Mobile gives the string forms of folders and work orders.
        ''' </summary>
        Public Shared Function RetrieveFolderItems(ByVal UserName As String, ByVal Password As String, _
                                                   ByVal Path As String, ByVal Mobile As Boolean) As ArrayList
            Dim Items As New ArrayList
            Dim Header As New FolderHeader
            Dim FPE As FolderPermissionEntry
            ' Locate by path also accepts "", \ and /, and in those cases returns the root.
            Dim Folder As Folder = Locate(Path, DataTrack.Organization.modOrganization.Collection.Folders.Folders)
            ' The requested path is stored first so that a Folder_NotFound header still echoes
            ' what was asked for. When the folder is found, the value is replaced by the folder's
            ' own GetFolderPath.
            Header.Folder_Path = Path
            If Folder Is Nothing Then
                Header.Folder_RequestResponse = TheRequestResponse.Folder_NotFound
                Items.Add(dtFunctions.GetSerializedClass(Header, GetType(FolderHeader)))
                Return Items
            End If
            Header.Folder_Path = Folder.GetFolderPath
            If Folder.ParentFolder IsNot Nothing Then Header.Folder_ParentPath = Folder.ParentFolder.GetFolderPath
            Header.Folder_Type = Folder.FolderType
            ' The permission flags are copied only when FPE is set after the authentication call;
            ' otherwise the header keeps its default flag values.
            Header.Folder_RequestResponse = UserManagement.UserAuthenticated(UserName, Password, Folder, FPE)
            If FPE IsNot Nothing Then
                Header.Folder_Read = FPE.Read : Header.Folder_Write = FPE.Write : Header.Folder_Modify = FPE.Modify
                Header.Folder_Delete = FPE.Delete : Header.Folder_ListContents = FPE.ListContents
            End If
            Items.Add(dtFunctions.GetSerializedClass(Header, GetType(FolderHeader)))
            ' Only the header is returned when authentication does not give True or when
            ' ListContents is off.
            If Header.Folder_RequestResponse <> TheRequestResponse.[True] OrElse Not Header.Folder_ListContents Then Return Items

            For Each mFolder As Folder In Folder.Folders
                ' Subfolders' ParentFolder links are reset here, before their data is generated.
                mFolder.ParentFolder = Folder
                If Mobile Then Items.Add(mFolder.GenerateCollectionString) Else Items.Add(mFolder.GenerateCollectionData)
            Next
            ' Non-mobile entries from a RecycleBin folder use the recycle-bin form of the work
            ' order array.
            For Each mWorkOrder As WorkOrder In Folder.FolderItems
                If Mobile Then
                    Items.Add(mWorkOrder.GenerateCollectionString)
                ElseIf Folder.FolderType = TheFolderType.RecycleBin Then
                    Items.Add(mWorkOrder.GenerateCollectionArray_RecycleBin)
                Else
                    Items.Add(mWorkOrder.GenerateCollectionArray)
                End If
            Next
            ' Users and archives are listed only for non-mobile callers. Users come from
            ' modOrganization.Collection.Users rather than from the folder's items, and
            ' ArchiveManagement appends the archives directly to Items.
            If Not Mobile Then
                Select Case Folder.FolderType
                    Case TheFolderType.Users
                        For Each mUser As User In DataTrack.Organization.modOrganization.Collection.Users
                            Items.Add(mUser.GenerateCollectionData)
                        Next
                    Case TheFolderType.Archives
                        ArchiveManagement.Archive_RetrieveArchives(Items)
                End Select
            End If
            Return Items
        End Function

#End Region

#Region " Search Folder Functionality "

        ''' <summary>
        ''' Returns an Object() of GenerateCollectionArray rows for work orders that pass the text,
        ''' date and advanced filters. It covers Folder, and also every subfolder when
        ''' Search_SubFolders is set. Returns Nothing when authentication for Folder fails.
        ''' </summary>
        Public Shared Function SearchFolder(ByVal UserName As String, ByVal Password As String, _
                                            ByVal Search As Search, ByVal Folder As Folder) As Object

            Dim FPE As FolderPermissionEntry
            Dim ret As New ArrayList
            ' Each recursive call authenticates against its own subfolder, so a subfolder the user
            ' cannot open returns Nothing and adds no rows. A folder without ListContents
            ' contributes no rows, does not search its subfolders, and returns an empty array.
            If (UserManagement.UserAuthenticated(UserName, Password, Folder, FPE) = TheRequestResponse.[True]) Then
                If (FPE.ListContents) Then
                    If (Search.Search_SubFolders) Then
                        ' Rows from each subfolder's tree are added before this folder's own rows.
                        For Each xFolder As Folder In Folder.Folders
                            Dim oRet() As Object = CType(SearchFolder(UserName, Password, Search, xFolder), Object())
                            If (oRet IsNot Nothing) Then
                                For Each o As Object In oRet
                                    ret.Add(o)
                                Next
                            End If
                        Next
                    End If
                    For Each FolderItem As WorkOrder In Folder.FolderItems
                        ' Not binds looser than =, so the first test reduces to IsCriteriaInString
                        ' being True. An item passes when the criteria text is found, when the
                        ' criteria are blank, or when CommandFilterIsTrue accepts it.
                        If (Not dtFunctions.IsCriteriaInString(Search.Search_Criteria, _
                                                          FolderItem.GenerateCriteriaString) = False _
                                                            Or Search.Search_Criteria.Trim.Length = 0 _
                                                            Or dtFunctions.CommandFilterIsTrue(Search.Search_Criteria, FolderItem)) Then

                            ' During a date search, only a matching GoTo reaches AddWorkOrder. An
                            ' item whose date fails the test falls out of the Select and is not
                            ' added.
                            If (Search.Search_DoDateSearch) Then
                                ' Date Info
                                Select Case (Search.Search_DateSearchType)
                                    Case TheDateSearchType.DateAssigned
                                        ' A work order with no assigned date is kept, whereas one
                                        ' with no completed date is skipped in the next case.
                                        If (FolderItem.WoDateAssigned = "") Then GoTo AddWorkOrder
                                        ' Dates are cut to the day by converting through ShortDate
                                        ' and back, so the value compared is midnight of that day.
                                        If (DateIsCriteria(Search.Search_Date, Search.Search_DateSearch, _
                                                           CDate(FormatDateTime(CDate(FolderItem.WoDateAssigned), DateFormat.ShortDate)))) Then GoTo AddWorkOrder
                                    Case TheDateSearchType.DateCompleted
                                        If (FolderItem.WoDateCompleted = "") Then Continue For
                                        If (DateIsCriteria(Search.Search_Date, Search.Search_DateSearch, _
                                                           CDate(FormatDateTime(CDate(FolderItem.WoDateCompleted), DateFormat.ShortDate)))) Then GoTo AddWorkOrder
                                    Case TheDateSearchType.DateCreated
                                        If (DateIsCriteria(Search.Search_Date, Search.Search_DateSearch, _
                                                           CDate(FormatDateTime(FolderItem.WoProperties.Wo_DateCreated, DateFormat.ShortDate)))) Then GoTo AddWorkOrder
                                    Case TheDateSearchType.DateModified
                                        If (DateIsCriteria(Search.Search_Date, Search.Search_DateSearch, _
                                                           CDate(FormatDateTime(FolderItem.WoProperties.Wo_DateModified, DateFormat.ShortDate)))) Then GoTo AddWorkOrder
                                    ' Any other date search type keeps the item without testing a
                                    ' date.
                                    Case Else : GoTo AddWorkOrder
                                End Select
                            Else

AddWorkOrder:
                                ' Each advanced filter either keeps the item or uses Continue For
                                ' to drop it.
                                If (Search.Search_DoAdvancedSearch) Then
                                    ' Advanced
                                    Select Case Search.Search_WorkOrderStatus
                                        ' Status passes when it equals the item's WoStatus or is
                                        ' All; any other value drops the item. Priority below
                                        ' works the same way.
                                        Case FolderItem.WoStatus
                                        Case TheWorkOrderStatus.All
                                        Case Else : Continue For
                                    End Select

                                    Select Case Search.Search_WorkOrderApproved
                                        ' Approved values Yes and No must match WoApproved. All,
                                        ' or any other text, accepts every item.
                                        Case "Yes" : If (FolderItem.WoApproved = True) Then GoTo AddWorkOrder2 Else Continue For
                                        Case "No" : If (FolderItem.WoApproved = False) Then GoTo AddWorkOrder2 Else Continue For
                                        Case "All"
                                        Case Else : GoTo AddWorkOrder2
                                    End Select
AddWorkOrder2:
                                    Select Case Search.Search_WorkOrderPriority
                                        Case FolderItem.WoPriority
                                        Case TheWorkOrderPriority.All
                                        Case Else : Continue For
                                    End Select
                                    If (Search.Search_DoChargeSearch) Then
                                        Try
                                            ' Both charges are formatted as currency before they
                                            ' are compared. A differing charge drops the item
                                            ' unless the search charge is Nothing or blank, and an
                                            ' exception during the test leaves the item in.
                                            If (Format(Search.Search_WorkOrderCharge, "currency") <> Format(FolderItem.WoCharge, "currency")) Then
                                                Select Case Search.Search_WorkOrderCharge
                                                    Case Nothing, "" ' Do not execute
                                                    Case Else : Continue For ' Do not add to Collection
                                                End Select
                                            End If
                                        Catch ex As Exception : End Try
                                    End If
                                    If (Search.Search_DoHoursSearch) Then
                                        Try
                                            ' Hours must equal WoHours unless the search value is
                                            ' Nothing or blank. An exception leaves the item in.
                                            Select Case Search.Search_WorkOrderHours
                                                Case FolderItem.WoHours
                                                Case Nothing, "" ' Do not execute
                                                Case Else : Continue For ' Do not add to Collection
                                            End Select
                                        Catch ex As Exception : End Try
                                    End If
                                End If

                                ret.Add(CType(FolderItem.GenerateCollectionArray, Object()))

                            End If
                        End If
                    Next
                End If
                ' A ret.Count of 0 gives Data(-1), an empty array, so a search with no hits
                ' returns an empty array rather than Nothing.
                Dim Data(ret.Count - 1) As Object
                ret.CopyTo(Data)
                Return Data
            End If
            Return Nothing
        End Function

#End Region

#Region " Search Recycle Bin Functionality "

        ''' <summary>
        ''' Returns GenerateCollectionArray_RecycleBin rows for recycle-bin work orders whose
        ''' criteria string contains the search text. A Nothing SearchClass ends the function
        ''' without a Return, which yields Nothing, as does an exception thrown outside the item
        ''' loop.
        ''' </summary>
        Public Shared Function SearchRecycleBin(ByVal SearchClass As Search) As Object
            Try
                If (SearchClass IsNot Nothing) Then
                    Dim mCollection As New ArrayList
                    Dim mFolder As Folder = Locate(TheFolderType.RecycleBin, DataTrack.Organization.modOrganization.Collection.Folders.Folders)
                    If (mFolder IsNot Nothing) Then
                        ' Only the first RecycleBin folder found depth-first is searched; with
                        ' none, the result is an empty array. Blank criteria return every item,
                        ' and an item that throws is skipped.
                        For Each mWorkOrder As WorkOrder In mFolder.FolderItems
                            Try
                                If (mWorkOrder IsNot Nothing) Then
                                    If (SearchClass.Search_Criteria.Trim.Length = 0) Then
                                        mCollection.Add(CType(mWorkOrder.GenerateCollectionArray_RecycleBin, Object()))
                                    ElseIf (dtFunctions.IsCriteriaInString(SearchClass.Search_Criteria, _
                                                                           mWorkOrder.GenerateCriteriaString)) Then
                                        mCollection.Add(CType(mWorkOrder.GenerateCollectionArray_RecycleBin, Object()))
                                    End If
                                End If
                            Catch ex As Exception : End Try
                        Next
                    End If
                    Dim Data(mCollection.Count - 1) As Object
                    mCollection.CopyTo(Data) : Return Data
                End If
            Catch ex As Exception : Return Nothing
            End Try
        End Function

#End Region

#Region " Search Archives Functionality "

        ''' <summary>
        ''' Filters modOrganization.Collection.Users by the criteria text against each user's
        ''' GenerateCriteriaString, then by user type, and returns an Object() of
        ''' GenerateCollectionData rows. Blank criteria skip the text test. A Nothing Search returns
        ''' Nothing, and a user whose processing throws is skipped.
        ''' </summary>
        Public Shared Function SearchUsers(ByVal Search As Search) As Object
            Try
                If (Search IsNot Nothing) Then
                    Dim mCollection As New ArrayList

                    For Each User As User In DataTrack.Organization.modOrganization.Collection.Users
                        Try
                            If (User IsNot Nothing) Then
                                If (Search.Search_Criteria.Trim.Length = 0) Then
                                    ' AllUsers acts as a match-all type and takes every user. Any
                                    ' other type must equal User_Type.
                                    Select Case Search.Search_UserSearchType
                                        Case TheUserType.AllUsers
                                            mCollection.Add(CType(User.GenerateCollectionData, Object()))
                                        Case Else
                                            If (User.User_Type = Search.Search_UserSearchType) Then
                                                mCollection.Add(CType(User.GenerateCollectionData, Object()))
                                            End If
                                    End Select
                                ElseIf (dtFunctions.IsCriteriaInString(Search.Search_Criteria, _
                                                                       User.GenerateCriteriaString)) Then
                                    Select Case Search.Search_UserSearchType
                                        Case TheUserType.AllUsers
                                            mCollection.Add(CType(User.GenerateCollectionData, Object()))
                                        Case Else
                                            If (User.User_Type = Search.Search_UserSearchType) Then
                                                mCollection.Add(CType(User.GenerateCollectionData, Object()))
                                            End If
                                    End Select
                                End If
                            End If
                        Catch ex As Exception : End Try
                    Next
                    Dim Data(mCollection.Count - 1) As Object
                    mCollection.CopyTo(Data) : Return Data
                Else : Return Nothing
                End If
            Catch ex As Exception : Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Lists the *.dta files in the configured archive directory as rows of {"Archive", name,
        ''' full path, creation time, last write time, size in bytes}, matching the criteria against
        ''' the file name only. GenerateArchiveFolder runs first. A missing directory then returns
        ''' Nothing, no matches give an empty array, and any exception returns Nothing.
        ''' </summary>
        Public Shared Function SearchArchives(ByVal Search As Search) As Object
            Try
                ArchiveManagement.GenerateArchiveFolder()
                Dim mCollection As New ArrayList
                Dim mDirectoryInfo As New System.IO.DirectoryInfo(DataTrack.Organization.modOrganization.Collection.Settings_ArchiveFolder)
                If (mDirectoryInfo.Exists) Then
                    ' GetFiles with a pattern looks only in the top directory, not in its
                    ' subdirectories.
                    Dim mFiles() As System.IO.FileInfo = mDirectoryInfo.GetFiles("*.dta")
                    If (mFiles IsNot Nothing) Then
                        For Each mFileInfo As System.IO.FileInfo In mFiles
                            If (Search.Search_Criteria.Trim.Length = 0) Then
                                mCollection.Add(New Object() {"Archive", mFileInfo.Name, _
                                                              mFileInfo.FullName, _
                                                              mFileInfo.CreationTime, _
                                                              mFileInfo.LastWriteTime, _
                                                              mFileInfo.Length})
                            Else
                                If (dtFunctions.IsCriteriaInString(Search.Search_Criteria, _
                                                                   mFileInfo.Name)) Then
                                    mCollection.Add(New Object() {"Archive", mFileInfo.Name, _
                                                                  mFileInfo.FullName, _
                                                                  mFileInfo.CreationTime, _
                                                                  mFileInfo.LastWriteTime, _
                                                                  mFileInfo.Length})
                                End If
                            End If
                        Next
                    End If
                    Dim Data(mCollection.Count - 1) As Object
                    mCollection.CopyTo(Data) : Return Data
                Else : Return Nothing
                End If
            Catch ex As Exception : Return Nothing
            End Try
        End Function

#End Region

#Region "   Date \ Time Parse Functionality "

        ''' <summary>
        ''' DateTime is read only for Specify. An unknown DateSearch value returns False by
        ''' default.
        ''' </summary>
        Public Shared Function DateIsCriteria(ByVal DateTime As String, ByVal DateSearch As TheDateSearch, ByVal ObjectDate As Date) As Boolean
            ' DontRemember accepts every date. The Past options test a window that ends now, and
            ' Specify interprets the DateTime text.
            Select Case DateSearch
                Case TheDateSearch.DontRemember : Return True
                Case TheDateSearch.PastMonth : Return IsPastMonth(ObjectDate)
                Case TheDateSearch.PastWeek : Return IsPastWeek(ObjectDate)
                Case TheDateSearch.PastYear : Return IsPastYear(ObjectDate)
                Case TheDateSearch.Specify : Return IsDateCriteria(DateTime, ObjectDate)
            End Select
        End Function

        ''' <summary>
        ''' True when DateTime lies between 365 days before now and now, with both ends inclusive
        ''' down to the time of day. A later date, or a value that cannot be compared, gives False.
        ''' DateTime is an Object, so the comparison is late-bound.
        ''' </summary>
        Public Shared Function IsPastYear(ByVal DateTime As Object) As Boolean
            Try
                ' SearchFolder passes dates cut to midnight, so an item from exactly 365 days ago
                ' counts only when now is itself midnight.
                Dim ReqDate As Date = Now.Subtract(New TimeSpan(365, 0, 0, 0, 0))
                If (DateTime >= ReqDate And DateTime <= Now) Then
                    Return True
                Else : Return False
                End If
            Catch ex As Exception : Return False
            End Try
        End Function

        ''' <summary>
        ''' Same test with a fixed 31-day window, whatever the length of the current month.
        ''' </summary>
        Public Shared Function IsPastMonth(ByVal DateTime As Object) As Boolean
            Try
                Dim ReqDate As Date = Now.Subtract(New TimeSpan(31, 0, 0, 0, 0))
                If (DateTime >= ReqDate And DateTime <= Now) Then
                    Return True
                Else : Return False
                End If
            Catch ex As Exception : Return False
            End Try
        End Function

        ''' <summary>
        ''' Same test with a 7-day window. A date from seven days ago, cut to midnight, is earlier
        ''' than the window start unless now is midnight, so it is excluded.
        ''' </summary>
        Public Shared Function IsPastWeek(ByVal DateTime As Object) As Boolean
            Try
                Dim ReqDate As Date = Now.Subtract(New TimeSpan(7, 0, 0, 0, 0))
                If (DateTime >= ReqDate And DateTime <= Now) Then
                    Return True
                Else : Return False
                End If
            Catch ex As Exception : Return False
            End Try
        End Function

        ''' <summary>
        ''' Interprets DateTimeInformation as today, yesterday, a comma list, a range or a single
        ''' date, and tests ObjectDate against it by calendar day. Any parse error gives False.
        ''' </summary>
        Public Shared Function IsDateCriteria(ByVal DateTimeInformation As String, ByVal ObjectDate As Date) As Boolean
            Try
                ' Comparing with = Nothing is also True for an empty string, so blank criteria
                ' match every date.
                If (DateTimeInformation = Nothing) Then Return True
                If (DateTimeInformation.ToLower = "today") Then
                    Dim Today As Date = Now
                    ' Day matching uses DayOfYear and Year together, which ignores the time of
                    ' day.
                    If (ObjectDate.DayOfYear = Today.DayOfYear And ObjectDate.Year = Today.Year) Then
                        Return True
                    Else : Return False
                    End If
                ElseIf (DateTimeInformation.ToLower = "yesterday") Then
                    Dim YesterDay As Date = Now.Subtract(New TimeSpan(1, 0, 0, 0))
                    If (ObjectDate.DayOfYear = YesterDay.DayOfYear And ObjectDate.Year = YesterDay.Year) Then
                        Return True
                    Else : Return False
                    End If
                ElseIf (DateTimeInformation.IndexOf(",") > -1) Then
                    ' Each comma-separated entry is parsed on its own. An entry that does not
                    ' parse is skipped, and the first entry on the same day returns True.
                    Dim Dates() As String = DateTimeInformation.Split(CType(",", Char()))
                    If (Dates IsNot Nothing) Then
                        For Each Du As String In Dates
                            Try
                                Dim dDate As Date = CDate(Du)
                                If (dDate.DayOfYear = ObjectDate.DayOfYear And _
                                   dDate.Year = ObjectDate.Year) Then
                                    Return True
                                End If
                            Catch ex As Exception : End Try
                        Next
                        Return False
                    Else : Return False
                    End If
                ElseIf (DateTimeInformation.IndexOf("to") > -1) Then
                    ' The lowercase separator is tested first, then TO and To. The separator is
                    ' replaced with a semicolon and the text is split, so "A to B" gives "A " and
                    ' " B", which are trimmed to A and B.
                    Dim Dates As String = _
                    DateTimeInformation.Replace("to", ";").Trim
                    Dim Dat() As String = Dates.Split(CType(";", Char()))
                    If (Dat IsNot Nothing) Then
                        Dim StartDate As String = Dat(0).Trim
                        Dim EndDate As String = Dat(1).Trim
                        ' Both ends are inclusive, so an item whose midnight ObjectDate falls on
                        ' the end date still matches. A missing end makes Dat(1) throw, and the
                        ' Catch returns False.
                        If (ObjectDate >= CDate(StartDate) And ObjectDate <= CDate(EndDate)) Then
                            Return True
                        Else : Return False
                        End If
                    Else : Return False
                    End If
                ElseIf (DateTimeInformation.IndexOf("TO") > -1) Then
                    Dim Dates As String = _
                   DateTimeInformation.Replace("TO", ";").Trim
                    Dim Dat() As String = Dates.Split(CType(";", Char()))
                    If (Dat IsNot Nothing) Then
                        Dim StartDate As String = Dat(0).Trim
                        Dim EndDate As String = Dat(1).Trim
                        If (ObjectDate >= CDate(StartDate) And ObjectDate <= CDate(EndDate)) Then
                            Return True
                        Else : Return False
                        End If
                    Else : Return False
                    End If

                ElseIf (DateTimeInformation.IndexOf("To") > -1) Then
                    Dim Dates As String = _
                   DateTimeInformation.Replace("To", ";").Trim
                    Dim Dat() As String = Dates.Split(CType(";", Char()))
                    If (Dat IsNot Nothing) Then
                        Dim StartDate As String = Dat(0).Trim
                        Dim EndDate As String = Dat(1).Trim
                        If (ObjectDate >= CDate(StartDate) And ObjectDate <= CDate(EndDate)) Then
                            Return True
                        Else : Return False
                        End If
                    Else : Return False
                    End If
                Else
                    ' A single date matches when it and ObjectDate fall on the same calendar day;
                    ' text that does not parse throws and gives False.
                    If (CDate(DateTimeInformation).DayOfYear = ObjectDate.DayOfYear And _
                        CDate(DateTimeInformation).Year = ObjectDate.Year) Then
                        Return True
                    Else : Return False
                    End If
                End If
            Catch ex As Exception : Return False
            End Try
        End Function

#End Region

    End Class

End Namespace
