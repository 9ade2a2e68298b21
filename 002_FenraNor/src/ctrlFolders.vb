' Shows the folder hierarchy from Collection.Folders as a TreeView and turns selection, label
' edits, drag and drop and toolbar buttons into calls on FolderManagement and on Folder objects.
' Each node keeps its DataTrack.Components.Folder in Tag, and most handlers resolve the live
' folder again through FolderManagement.Locate, either from that Tag or from the node's FullPath.
' Selecting a node sets which buttons are enabled, and ShowProperties relies on those states. Open
' properties windows are kept in WindowsList_Properties, so rename, properties and delete can find
' the window for a folder and refresh, raise or close it.
Imports FenraNor.DataTrack
Imports FenraNor.DataTrack.Organization.modOrganization
Public Class ctrlFolders
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Every loop over this list casts each item to frmFolderProperties, so only those forms may be
    ''' added. Matching is by reference, through CurrentFolder or CurrentNode.
    ''' </summary>
    Public WindowsList_Properties As New ArrayList

    ' STATES 
    'CONFIG
    ' folder-new
    ' folder-delete
    ' folder-properties


    Private Sub lstFolders_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles lstFolders.AfterSelect
        ' Each node's Tag must hold a DataTrack.Components.Folder. Work Orders folders may take subfolders but not
        ' be deleted. Recycle bin and archive allow only Properties. Any other type disables all
        ' three buttons.
        If lstFolders.SelectedNode IsNot Nothing Then
            btnFolderNew.Enabled = True
            ' The Tag is assigned to a Folder without a type check, so a node whose Tag holds
            ' another object type would raise an exception here.
            Dim tObj As DataTrack.Components.Folder = e.Node.Tag

            Select Case tObj.FolderType
                Case TheFolderType.Folder
                    btnFolderNew.Enabled = True
                    btnFolderDelete.Enabled = True
                    btnProperties.Enabled = True

                Case TheFolderType.WorkOrders
                    btnFolderNew.Enabled = True
                    btnFolderDelete.Enabled = False
                    btnProperties.Enabled = True

                Case TheFolderType.RecycleBin
                    btnFolderNew.Enabled = False
                    btnFolderDelete.Enabled = False
                    btnProperties.Enabled = True

                Case TheFolderType.Archives
                    btnFolderNew.Enabled = False
                    btnFolderDelete.Enabled = False
                    btnProperties.Enabled = True

                Case Else

                    btnFolderNew.Enabled = False
                    btnFolderDelete.Enabled = False
                    btnProperties.Enabled = False
            End Select
        Else

            ' With nothing selected, all three buttons are turned off, so ShowProperties, which
            ' checks btnProperties.Enabled, does nothing.
            btnFolderNew.Enabled = False
            btnProperties.Enabled = False
            btnFolderDelete.Enabled = False
            btnProperties.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Runs after the user finishes typing a node label. It validates the text, renames the
    ''' underlying folder through FolderManagement and then updates the node and any open properties
    ''' window for that folder.
    ''' </summary>
    Private Sub lstFolders_AfterLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles lstFolders.AfterLabelEdit
        Try
            Dim tFolder As DataTrack.Components.Folder = e.Node.Tag

            ' When the user ends an edit without changing anything, e.Label is Nothing, and VB's
            ' string = treats Nothing as equal to "", so unchanged edits are cancelled here as
            ' well as truly empty names.
            If e.Label = "" Then
                e.CancelEdit = True
                lstFolders.SelectedNode = e.Node
                Exit Sub
            End If
            ' "\" is the separator in the paths passed to Locate, for example "\Work Orders\Sub",
            ' so a name containing it would split into extra path segments. "|" is refused in the
            ' same way.
            If e.Label.IndexOf("\") > -1 Or e.Label.IndexOf("|") > -1 Then
                e.CancelEdit = True
                lstFolders.SelectedNode = e.Node
                MessageBox.Show("A folder name cannot contain the character(s): ""\"" or ""|"" ", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' The folder is looked up again in Collection.Folders.Folders from the node's Tag, and
            ' that located object is the one renamed and stored back in the Tag.
            Dim toEdit As DataTrack.Components.Folder = DataTrack.Components.FolderManagement.Locate(CType(e.Node.Tag, DataTrack.Components.Folder), Collection.Folders.Folders)

            DataTrack.Components.FolderManagement.Rename(toEdit, e.Label, True)

            e.Node.Tag = toEdit
            ' The node text comes from the folder's name after Rename, not from e.Label. If the
            ' names then match tFolder's, cancelling keeps the TreeView from overwriting Text with
            ' the raw label.
            e.Node.Text = toEdit.FolderName
            If toEdit.FolderName = tFolder.FolderName Then e.CancelEdit = True

            ' If a properties window is open for this folder, it is raised and its name and path
            ' boxes are refreshed. Only the first match is updated.
            For Each f As frmFolderProperties In WindowsList_Properties
                If f.CurrentFolder Is tFolder Then
                    f.BringToFront()
                    f.txtFolderName.Text = tFolder.FolderName
                    f.txtFolderPath.Text = tFolder.GetFolderPath
                    Exit Sub
                End If
            Next

        Catch ex As Exception
            ' Any failure, such as a non-Folder Tag or an exception from Rename, cancels the edit,
            ' so the node keeps its previous label.
            e.CancelEdit = True
        End Try
    End Sub

#Region "Drag and Drop"
    Private Sub lstFolders_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lstFolders.ItemDrag
        ' The dragged TreeNode itself is the drag data, which is why DragDrop asks for the
        ' "System.Windows.Forms.TreeNode" format.
        Me.DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub
    Private Sub lstFolders_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstFolders.DragEnter
        ' Every drag entering the tree is shown as a Move. All checks on whether the drop is
        ' allowed are made in DragDrop.
        e.Effect = DragDropEffects.Move
    End Sub
    Private Sub lstFolders_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstFolders.DragDrop
        Try
            If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then


                ' e.X and e.Y are screen coordinates, so they must be converted to client
                ' coordinates before GetNodeAt can hit-test them.
                Dim pt As Point = lstFolders.PointToClient(New Point(e.X, e.Y))
                ' GetNodeAt returns Nothing when the drop lands on empty space. The Equals call
                ' below then throws, the empty Catch handles it, and the drop is ignored.
                Dim DestinationNode As TreeNode = lstFolders.GetNodeAt(pt)
                Dim SourceNode As TreeNode = e.Data.GetData("System.Windows.Forms.TreeNode")

                lstFolders.SelectedNode = DestinationNode 'Make sure there is always a visual queue

                If DestinationNode.Equals(SourceNode) Then Exit Sub

                ' IsSubNode also returns True for any source but a plain Folder, so protected folders end up
                ' in the refusal branch.
                If Not IsSubNode(SourceNode, DestinationNode) Then

                    ' Archives and Recycle Bin cannot be destinations. A warning is shown for
                    ' each, and nothing is moved.
                    If CType(DestinationNode.Tag, DataTrack.Components.Folder).FolderType = TheFolderType.Archives Or CType(DestinationNode.Tag, DataTrack.Components.Folder).FolderType = TheFolderType.RecycleBin Then
                        Select Case CType(DestinationNode.Tag, DataTrack.Components.Folder).FolderType
                            Case TheFolderType.Archives
                                MessageBox.Show("You may not place folders into the Archives folder.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)

                            Case TheFolderType.RecycleBin
                                MessageBox.Show("You may not place folders into the Recycle Bin folder.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End Select
                        Exit Sub
                    End If

                    ' The model folder is located first so that Move works on the object held in
                    ' Collection.Folders.Folders. A False result from Move is reported to the user
                    ' as a name clash.
                    Dim tObj As DataTrack.Components.Folder = DataTrack.Components.FolderManagement.Locate(CType(SourceNode.Tag, DataTrack.Components.Folder), Collection.Folders.Folders)

                    Dim toReturn As Boolean = DataTrack.Components.FolderManagement.Move(tObj, CType(DestinationNode.Tag, DataTrack.Components.Folder))

                    If toReturn Then
                        DestinationNode.Nodes.Add(CType(SourceNode.Clone, TreeNode))    ' Careful here, we must expand the destination node for the new item to show
                        DestinationNode.Expand()
                        ' After the clone, which carries the whole subtree, is added under the
                        ' destination, the original node is removed, so the tree shows the folder
                        ' only once.
                        SourceNode.Remove()
                        SourceNode.Tag = tObj
                    Else
                        MessageBox.Show("A folder with the name you specified already exists.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Else
                    MessageBox.Show("You may not place a top-level folder into one of its sub-folders.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Archive, recycle bin and Work Orders folders cannot be renamed. Folder and any other type fall
    ''' through and allow editing.
    ''' </summary>
    Private Sub lstFolders_BeforeLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles lstFolders.BeforeLabelEdit
        Dim tObj As DataTrack.Components.Folder = e.Node.Tag

        Select Case tObj.FolderType

            Case TheFolderType.Archives
                e.CancelEdit = True

            Case TheFolderType.RecycleBin
                e.CancelEdit = True

            Case TheFolderType.WorkOrders
                e.CancelEdit = True

            Case TheFolderType.Folder
        End Select

    End Sub

    ''' <summary>
    ''' True means "refuse the move". Sources other than a Folder, a destination found among the source's
    ''' descendants, and any exception all return True. Siblings, including two root nodes, and
    ''' root-level destinations return False.
    ''' </summary>
    Private Function IsSubNode(ByVal SourceNode As TreeNode, ByVal DestinationNode As TreeNode) As Boolean
        Try
            If CType(SourceNode.Tag, DataTrack.Components.Folder).FolderType <> TheFolderType.Folder Then
                IsSubNode = True
                Exit Function

            Else
                If SourceNode.Parent Is DestinationNode.Parent Then
                    IsSubNode = False
                    Exit Function
                End If
                If DestinationNode.Parent Is Nothing Then
                    IsSubNode = False
                    Exit Function
                End If

                ' A depth-first search. Each child is compared with the destination, then searched
                ' recursively, so a destination at any depth under the source returns True.
                For Each tNode As TreeNode In SourceNode.Nodes
                    If tNode Is DestinationNode Then
                        IsSubNode = True
                        Exit Function
                    Else
                        If IsSubNode(tNode, DestinationNode) Then
                            IsSubNode = True
                            Exit Function
                        End If
                    End If
                Next
                IsSubNode = False
            End If
        Catch ex As Exception
            IsSubNode = True
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Gated on btnProperties.Enabled, so the rules in lstFolders_AfterSelect decide whether
    ''' anything opens, whether the caller is the button or outside code.
    ''' </summary>
    Public Sub ShowProperties()
        If btnProperties.Enabled Then
            Cursor.Current = Cursors.WaitCursor

            ' The path is built from the node's FullPath with a leading "\". For a node "Sub"
            ' under "Work Orders" this gives "\Work Orders\Sub", which requires node texts to
            ' match folder names.
            Dim theFolder As DataTrack.Components.Folder = DataTrack.Components.FolderManagement.Locate("\" & lstFolders.SelectedNode.FullPath, Collection.Folders.Folders)

            If theFolder IsNot Nothing Then
                Select Case theFolder.FolderType
                    ' Archives and Recycle Bin open a modal frmConfigOther instead of a per-folder
                    ' properties window. Any exception from that dialog is swallowed.
                    Case TheFolderType.Archives
                        Try
                            Dim tCG As New frmConfigOther()
                            tCG.ShowDialog()
                            tCG.Dispose()
                        Catch ex As Exception

                        End Try
                    Case TheFolderType.RecycleBin
                        Try
                            Dim tCG As New frmConfigOther()
                            tCG.ShowDialog()
                            tCG.Dispose()
                        Catch ex As Exception

                        End Try
                    Case Else
                        ' If a window already exists for this exact folder object, it is reused
                        ' and refreshed instead of a second one being opened.
                        For Each ctlForm As frmFolderProperties In WindowsList_Properties
                            If ctlForm.CurrentFolder Is theFolder Then
                                ctlForm.BringToFront()
                                ctlForm.txtFolderName.Text = theFolder.FolderName
                                ctlForm.txtFolderPath.Text = theFolder.GetFolderPath
                                Exit Sub
                            End If
                        Next
                        ' The new window receives both the folder and its node. The node is how
                        ' btnFolderDelete_Click finds the window to close later.
                        Dim tForm As New frmFolderProperties(theFolder, lstFolders.SelectedNode)
                        WindowsList_Properties.Add(tForm)
                        tForm.Show()
                End Select
            Else
                MsgBox(True)
            End If
            Cursor.Current = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Adds a child folder under the selected node with the first free default name, then starts a
    ''' label edit so the user can rename it through lstFolders_AfterLabelEdit.
    ''' </summary>
    Public Sub NewFolder()
        Try
            If lstFolders.SelectedNode IsNot Nothing Then
                Dim tFolder As DataTrack.Components.Folder = lstFolders.SelectedNode.Tag
                Dim tNode As New TreeNode

                Dim currentNum As Integer = 0
' Picks a unique name by probing Locate. If "New Folder" and "New Folder (1)" already exist under
' the parent, currentNum goes 0, 1, 2, and the node gets "New Folder (2)".
TryNextName:
                If currentNum = 0 Then
                    If DataTrack.Components.FolderManagement.Locate(tFolder.GetFolderPath & "\" & "New Folder", Collection.Folders.Folders) Is Nothing Then
                        tNode.Text = "New Folder"
                    Else
                        currentNum += 1
                        GoTo TryNextName
                    End If
                Else
                    If DataTrack.Components.FolderManagement.Locate(tFolder.GetFolderPath & "\" & "New Folder" & " (" & currentNum & ")", Collection.Folders.Folders) Is Nothing Then
                        tNode.Text = "New Folder" & " (" & currentNum & ")"
                    Else
                        currentNum += 1
                        GoTo TryNextName
                    End If
                End If

                ' The parent is resolved in Collection.Folders.Folders, and the new Folder is
                ' created under it with type Folder. The created object becomes the node's Tag.
                Dim CurrentFolder As DataTrack.Components.Folder = DataTrack.Components.FolderManagement.Locate(CType(lstFolders.SelectedNode.Tag, DataTrack.Components.Folder), Collection.Folders.Folders)
                If CurrentFolder IsNot Nothing Then
                    Dim nFolder As DataTrack.Components.Folder = CurrentFolder.CreateNew(tNode.Text, TheFolderType.Folder)
                    Select Case nFolder Is Nothing
                        Case True
                            tNode.Remove()
                            GoTo AddNode

                        Case False
                            tNode.Tag = nFolder

                    End Select
                End If
AddNode:
                lstFolders.SelectedNode.Nodes.Add(tNode)
                lstFolders.SelectedNode.Expand()
                ' BeginEdit puts the new node straight into label editing, so the rename path with
                ' its validation runs next.
                tNode.BeginEdit()
            End If
        Catch ex As Exception
            MessageBox.Show("An error occurred while creating the folder.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnFolderNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolderNew.Click
        NewFolder()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' PopulateList rebuilds the nodes, so any earlier selection no longer applies. The buttons
        ' stay off until the next AfterSelect turns them on.
        btnFolderNew.Enabled = False
        btnProperties.Enabled = False
        btnFolderDelete.Enabled = False
        btnProperties.Enabled = False

        DataTrack.Components.FolderManagement.PopulateList(lstFolders.Nodes, Collection.Folders, True, True)

    End Sub

    Private Sub btnFolderDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolderDelete.Click

        If lstFolders.SelectedNode IsNot Nothing Then

            ' The folder is found by path, not by Tag, using the same "\" & FullPath form as
            ' ShowProperties.
            Dim theFolder As DataTrack.Components.Folder = DataTrack.Components.FolderManagement.Locate("\" & lstFolders.SelectedNode.FullPath, Collection.Folders.Folders)

            If theFolder Is Nothing Then Exit Sub

            ' A case-insensitive path check keeps "\Work Orders" from being deleted here, apart
            ' from the button being disabled for that folder type.
            If theFolder.GetFolderPath.ToLower = "\Work Orders".ToLower Then Exit Sub

            ' The tree is changed only when Delete reports success. The data is then marked as
            ' changed and not saved.
            If theFolder.Delete(True) Then
                DataTrack.Organization.modOrganization.ChangeNotSaved()
                Dim tNode As TreeNode = lstFolders.SelectedNode.Parent

                ' Any properties window bound to this node is closed before the node is removed,
                ' while the node reference can still be compared.
                For Each ctlForm As frmFolderProperties In WindowsList_Properties
                    If ctlForm.CurrentNode Is lstFolders.SelectedNode Then
                        ctlForm.Close()
                        Exit For
                    End If
                Next

                lstFolders.SelectedNode.Remove()

                btnFolderDelete.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnExpandAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpandAll.Click
        lstFolders.ExpandAll()
    End Sub

    Private Sub btnCollapseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCollapseAll.Click
        lstFolders.CollapseAll()
    End Sub

    Private Sub ctrlFolders_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills lstImages16 from imgComponent.imgContainer16 before it is attached to the tree.
        ' ImageIndex 0 is then the default icon for each node.
        imgComponent.imgContainer16.ConvertItemsToImageList(lstImages16, True)
        lstFolders.ImageList = lstImages16
        lstFolders.ImageIndex = 0
    End Sub

    Private Sub btnProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProperties.Click
        ' Any exception raised while opening properties is swallowed, so a failed open leaves the
        ' UI as it was.
        Try

            If lstFolders.SelectedNode IsNot Nothing Then
                ShowProperties()
            End If
        Catch ex As Exception

        End Try

    End Sub

End Class
