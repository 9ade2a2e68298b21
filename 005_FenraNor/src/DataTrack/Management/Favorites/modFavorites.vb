' Turns the favorites hierarchy rooted at ModSettings.FavoritesFolder into either a TreeView or a
' toolbar menu, finds folders in that hierarchy, and opens a favorite when its menu entry is
' clicked. Folders nest through their Folders list, and their Favorites list holds
' WorkOrderFavorite and SearchFavorite items. Other item types are skipped. As it walks, the
' TreeView path rebuilds each folder's FolderPath and ParentFolder, and the path-based Locate and
' GetFolderPath read FolderPath. Path lookups therefore match the hierarchy as of the last tree
' population.
Imports FenraNor.DataTrack.Forms.modForms
Imports FenraNor.Components.Toolbar
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Settings

Namespace DataTrack.Management.Favorites
Module ModFavorites

    ''' <summary>
    ''' Rebuilds from scratch. It clears the view, fills a single "Favorites" root from the settings
    ''' folder, adds the root, and then optionally expands everything.
    ''' </summary>
    Sub Favorites_Populate(ByVal TreeView As TreeView, Optional ByVal ExpandAll As Boolean = True, Optional ByVal ShowFavoriteItems As Boolean = True)
        TreeView.Nodes.Clear()
        Dim FavoritesTreeNode As New TreeNode("Favorites")
        PopulateNode(FavoritesTreeNode, ModSettings.FavoritesFolder, ShowFavoriteItems)
        TreeView.Nodes.Add(FavoritesTreeNode)
        TreeView.Refresh()
        If ExpandAll = True Then
            TreeView.ExpandAll()
        End If
    End Sub

    ''' <summary>
    ''' Recursive depth-first walk. Each child's FolderPath becomes a copy of its parent's plus its
    ''' own name, so a folder "Open" under "Projects" (whose path is ["Projects"]) gets
    ''' ["Projects","Open"]. The root's own FolderPath is left as it is. Favorites are listed only
    ''' when Folders is not Nothing.
    ''' </summary>
    Private Sub PopulateNode(ByVal TreeNode As TreeNode, ByVal Folder As FavoritesFolder, Optional ByVal ShowFavoriteItems As Boolean = True)
        If Not Folder.Folders Is Nothing Then
            For Each Nested As FavoritesFolder In Folder.Folders
                Dim NewTreeNode As New TreeNode()
                Dim I As Integer
                ' Cleared first, so populating again does not keep appending to the path.
                Nested.FolderPath.Clear()

                For I = 0 To Folder.FolderPath.Count - 1
                    Nested.FolderPath.Add(Folder.FolderPath(I))
                Next

                Nested.FolderPath.Add(Nested.FolderName)

                Nested.ParentFolder = Folder
                NewTreeNode.Text = Nested.FolderName
                NewTreeNode.Tag = Nested
                ' The child's subtree is filled before it is attached, so each node is added
                ' complete.
                PopulateNode(NewTreeNode, Nested, ShowFavoriteItems)
                TreeNode.Nodes.Add(NewTreeNode)
            Next
            If ShowFavoriteItems Then
                For Each Item As Object In Folder.Favorites
                    If TypeOf Item Is WorkOrderFavorite Then
                        Dim Favorite As WorkOrderFavorite = CType(Item, WorkOrderFavorite)
                        Dim NewTreeNode As New TreeNode()
                        ' The image-list indices used here are 2 for work orders and 33 for
                        ' searches.
                        NewTreeNode.ImageIndex = 2
                        NewTreeNode.SelectedImageIndex = 2
                        NewTreeNode.Text = "Work Order #" & Favorite.WorkOrderID & ": " & Favorite.WorkOrderCaption
                        NewTreeNode.Tag = Favorite
                        TreeNode.Nodes.Add(NewTreeNode)
                    ElseIf TypeOf Item Is SearchFavorite Then
                        Dim Favorite As SearchFavorite = CType(Item, SearchFavorite)
                        Dim NewTreeNode As New TreeNode()
                        NewTreeNode.ImageIndex = 33
                        NewTreeNode.SelectedImageIndex = 33
                        NewTreeNode.Text = "Search: " & Favorite.SearchName
                        NewTreeNode.Tag = Favorite
                        TreeNode.Nodes.Add(NewTreeNode)
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the menu to three fixed frmMain entries, then appends the favorites hierarchy.
    ''' Because those three entries are already present, the "(Empty)" placeholder can only appear
    ''' in nested folder submenus.
    ''' </summary>
    Sub Favorites_Populate(ByVal Menu As DraderelBarItem)
        Menu.Items.Clear()
        Menu.Items.Add(DataTrack.Forms.modForms.frmMain.mnuAddFavorite)
        Menu.Items.Add(DataTrack.Forms.modForms.frmMain.mnuOrganizeFavorites)
        Menu.Items.Add(DataTrack.Forms.modForms.frmMain.mnuSep)
        PopulateMenuItem(Menu, ModSettings.FavoritesFolder)
    End Sub

    ''' <summary>
    ''' Folder submenus get no Click handler. Only favorites are wired to mnu_OpenFavorite, and each
    ''' favorite is wrapped in its own Try, so one failing item is left out without stopping the
    ''' rest.
    ''' </summary>
    Private Sub PopulateMenuItem(ByVal Menu As DraderelBarItem, ByVal Folder As FavoritesFolder)
        If Not Folder.Folders Is Nothing Then
        For Each Nested As FavoritesFolder In Folder.Folders
            Dim MenuItem As New DraderelBarItem(Nested.FolderName)
            MenuItem.Image = DataTrack.Forms.modForms.frmMain.ImagingComponent.img16Folder.ItemImage
            MenuItem.Tag = Nested
            PopulateMenuItem(MenuItem, Nested)
            Menu.Items.Add(MenuItem)
        Next
        End If

        For Each Item As Object In Folder.Favorites
            Try
                If TypeOf Item Is WorkOrderFavorite Then
                    Dim Favorite As WorkOrderFavorite = CType(Item, WorkOrderFavorite)
                    Dim MenuItem As New DraderelBarItem("Work Order #" & Favorite.WorkOrderID & ": " & Favorite.WorkOrderCaption)
                    MenuItem.Image = DataTrack.Forms.modForms.frmMain.ImagingComponent.img16WorkOrder.ItemImage
                    MenuItem.Tag = Favorite
                    AddHandler MenuItem.Click, AddressOf mnu_OpenFavorite
                    Menu.Items.Add(MenuItem)
                ElseIf TypeOf Item Is SearchFavorite Then
                    Dim Favorite As SearchFavorite = CType(Item, SearchFavorite)
                    Dim MenuItem As New DraderelBarItem("Search: " & Favorite.SearchName)
                    MenuItem.Image = DataTrack.Forms.modForms.frmMain.ImagingComponent.img16SearchResults.ItemImage
                    MenuItem.Tag = Favorite
                    AddHandler MenuItem.Click, AddressOf mnu_OpenFavorite
                    Menu.Items.Add(MenuItem)
                End If
            Catch Ex As Exception

            End Try
        Next

        ' A folder with no subfolders and no favorites gets a single disabled "(Empty)" entry
        ' instead of an empty submenu.
        If Menu.Items.Count = 0 Then
            Dim MenuItem As New DraderelBarItem("(Empty)")
            MenuItem.Enabled = False
            Menu.Items.Add(MenuItem)
        End If

    End Sub

    ''' <summary>
    ''' Depth-first search by reference (Is), not by name. It returns the first identical folder in
    ''' Collection or its descendants, and returns Nothing when none is found or when an exception
    ''' occurs.
    ''' </summary>
    Function Locate(ByVal Folder As FavoritesFolder, ByVal Collection As ArrayList) As FavoritesFolder

        Dim ReturnValue As FavoritesFolder
        Dim NestedReturnValue As FavoritesFolder
        Try
            If Not Collection Is Nothing Then
                Dim I As Integer
                For I = 0 To Collection.Count - 1
                    Dim CurrentFavoritesFolder As FavoritesFolder = CType(Collection.Item(I), FavoritesFolder)
                    If CurrentFavoritesFolder Is Folder Then
                        ReturnValue = CurrentFavoritesFolder : Return ReturnValue
                    Else
                        NestedReturnValue = Locate(Folder, CurrentFavoritesFolder.Folders)
                        If Not NestedReturnValue Is Nothing Then
                            ReturnValue = NestedReturnValue : Return ReturnValue
                        End If
                    End If
                Next
            End If
            ReturnValue = NestedReturnValue
        Catch Ex As Exception
            ReturnValue = Nothing
        End Try
        Return ReturnValue
    End Function

    ''' <summary>
    ''' "" or "\" returns the root folder. Otherwise both sides are compared in lower case, so
    ''' "\projects\OPEN" finds the folder whose GetFolderPath is "\Projects\Open". Each recursive
    ''' level normalises the original Path again.
    ''' </summary>
    Function Locate(ByVal Path As String, ByVal Collection As ArrayList) As FavoritesFolder

        Dim ReturnValue As FavoritesFolder
        Dim NestedReturnValue As FavoritesFolder
        Try
            If Path = "" Or Path = "\" Then
                ReturnValue = ModSettings.FavoritesFolder : Return ReturnValue
            End If
            Dim FolderPath As String = dtFunctions.FormatPath(Path).ToLower
            If Not Collection Is Nothing Then
                Dim I As Integer
                For I = 0 To Collection.Count - 1
                    Dim CurrentFavoritesFolder As FavoritesFolder = CType(Collection.Item(I), FavoritesFolder)
                    If GetFolderPath(CurrentFavoritesFolder).ToLower = FolderPath Then
                        ReturnValue = CurrentFavoritesFolder : Return ReturnValue
                    Else
                        NestedReturnValue = Locate(Path, CurrentFavoritesFolder.Folders)
                        If Not NestedReturnValue Is Nothing Then
                            ReturnValue = NestedReturnValue : Return ReturnValue
                        End If
                    End If
                Next
            End If
            ReturnValue = NestedReturnValue
        Catch Ex As Exception
            ReturnValue = Nothing
        End Try
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Joins FolderPath with a leading backslash before each part, so ["Projects","Open"] gives
    ''' "\Projects\Open". An empty list or a Nothing folder gives "".
    ''' </summary>
    Function GetFolderPath(ByVal Folder As FavoritesFolder) As String

        Dim ReturnValue As String
        Try
            If Not Folder Is Nothing Then
                Dim I As Integer
                ReturnValue = ""
                For I = 0 To Folder.FolderPath.Count - 1
                    ReturnValue &= "\" & Folder.FolderPath(I)
                Next
                Return ReturnValue
            End If
            ReturnValue = ""
        Catch Ex As Exception
            ReturnValue = ""
        End Try
        Return ReturnValue
    End Function

    Sub mnu_OpenFavorite(ByVal sender As Object, ByVal e As EventArgs)
        ' Pending messages are processed before the wait cursor is set and the favorite is opened.
        Application.DoEvents()

        Cursor.Current = Cursors.WaitCursor

        Dim mnu As DraderelBarItem = sender
        ' Disabled entries, such as the "(Empty)" placeholder, do nothing when clicked.
        If mnu.Enabled Then
            If TypeOf mnu.Tag Is WorkOrderFavorite Then
                Dim Favorite As WorkOrderFavorite = CType(mnu.Tag, WorkOrderFavorite)
                DataTrack.Forms.modForms.frmMain.Open_WorkOrderItem(Favorite.WorkOrderID, True)
            ElseIf TypeOf mnu.Tag Is SearchFavorite Then
                ' A search favorite first puts frmMain into search mode, on tab 0 with the Search
                ' menu and button checked and Folders unchecked, and then hands the saved search
                ' to the panel.
                DataTrack.Forms.modForms.frmMain.tbMain.SelectedIndex = 0
                DataTrack.Forms.modForms.frmMain.CurrentManagementMode = TheCurrentManagementMode.Mode_Search
                DataTrack.Forms.modForms.frmMain.mnuSearch.Checked = True
                DataTrack.Forms.modForms.frmMain.btnSearch.Pushed = True
                DataTrack.Forms.modForms.frmMain.btnFolders.Pushed = False
                DataTrack.Forms.modForms.frmMain.mnuFolders.Checked = False
                Dim Favorite As SearchFavorite = CType(mnu.Tag, SearchFavorite)
                DataTrack.Forms.modForms.frmMain.pnlFenraNor.SetCurrentSearch(Favorite.Search)
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub


End Module
End Namespace
