' Folder picker dialog: the caller sets ReturnDirectory to a backslash-prefixed path, the load
' handler fills the tree and walks every node to select and expand the matching one, and Select
' writes the chosen node's path back before closing with OK. Cancel leaves ReturnDirectory as the
' caller set it.
#Region " Imports "

Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Organization.modOrganization
Imports FenraNor.DataTrack.Forms.modForms

#End Region

Partial Public Class frmBrowse
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        SetFormLocation(Me)
    End Sub

#Region " Properties "

    Public Property ReturnDirectory() As String
        Get
            Return xReturnDirectory
        End Get
        Set(ByVal Value As String)
            xReturnDirectory = Value
        End Set
    End Property

#End Region

#Region "  Events "

    Dim xReturnDirectory As String

    Private Sub frmFolderManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reuses the main window's folder icons so nodes look the same as in its folder panel.
        lstFolders.ImageList = DataTrack.Forms.modForms.frmMain.pnlFolders.lstFolders.ImageList
        FolderManagement.PopulateList(lstFolders.Nodes, Collection.Folders, True, False)

        Dim I As Integer
        For I = 0 To lstFolders.GetNodeCount(False) - 1
            ' Paths are compared as a leading backslash plus FullPath, so with the default
            ' separator a child 2020 under root Docs matches \Docs\2020.
            If xReturnDirectory = "\" & lstFolders.Nodes.Item(I).FullPath Then
                lstFolders.Nodes.Item(I).Expand()
                lstFolders.SelectedNode = lstFolders.Nodes.Item(I)
            Else
                SelectNode(xReturnDirectory, lstFolders.Nodes.Item(I))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Recursive depth-first search of Node's descendants that does not stop on a match, so if
    ''' several nodes match, the last one visited stays selected.
    ''' </summary>
    Sub SelectNode(ByVal Path As String, ByVal Node As TreeNode)
        Dim I As Integer
        For I = 0 To Node.GetNodeCount(False) - 1
            If Path = "\" & Node.Nodes.Item(I).FullPath Then
                Node.Nodes.Item(I).Expand()
                lstFolders.SelectedNode = Node.Nodes.Item(I)
            Else
                SelectNode(Path, Node.Nodes.Item(I))
            End If
        Next
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        If Not lstFolders.SelectedNode Is Nothing Then
            ' Setting DialogResult closes the modal dialog; with no selection the click does
            ' nothing.
            xReturnDirectory = "\" & lstFolders.SelectedNode.FullPath
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub lstFolders_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles lstFolders.AfterSelect
        btnSelect.Enabled = Not lstFolders.SelectedNode Is Nothing
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
#End Region

End Class
