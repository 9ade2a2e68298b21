' Lets the user name a search and choose a place in a favorites tree, then adds it as a new
' favorite or replaces an existing one. Callers set CurrentMode and CurrentSearch, and for editing
' also CurrentFolder, CurrentFavorite, CurrentFavoritePath and CurrentFavorites, before showing
' the form. Load fills the tree and picks the starting node. OK builds a SearchFavorite, files it
' under the selected folder or at the top level, and refreshes the main favorites menu. Recursive
' SelectNode and ReturnNode helpers find tree nodes by full path.
#Region " Namespaces "

Imports FenraNor.DataTrack.Components
Imports FenraNor.ColorScheme

#End Region

Public Class frmFavoriteSearchAddEdit

#Region " Public Data "

    ''' <summary>
    ''' Defaults to Add. Load and OK both branch on it, so it must be set before the form is shown.
    ''' </summary>
    Public CurrentMode As TheCurrentMode = TheCurrentMode.Add

    ''' <summary>
    ''' In Edit mode, Load selects every node whose FullPath equals this string.
    ''' </summary>
    Public CurrentFavoritePath As String

    ''' <summary>
    ''' In Edit mode, CurrentFavorite is removed from this folder by identity before the replacement
    ''' is added. If it is Nothing, no removal happens.
    ''' </summary>
    Public CurrentFolder As DataTrack.Components.FavoritesFolder
    Public CurrentFavorite As DataTrack.Components.SearchFavorite

    ''' <summary>
    ''' Only Edit mode uses this tree: it is repopulated and the new favorite is reselected in it.
    ''' </summary>
    Public CurrentFavorites As TreeView

    ''' <summary>
    ''' Assigned to the new favorite's Search in both modes.
    ''' </summary>
    Public CurrentSearch As Search

#End Region

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Colors are applied again on Load, Paint and when the name box is entered.
        PaintForm()
        dtFunctions.SetFormLocation(Me)
    End Sub

#End Region

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Both a non-blank name and a selected node are required. Otherwise nothing happens and
        ' the form stays open.
        If txtSearchName.Text.Trim.Length > 0 And lstFavorites.SelectedNode Is Nothing = False Then

            Select Case CurrentMode

                Case TheCurrentMode.Add

                    Dim MySearchFavorite As New SearchFavorite
                    MySearchFavorite.SearchName = txtSearchName.Text
                    MySearchFavorite.Search = CurrentSearch

                    ' A selected node whose Tag is a FavoritesFolder receives the favorite. Any
                    ' other node sends it to the root FavoritesFolder.
                    Select Case TypeOf (lstFavorites.SelectedNode.Tag) Is DataTrack.Components.FavoritesFolder
                        Case True

                            ' Locate searches the settings folder tree for the tag. When it
                            ' returns Nothing, the favorite is not stored, yet the form still
                            ' closes.
                            Dim MyFolder As FavoritesFolder = DataTrack.Management.Favorites.ModFavorites.Locate(lstFavorites.SelectedNode.Tag, DataTrack.Settings.ModSettings.FavoritesFolder.Folders)

                            If MyFolder Is Nothing = False Then

                                MyFolder.Favorites.Add(MySearchFavorite)

                            End If

                            Exit Select

                        Case False

                            DataTrack.Settings.ModSettings.FavoritesFolder.Favorites.Add(MySearchFavorite)

                            Exit Select

                    End Select

                Case TheCurrentMode.Edit

                    ' Edit builds a fresh object instead of changing CurrentFavorite, so the
                    ' favorite can move to a different folder.
                    Dim MySearchFavorite As New SearchFavorite
                    MySearchFavorite.SearchName = txtSearchName.Text
                    MySearchFavorite.Search = CurrentSearch

                    If CurrentFolder Is Nothing = False Then
                        ' Exit For runs right after Remove, so enumeration never continues over
                        ' the changed collection.
                        For Each Item As Object In CurrentFolder.Favorites
                            If Item Is CurrentFavorite = True Then
                                CurrentFolder.Favorites.Remove(Item)
                                Exit For
                            End If
                        Next
                    End If

                    'Add the New Favorite.
                    Select Case TypeOf (lstFavorites.SelectedNode.Tag) Is DataTrack.Components.FavoritesFolder
                        Case True

                            Dim MyFolder As FavoritesFolder = DataTrack.Management.Favorites.ModFavorites.Locate(lstFavorites.SelectedNode.Tag, DataTrack.Settings.ModSettings.FavoritesFolder.Folders)

                            If MyFolder Is Nothing = False Then

                                MyFolder.Favorites.Add(MySearchFavorite)

                            End If

                            Exit Select

                        Case False

                            DataTrack.Settings.ModSettings.FavoritesFolder.Favorites.Add(MySearchFavorite)

                            Exit Select

                    End Select

                    ' Rebuilding discards the old nodes, which is why the new favorite is found
                    ' again by path rather than by node.
                    DataTrack.Management.Favorites.ModFavorites.Favorites_Populate(CurrentFavorites, True, True)

                    'Reselect the Favorite
                    Try
                        ' Looks up the form tree's selected path in the rebuilt tree, then selects
                        ' the child whose Tag is the new favorite. Any exception is swallowed, so
                        ' a failed reselect never blocks closing.
                        Dim MyCurrentNode As TreeNode = ReturnNode(lstFavorites.SelectedNode.FullPath, CurrentFavorites)
                        If MyCurrentNode Is Nothing = False Then
                            For Each Node As TreeNode In MyCurrentNode.Nodes
                                If Node.Tag Is MySearchFavorite = True Then
                                    CurrentFavorites.SelectedNode = Node
                                End If
                            Next
                        End If
                    Catch ex As Exception

                    End Try

                    Exit Select

            End Select

            ' Both modes refresh the main form's favorites menu before closing.
            DataTrack.Management.Favorites.ModFavorites.Favorites_Populate(DataTrack.Forms.modForms.frmMain.mnuFavorites)

            Me.Close()

        End If

    End Sub

    Private Sub txtSearchName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearchName.TextChanged

        ' Uses the same trimmed-length test as OK, so a name of only spaces disables OK.
        If txtSearchName.Text.Trim.Length > 0 = True Then

            btnOK.Enabled = True

        Else

            btnOK.Enabled = False

        End If

    End Sub

    Private Sub frmFavoriteAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        PaintForm()

        txtSearchName.Select()

        ' Shares the main list's small image list, so the tree's icons match it.
        lstFavorites.ImageList = DataTrack.Forms.modForms.frmMain.ctrlMain.lstMain.SmallImageList

        DataTrack.Management.Favorites.ModFavorites.Favorites_Populate(lstFavorites, True, False)

        Select Case CurrentMode

            Case TheCurrentMode.Add

                ' In Add mode, the first top-level node starts selected.
                If lstFavorites.Nodes(0) Is Nothing = False Then

                    lstFavorites.SelectedNode = lstFavorites.Nodes(0)

                End If

                Me.Text = "Add Search to Favorites..."
                lblheader.Text = "Add Search Favorite"

                Exit Select

            Case TheCurrentMode.Edit

                Me.Text = "Edit a Search Favorite..."
                lblheader.Text = "Edit Search Favorite"

                ' Selecting the node raises AfterSelect, which expands it.
                SelectNode(CurrentFavoritePath, lstFavorites)

        End Select

    End Sub

    Private Sub frmFavoriteAdd_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        PaintForm()

    End Sub

    Sub PaintForm()

        Me.BackColor = Color_BackColor

        lblheader.ForeColor = Color.White
        pnlHeader.BackColor = Color_MainColor
        pnlSep.BackColor = Color_MainColor
        pnlSide.BackColor = Color_SubColor
        ' pnlSep ends up with Color_SubColor because this assignment overrides the earlier one.
        pnlSep.BackColor = Color_SubColor
        CtrlVerticalSeparator1.BackColor = Color_SubColor
        lblCaption.ForeColor = Color_LabelText

    End Sub

    ''' <summary>
    ''' Walks depth-first without stopping on a match. Every matching node is expanded, and the last
    ''' one visited stays selected. The children of a matching node are not searched.
    ''' </summary>
    Sub SelectNode(ByVal Path As String, ByVal Node As TreeNode)

        For i As Integer = 0 To Node.GetNodeCount(False) - 1

            If Node.Nodes(i).FullPath = Path Then

                Node.Nodes(i).Expand()
                Node.TreeView.SelectedNode = Node.Nodes(i)

            Else

                SelectNode(Path, Node.Nodes(i))

            End If

        Next

    End Sub

    ''' <summary>
    ''' Entry point for a whole tree: checks each root node and hands its subtree to the node
    ''' overload.
    ''' </summary>
    Sub SelectNode(ByVal Path As String, ByVal TreeView As TreeView)

        For i As Integer = 0 To TreeView.GetNodeCount(False) - 1

            If TreeView.Nodes(i).FullPath = Path Then

                TreeView.Nodes(i).Expand()
                TreeView.SelectedNode = TreeView.Nodes(i)

            Else

                SelectNode(Path, TreeView.Nodes(i))

            End If

        Next

    End Sub

    ''' <summary>
    ''' Returns the first match in depth-first pre-order, or Nothing. For example, with the default
    ''' backslash separator, the path Work\Reports fails at root Work, recurses into it, and matches
    ''' child Reports, which is returned up the chain.
    ''' </summary>
    Function ReturnNode(ByVal Path As String, ByVal Node As TreeNode) As TreeNode

        Dim MyNode As TreeNode

        For i As Integer = 0 To Node.GetNodeCount(False) - 1

            If Node.Nodes(i).FullPath = Path Then

                Return Node.Nodes(i)

            Else

                MyNode = ReturnNode(Path, Node.Nodes(i))
                If MyNode Is Nothing = False Then

                    Return MyNode

                End If

            End If

        Next

        Return MyNode

    End Function

    ''' <summary>
    ''' Applies the node overload's search to each root in order, returning the first match or
    ''' Nothing.
    ''' </summary>
    Function ReturnNode(ByVal Path As String, ByVal TreeView As TreeView) As TreeNode

        Dim MyNode As TreeNode

        For i As Integer = 0 To TreeView.GetNodeCount(False) - 1

            If TreeView.Nodes(i).FullPath = Path Then

                Return TreeView.Nodes(i)

            Else

                MyNode = ReturnNode(Path, TreeView.Nodes(i))
                If MyNode Is Nothing = False Then
                    Return MyNode
                End If

            End If

        Next

        Return MyNode

    End Function

    Private Sub lstFavorites_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles lstFavorites.AfterSelect

        ' Each newly selected node is expanded so its children are visible.
        lstFavorites.SelectedNode.Expand()

    End Sub

    Private Sub txtSearchName_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearchName.Enter
        ' Reapplies the color scheme whenever the name box gains focus.
        PaintForm()
    End Sub

End Class
