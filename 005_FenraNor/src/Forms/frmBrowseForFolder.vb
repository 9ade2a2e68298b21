''' <summary>
''' Picks a folder of the Server from its folder tree (Folders_RetrieveTreeView). ReturnDirectory
''' is the folder selected at the start and the one chosen after OK. GoToFolder and BrowseAllFolders
''' also list the special folders (Archives, Users, Recycle Bin); the others only work-order folders.
''' </summary>
Public Class frmBrowseForFolder
    Inherits System.Windows.Forms.Form

    Public lblMain As Label
    Public ReturnDirectory As String = ""
    Private tvFolders As New TreeView
    Private btnOK As Button
    Private xMode As TheFolderRetrievalMode

    Public Sub New(ByVal Mode As TheFolderRetrievalMode)
        xMode = Mode
        Dim Layout As New DialogLayout(Me, "Browse For Folder", 320)
        lblMain = Layout.Text("Select a folder.", 32)
        tvFolders.HideSelection = False
        Layout.Full(tvFolders, 260)
        btnOK = DialogLayout.NewButton("OK", DialogResult.OK)
        Layout.Buttons(btnOK, DialogLayout.NewButton("Cancel", DialogResult.Cancel))
        Me.AcceptButton = btnOK
        AddHandler btnOK.Click, AddressOf btnOK_Click
        AddHandler tvFolders.DoubleClick, AddressOf btnOK_Click
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Me.Text = IIf(xMode = TheFolderRetrievalMode.GoToFolder, "Go To Folder", "Browse For Folder")
        Try
            tvFolders.ImageList = DataTrack.Forms.modForms.frmMain.lstImages16
        Catch
        End Try
        Cursor.Current = Cursors.WaitCursor
        Dim Special As Boolean = (xMode = TheFolderRetrievalMode.GoToFolder Or xMode = TheFolderRetrievalMode.BrowseAllFolders)
        Dim Folders As Object() = CType(DataTrack.RemoteAccess.Service.modService.Folders_RetrieveTreeView(Special), Object())
        Cursor.Current = Cursors.Default
        If Folders Is Nothing Then
            btnOK.Enabled = False
            lblMain.Text = "The folders could not be retrieved from the server."
            Return
        End If
        AddFolders(Folders, tvFolders.Nodes)
        tvFolders.ExpandAll()
        If tvFolders.SelectedNode Is Nothing AndAlso tvFolders.Nodes.Count > 0 Then tvFolders.SelectedNode = tvFolders.Nodes(0)
    End Sub

    ''' <summary>Each listing: name (0), path segments (1), folder type (2), child listings (3); a node's path is its place in the tree, as in the folders pane.</summary>
    Private Sub AddFolders(ByVal Folders As Object(), ByVal Nodes As TreeNodeCollection)
        For Each Listing As Object() In Folders
            If Not Listing Is Nothing Then
                Dim Node As New TreeNode(CStr(Listing(0)))
                Select Case CInt(Listing(2))
                    Case TheFolderType.WorkOrders : Node.ImageIndex = 29
                    Case TheFolderType.Archives : Node.ImageIndex = 30
                    Case TheFolderType.Users : Node.ImageIndex = 31
                    Case TheFolderType.RecycleBin : Node.ImageIndex = 32
                    Case Else : Node.ImageIndex = 0
                End Select
                Node.SelectedImageIndex = Node.ImageIndex
                Nodes.Add(Node)
                If dtFunctions.FormatPath("\" & Node.FullPath) = dtFunctions.FormatPath(ReturnDirectory) Then tvFolders.SelectedNode = Node
                If Listing.Length > 3 AndAlso TypeOf Listing(3) Is Object() Then AddFolders(CType(Listing(3), Object()), Node.Nodes)
            End If
        Next
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs)
        If tvFolders.SelectedNode Is Nothing Then
            Me.DialogResult = DialogResult.None
            Return
        End If
        ReturnDirectory = "\" & tvFolders.SelectedNode.FullPath
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
