' Edits a help-center table of contents stored in an XML file. On load the form asks for a file
' and rebuilds a tree from its HelpDocument elements. The user can then reorder, nest, add,
' rename, delete and annotate nodes, and the tree is written back to the same file. Each element
' carries a backslash-separated virtual path: CreateNode splits it to place the node, and
' CreateExportString walks the tree parent-first so those paths rebuild the same shape on the next
' load. CurrentPath links loading to saving, each node's Tag holds "description|keywords", and
' every edit enables btnExport while exporting disables it again.
Option Explicit On
Option Strict On
Imports FenraNor.dtFunctions
Imports FenraNor.HelpCenterFunctions
Imports System.Text
Imports FenraNor.DraderelComponents.DraderelComponents
Imports FenraNor.StandardLibrary.StandardLibrary
Imports FenraNor.WindowLibrary.WindowLibrary
Imports FenraNor.WebLibrary.WebLibrary
Imports FenraNor.Components
Public Class frmHelpCreator

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        FenraNor.dtFunctions.SetFormLocation(Me)

    End Sub

    ''' <summary>
    ''' Overwrites the file that was loaded, since the target is always CurrentPath; the
    ''' StreamWriter's default UTF-8 encoding matches the declared encoding. Disabling the button
    ''' afterwards marks the tree as saved until the next edit.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click


        Dim Write As IO.TextWriter = New IO.StreamWriter(CurrentPath)
        Write.Write( _
        "<?xml version=""1.0"" encoding=""utf-8"" ?>" & _
        " <HelpCenter>" & CreateExportString(lstContents.Nodes) & "</HelpCenter>")
        Write.Close()
        btnExport.Enabled = False
    End Sub

    ''' <summary>
    ''' Writes one empty HelpDocument element per node, folders included, in pre-order: a node, then
    ''' its whole subtree, then its next sibling. CreateNode's latest-sibling matching relies on
    ''' that order, so a node A with child B is written as path A followed by A\B. FullPath uses the
    ''' TreeView's separator, which must agree with the backslash CreateNode splits on.
    ''' </summary>
    Function CreateExportString(ByVal NodeCollection As TreeNodeCollection) As String
        Dim ReturnString As String
        For Each Nod As System.Windows.Forms.TreeNode In NodeCollection
            Dim Split() As String
            Dim DocumentDescription As String
            Dim DocumentKeywords As String
            Try
                If Nod.Tag IsNot Nothing Then
                    ' The Tag holds the description before the first | and the keywords after it;
                    ' a Tag with no | makes Split(1) throw, and the empty Catch skips the keywords
                    ' assignment.
                    Split = Nod.Tag.ToString.Split(CChar("|"))
                    DocumentDescription = Split(0)
                    DocumentKeywords = Split(1)
                Else
                    DocumentDescription = ""
                    DocumentKeywords = ""
                End If
            Catch ex As Exception

            End Try
            ' SecurityElement.Escape turns quotes, ampersands and angle brackets into entities so
            ' each attribute stays well formed; ImageIndex is written so the icon returns on
            ' reload.
            ReturnString &= "<HelpDocument DocumentVirtualPath=""" & System.Security.SecurityElement.Escape(Nod.FullPath) & """ DocumentImageIndex=""" & CStr(Nod.ImageIndex) & """ DocumentDescription=""" & System.Security.SecurityElement.Escape(DocumentDescription) & """ DocumentKeywords=""" & System.Security.SecurityElement.Escape(DocumentKeywords) & """ ></HelpDocument>"
            ReturnString &= CreateExportString(Nod.Nodes)

        Next
        Return ReturnString
    End Function

    ''' <summary>
    ''' Clears the tree, then asks for a file; cancelling the dialog closes the form rather than
    ''' leaving an empty tree to edit.
    ''' </summary>
    Sub RenderHelpList()
        lstContents.Nodes.Clear()
        Try
            Dim Load As New OpenFileDialog()
            Load.Filter = "XML Files|*.xml"
            Dim nResult As DialogResult = Load.ShowDialog()
            If nResult = DialogResult.OK Then
                ' Stored before reading so that Export later overwrites this same file.
                CurrentPath = Load.FileName
                Dim HelpCenterXMLReader As New Xml.XmlTextReader(CurrentPath)
                Try
                    ' With no resolver, external DTDs or entities named in the file are not
                    ' fetched.
                    HelpCenterXMLReader.XmlResolver = Nothing
                    HelpCenterXMLReader.WhitespaceHandling = Xml.WhitespaceHandling.None
                    ' Each pass reads twice, so the name test sees every other node; in the layout
                    ' Export writes, that lands on each HelpDocument start tag, and the second
                    ' read consumes its end tag.
                    Do Until HelpCenterXMLReader.EOF
                        HelpCenterXMLReader.Read()
                        If HelpCenterXMLReader.Name = "HelpDocument" Then
                            CreateNode(HelpCenterXMLReader.GetAttribute("DocumentVirtualPath"), CInt(HelpCenterXMLReader.GetAttribute("DocumentImageIndex")), _
                            lstContents.Nodes, HelpCenterXMLReader.GetAttribute("DocumentFile"), HelpCenterXMLReader.GetAttribute("DocumentDescription"), HelpCenterXMLReader.GetAttribute("DocumentKeywords"))
                        End If
                        HelpCenterXMLReader.Read()
                    Loop
                Finally
                    HelpCenterXMLReader.Close()
                End Try
            Else
                Me.Hide()
                Application.DoEvents()
                Me.Close()
            End If

        Catch ex As Exception
            ' A file that cannot be read in full is not kept for saving, as Save would replace it
            ' with the partial tree.
            MessageBox.Show(ex.Message)
            Me.Hide()
            Application.DoEvents()
            Me.Close()
        End Try


        lstContents.ExpandAll()

    End Sub

    ''' <summary>
    ''' Walks one path segment per call, with Iteration as the segment index. Matching segments before
    ''' the last are reused and the others are created with the document's image. Only the last segment gets
    ''' the description and keywords.
    ''' </summary>
    Sub CreateNode(ByVal VirtualPath As String, ByVal ImageIndex As Int32, ByVal Collection As TreeNodeCollection, ByVal DocumentPath As String, ByVal DocumentDescription As String, ByVal DocumentKeywords As String, Optional ByVal Iteration As Int32 = 0)
        Dim FormattedPath As String = hcFunctions.FormatVirtualPath(VirtualPath)
        Dim DirSplit() As String = FormattedPath.Split(CChar("\"))
        If DirSplit IsNot Nothing Then
            If DirSplit.Length > 0 Then
                ' Example: with a top-level Guide node and path "Guide\Intro", pass 0 matches
                ' Guide and recurses with Iteration 1 into its children. There 1 is not below the
                ' last index 1, so no sibling is matched and Intro is added as a new leaf carrying
                ' the Tag.
                For TnodIndex As Int32 = Collection.Count - 1 To 0 Step -1
                    Dim tnod As Windows.Forms.TreeNode = Collection(TnodIndex)
                    ' Segments match regardless of case, so "guide" joins an existing "Guide"
                    ' node. Only segments before the last are matched, against the latest sibling
                    ' with that label, as export writes each parent just before its children.
                    If Iteration < DirSplit.Length - 1 AndAlso tnod.Text.ToLower = DirSplit(Iteration).ToLower Then
                        CreateNode(VirtualPath, ImageIndex, tnod.Nodes, DocumentPath, DocumentDescription, DocumentKeywords, Iteration + 1)
                        Exit Sub
                    End If
                Next
                ' Iteration stays within the segments, as the last segment is always added as a
                ' new node.
                If DirSplit.Length - 1 >= Iteration Then
                    ' Intermediate nodes made here take the document's image, and the node is
                    ' added before recursing so deeper segments land inside it.
                    Dim Nod As New Windows.Forms.TreeNode(DirSplit(Iteration), ImageIndex, ImageIndex)

                    Collection.Add(Nod)
                    If Iteration = DirSplit.Length - 1 Then
                        ' Stored in the description|keywords form that CreateExportString and the
                        ' edit dialog split on |.
                        Nod.Tag = DocumentDescription & "|" & DocumentKeywords
                        Nod.ImageIndex = ImageIndex
                    Else
                        CreateNode(VirtualPath, ImageIndex, Nod.Nodes, DocumentPath, DocumentDescription, DocumentKeywords, Iteration + 1)
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RenderHelpList()
    End Sub

    Sub MoveNodeUp(ByVal Nod As TreeNode)
        ' With nothing selected, Nod is Nothing; the throw is caught and shown in a message box.
        Try
            If Nod.PrevNode IsNot Nothing Then

                Dim clone As TreeNode
                clone = CType(Nod.Clone, TreeNode)
                Dim Siblings As TreeNodeCollection
                If Nod.Parent IsNot Nothing Then
                    Siblings = Nod.Parent.Nodes
                Else
                    Siblings = Nod.TreeView.Nodes
                End If
                ' Inserting at Index - 1 puts the copy before the previous sibling while the
                ' original still holds its slot: moving C in [A,B,C] gives [A,C',B,C], and
                ' removing C leaves [A,C',B]. Clone copies the subtree and Tag.
                Siblings.Insert(Nod.Index - 1, clone)

                Nod.Remove()
                ' The copy is selected so repeated clicks keep moving the same entry.
                clone.TreeView.SelectedNode = clone
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Sub MoveNodeDown(ByVal Nod As TreeNode)
        Try
            If Nod.NextNode IsNot Nothing Then
                Dim clone As TreeNode
                clone = CType(Nod.Clone, TreeNode)
                Dim Siblings As TreeNodeCollection
                If Nod.Parent IsNot Nothing Then
                    Siblings = Nod.Parent.Nodes
                Else
                    Siblings = Nod.TreeView.Nodes
                End If
                ' Index + 2 skips past the original, which is still present: moving A in [A,B,C]
                ' inserts at 2 giving [A,B,A',C], and the removal leaves [B,A',C].
                Siblings.Insert(Nod.Index + 2, clone)
                Nod.Remove()
                clone.TreeView.SelectedNode = clone
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Sub MoveNodeRight(ByVal Nod As TreeNode)
        Try
            If Nod.PrevNode IsNot Nothing Then
                ' The node becomes the last child of its previous sibling; a first sibling has
                ' none and stays put.
                Nod.PrevNode.Nodes.Add(CType(Nod.Clone, TreeNode))
                Nod.Remove()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Sub MoveNodeLeft(ByVal Nod As TreeNode)
        Try
            ' Moves the node up one level to just after its parent. Children of top-level nodes
            ' have no grandparent and stay, while a top-level node has no Parent, so the check
            ' throws and is reported.
            If Nod.Parent.Parent IsNot Nothing Then
                Nod.Parent.Parent.Nodes.Insert(Nod.Parent.Index + 1, CType(Nod.Clone, TreeNode))
                Nod.Remove()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub lstContents_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lstContents.ItemDrag

        ' Set the drag node and initiate the DragDrop
        Me.DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub

    Private Sub lstContents_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstContents.DragEnter

        ' Move is offered over the whole tree; DragDrop decides whether the drop is valid.
        e.Effect = DragDropEffects.Move
    End Sub

    Private Sub lstContents_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstContents.DragDrop
        Try

            If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then

                Dim ds As TreeNode
                ' Retrieve the client coordinates of the drop location.
                Dim anotherPoint As Point = lstContents.PointToClient(New Point(e.X, e.Y))

                ' Retrieve the node at the drop location.
                Dim dt As TreeNode = lstContents.GetNodeAt(anotherPoint)
                ds = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
                ' A node cannot be dropped on itself or inside its own subtree.
                Dim Ancestor As TreeNode = dt
                ' Climbs from the target to the root; reaching the dragged node means the target
                ' is that node or one of its descendants.
                Do While Ancestor IsNot Nothing AndAlso Ancestor IsNot ds
                    Ancestor = Ancestor.Parent
                Loop
                If Ancestor IsNot Nothing Then Exit Sub
                lstContents.SelectedNode = dt
                ' The copy becomes the target's last child before the original is removed. A drop
                ' on empty space leaves dt as Nothing, so this Add throws and the empty Catch
                ' leaves the tree as it was.
                dt.Nodes.Add(CType(ds.Clone, TreeNode))
                dt.Expand()

                ' Remove the drag node from its current location.
                ds.Remove()
                btnExport.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtImageIndex_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try

        Catch ex As Exception
        End Try
    End Sub

    Private Sub imageContainer16_OnImageAdded() Handles imageContainer16.OnImageAdded

    End Sub

    Private Sub lstContents_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstContents.DoubleClick
        Cursor.Current = Cursors.WaitCursor
        Dim Ed As New frmEdit

        Try
            ' Prefills the dialog from the Tag; a node without a Tag, such as one made by New,
            ' throws here and the dialog opens with its own defaults.
            Dim Splitstring() As String = lstContents.SelectedNode.Tag.ToString.Split(CChar("|"))
            If Splitstring IsNot Nothing Then
                Ed.txtKeywords.FieldText = Splitstring(1)
                Ed.txtDescription.FieldText = Splitstring(0)
            End If

        Catch ex As Exception

        End Try
        Dim res As DialogResult = Ed.ShowDialog()
        If res = DialogResult.OK Then
            ' Saved back in the same description|keywords form.
            lstContents.SelectedNode.Tag = Ed.txtDescription.FieldText & "|" & Ed.txtKeywords.FieldText
            btnExport.Enabled = True
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' The file loaded by RenderHelpList and overwritten by Export.
    ''' </summary>
    Private CurrentPath As String

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' Removes the node with its whole subtree; with no selection the call throws and
            ' nothing changes.
            lstContents.SelectedNode.Remove()
            btnExport.Enabled = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            ' The new child has no Tag, so Export writes it with empty description and keywords.
            ' With nothing selected, the Add throws before the node joins the tree.
            Dim Nod As New TreeNode("New Item")
            lstContents.SelectedNode.Nodes.Add(Nod)
            lstContents.SelectedNode.Expand()
            btnExport.Enabled = True
            Nod.ImageIndex = 1
            Nod.SelectedImageIndex = 1
            ' Opens the label for renaming; AfterLabelEdit then marks the tree changed.
            Nod.BeginEdit()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmHelpCreator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The image list is filled before the file is loaded and its nodes are created.
        imageContainer16.ConvertItemsToImageList(Me.lstImages16, True)
        RenderHelpList()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUp.Click
        MoveNodeUp(lstContents.SelectedNode)
        ' Marked changed even when the node was already first or nothing was selected.
        btnExport.Enabled = True
    End Sub

    Private Sub btnMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDown.Click
        MoveNodeDown(lstContents.SelectedNode)
        btnExport.Enabled = True
    End Sub

    Private Sub lstContents_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles lstContents.AfterSelect

    End Sub

    Private Sub btnChangeImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeImage.Click
        If lstContents.SelectedNode IsNot Nothing Then
            ' Toggles between images 0 and 1; any other index becomes 0.
            If lstContents.SelectedNode.ImageIndex = 0 Then
                lstContents.SelectedNode.ImageIndex = 1
                lstContents.SelectedNode.SelectedImageIndex = 1
            Else
                lstContents.SelectedNode.ImageIndex = 0
                lstContents.SelectedNode.SelectedImageIndex = 0
            End If
            btnExport.Enabled = True
        End If
    End Sub

    Private Sub lstContents_AfterLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles lstContents.AfterLabelEdit
        btnExport.Enabled = True
    End Sub
End Class
