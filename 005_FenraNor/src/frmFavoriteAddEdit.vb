' Dialog that files a work order, given by caption and ID, under a chosen favorites folder, either
' as a new entry or by moving and renaming an existing one. The caller sets CurrentMode and, for
' editing, CurrentFavoritePath, CurrentFolder, CurrentFavorite and CurrentFavorites before the
' form loads. On load, lstFavorites is filled with the folder tree, and a starting node is
' selected from the mode. OK writes the change into ModSettings.FavoritesFolder, rebuilds the
' affected trees and the main menu, and closes. SelectNode and ReturnNode find tree nodes by their
' FullPath text.
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Windows
Imports FenraNor.ColorScheme
Imports FenraNor.DataTrack.Forms
Imports FenraNor.DataTrack.Settings
Imports FenraNor.DataTrack.Enumerations
Imports FenraNor.DataTrack.Management.Favorites
Public Class frmFavoriteAddEdit

    ''' <summary>
    ''' Colors and screen position are applied here, before Load runs, so the form is styled the
    ''' moment it appears.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        PaintForm()
        dtFunctions.SetFormLocation(Me)

    End Sub

    ''' <summary>
    ''' Public state the caller fills before showing the form; Load and btnOK_Click read it, and
    ''' Edit mode needs all of it.
    ''' </summary>
    Public CurrentMode As TheCurrentMode = TheCurrentMode.Add
    Public CurrentFavoritePath As String
    Public CurrentFolder As FavoritesFolder
    Public CurrentFavorite As WorkOrderFavorite
    Public CurrentFavorites As TreeView

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Nothing happens, and the form stays open, unless the caption has non-blank text and a
        ' destination node is selected.
        If txtWoCaption.Text.Trim.Length > 0 And lstFavorites.SelectedNode Is Nothing = False Then
            Select Case Me.CurrentMode
                Case TheCurrentMode.Add
                    Dim NewFavorite As New WorkOrderFavorite
                    NewFavorite.WorkOrderCaption = txtWoCaption.Text
                    NewFavorite.WorkOrderID = txtWoID.Text
                    ' A node tagged with a folder adds the favorite to the matching folder that
                    ' ModFavorites.Locate finds in the settings tree; any other tag adds it to the
                    ' root favorites list. If Locate gives Nothing, the new favorite is not stored
                    ' anywhere.
                    Select Case TypeOf lstFavorites.SelectedNode.Tag Is FavoritesFolder
                        Case True
                            Dim TheFolder As FavoritesFolder = CType(ModFavorites.Locate(lstFavorites.SelectedNode.Tag, ModSettings.FavoritesFolder.Folders), FavoritesFolder)
                            If TheFolder Is Nothing = False Then
                                TheFolder.Favorites.Add(NewFavorite)
                            End If
                        Case False
                            ModSettings.FavoritesFolder.Favorites.Add(NewFavorite)
                    End Select
                Case TheCurrentMode.Edit
                    Dim NewFavorite As New WorkOrderFavorite
                    NewFavorite.WorkOrderCaption = txtWoCaption.Text
                    NewFavorite.WorkOrderID = txtWoID.Text
                    'Remove old favorite
                    If CurrentFolder Is Nothing = False Then
                        Dim TheFavorite As WorkOrderFavorite
                        ' The old entry must match on both ID and caption, and only the first
                        ' match is removed. With no CurrentFolder, nothing is removed.
                        For Each TheFavorite In CurrentFolder.Favorites
                            If TheFavorite.WorkOrderID = CurrentFavorite.WorkOrderID And TheFavorite.WorkOrderCaption = CurrentFavorite.WorkOrderCaption Then
                                CurrentFolder.Favorites.Remove(TheFavorite)
                                ' Leaving right after Remove stops the loop before the enumerator
                                ' moves over the changed collection.
                                Exit For
                            End If
                        Next
                    End If
                    Select Case TypeOf lstFavorites.SelectedNode.Tag Is FavoritesFolder
                        Case True
                            Dim TheFolder As FavoritesFolder = CType(ModFavorites.Locate(lstFavorites.SelectedNode.Tag, ModSettings.FavoritesFolder.Folders), FavoritesFolder)
                            If TheFolder Is Nothing = False Then
                                TheFolder.Favorites.Add(NewFavorite)
                            End If
                        Case False
                            ModSettings.FavoritesFolder.Favorites.Add(NewFavorite)
                    End Select
                    ' The caller's tree is rebuilt so the edited favorite appears in its new
                    ' folder under its new name.
                    ModFavorites.Favorites_Populate(CurrentFavorites, True, True)
                    Try
                        ' This relies on the destination path chosen in this dialog's tree also
                        ' existing in CurrentFavorites. Any failure while reselecting is
                        ' swallowed, so the saved edit still stands.
                        Dim Node As TreeNode = ReturnNode(lstFavorites.SelectedNode.FullPath, CurrentFavorites)
                        If Node Is Nothing = False Then
                            Dim WorkOrderNode As TreeNode
                            For Each WorkOrderNode In Node.Nodes
                                If TypeOf WorkOrderNode.Tag Is WorkOrderFavorite = True AndAlso (CType(WorkOrderNode.Tag, WorkOrderFavorite).WorkOrderCaption = txtWoCaption.Text And CType(WorkOrderNode.Tag, WorkOrderFavorite).WorkOrderID = txtWoID.Text) Then
                                    CurrentFavorites.SelectedNode = WorkOrderNode
                                    Exit For
                                End If
                            Next
                        End If
                    Catch ex As Exception

                    End Try
            End Select
            ' Both modes refresh the main window's favorites menu, but only Edit mode rebuilds
            ' CurrentFavorites.
            ModFavorites.Favorites_Populate(ModForms.frmMain.mnuFavorites)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' This keeps OK disabled while the caption is empty or all whitespace. btnOK_Click also checks
    ''' that a node is selected.
    ''' </summary>
    Private Sub txtWoCaption_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWoCaption.TextChanged
        If txtWoCaption.Text.Trim.Length > 0 Then
            btnOK.Enabled = True
        Else
            btnOK.Enabled = False
        End If
    End Sub

    Private Sub frmFavoriteAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PaintForm()
        txtWoCaption.Select()
        ' Borrowing the main list's small images lets folder and favorite icons appear in this
        ' tree.
        lstFavorites.ImageList = ModForms.frmMain.ctrlMain.lstMain.SmallImageList
        ModFavorites.Favorites_Populate(lstFavorites, True, False)
        Select Case CurrentMode
            Case TheCurrentMode.Add
                If lstFavorites.Nodes(0) Is Nothing = False Then
                    lstFavorites.SelectedNode = lstFavorites.Nodes(0)
                End If
                Me.Text = "Add to Favorites..."
                lblheader.Text = "Add Favorite"
            Case TheCurrentMode.Edit
                Me.Text = "Edit a Favorite..."
                lblheader.Text = "Edit Favorite"
                ' CurrentFavoritePath must match a node's FullPath exactly, including the tree's
                ' path separator, or nothing gets selected.
                SelectNode(CurrentFavoritePath, lstFavorites)
        End Select
    End Sub

    Private Sub frmFavoriteAdd_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

    Public Sub PaintForm()
        Me.BackColor = Color_BackColor
        lblheader.ForeColor = Color.White
        pnlHeader.BackColor = Color_MainColor
        pnlSep.BackColor = Color_MainColor
        pnlSide.BackColor = Color_SubColor
        pnlSep.BackColor = Color_SubColor
        CtrlVerticalSeparator1.BackColor = Color_SubColor
        lblCaption.ForeColor = Color_LabelText
        lblWorkOrderID.ForeColor = Color_LabelText
    End Sub

    ''' <summary>
    ''' Depth-first search that descends only into nodes whose own path differs from Path. Example:
    ''' for Path "A\B", root "A" does not match, so its child "A\B" is checked, expanded and
    ''' selected. If several nodes share the path, the last one visited stays selected.
    ''' </summary>
    Public Sub SelectNode(ByVal Path As String, ByVal Node As TreeNode)
        Dim i As Integer
        For i = 0 To Node.GetNodeCount(False) - 1
            If Node.Nodes(i).FullPath = Path Then
                Node.Nodes(i).Expand()
                Node.TreeView.SelectedNode = Node.Nodes(i)
            Else
                SelectNode(Path, Node.Nodes(i))
            End If
        Next
    End Sub

    Public Sub SelectNode(ByVal Path As String, ByVal TreeView As TreeView)
        Dim i As Integer
        For i = 0 To TreeView.GetNodeCount(False) - 1
            If TreeView.Nodes(i).FullPath = Path Then
                TreeView.Nodes(i).Expand()
                TreeView.SelectedNode = TreeView.Nodes(i)
            Else
                SelectNode(Path, TreeView.Nodes(i))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the first node, in depth-first order, whose FullPath equals Path. TheNode is never
    ''' assigned when nothing matches, so the result is then Nothing.
    ''' </summary>
    Public Function ReturnNode(ByVal Path As String, ByVal Node As TreeNode) As TreeNode
        Dim i As Integer
        Dim TheNode As TreeNode
        For i = 0 To Node.GetNodeCount(False) - 1
            If Node.Nodes(i).FullPath = Path Then
                Return Node.Nodes(i)
            Else
                TheNode = ReturnNode(Path, Node.Nodes(i))
                If TheNode Is Nothing = False Then Return TheNode
            End If
        Next
        Return TheNode
    End Function

    ''' <summary>
    ''' This is the entry point for the whole tree: top-level nodes are checked first, then each
    ''' subtree through the TreeNode overload.
    ''' </summary>
    Public Function ReturnNode(ByVal Path As String, ByVal TreeView As TreeView) As TreeNode
        Dim i As Integer
        Dim TheNode As TreeNode
        For i = 0 To TreeView.GetNodeCount(False) - 1
            If TreeView.Nodes(i).FullPath = Path Then
                Return TreeView.Nodes(i)
            Else
                TheNode = ReturnNode(Path, TreeView.Nodes(i))
                If TheNode Is Nothing = False Then Return TheNode
            End If
        Next
        Return TheNode
    End Function

    Private Sub lstFavorites_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles lstFavorites.AfterSelect
        ' Selecting a folder expands it, so its favorites and subfolders show at once.
        lstFavorites.SelectedNode.Expand()
    End Sub

    Private Sub txtWoCaption_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWoCaption.Enter
        ' Colors are reapplied whenever the caption box gains focus, as they are on every Paint.
        PaintForm()
    End Sub
End Class
