Imports System.Reflection
Imports Xunit

' The Help Center (001) as its exe runs it. The viewer reads its structure file and pages beside the
' program (Application.StartupPath), so each job runs in a process of its own (OwnProcess). Its forms
' are reached by name: other parts have a frmMain too.
<Collection("GUI")>
Public Class HelpCenterTests
    <Fact>
    Public Sub Viewer_ShowsContentsAndFollowsLinks()
        OwnProcess.Run(GetType(HelpCenterTests), "ShowsContentsAndFollowsLinks")
    End Sub

    <Fact>
    Public Sub Search_ListsTheMatchingPageOnly()
        OwnProcess.Run(GetType(HelpCenterTests), "SearchListsTheMatchingPageOnly")
    End Sub

    <Fact>
    Public Sub EditorSave_IsReadByTheViewer()
        OwnProcess.Run(GetType(HelpCenterTests), "EditorSaveIsReadByTheViewer")
    End Sub

    Private Shared ReadOnly Exe As Assembly = Assembly.Load("FenraNor DataTrack Help Center")

    Private Shared Function Open(ByVal Name As String) As Object
        Return Activator.CreateInstance(Exe.GetType("FenraNor." & Name))
    End Function

    Private Shared Function Viewer() As Object
        Dim f As Object = Open("frmMain")
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Private Shared Sub ShowsContentsAndFollowsLinks()
        Dim f As Object = Viewer()
        Try
            Dim tree As TreeView = Part(f, "lstContents")
            Assert.Equal("DataTrack Help", tree.Nodes(0).Text)
            Assert.InRange(CType(f, Form).Width, 1, Screen.PrimaryScreen.WorkingArea.Width)
            Assert.Equal("Welcome", tree.SelectedNode.Text)
            Assert.Equal("Welcome", f.pnlBrowser.LocationName)
            ' A link inside a page selects the linked page's node; Back returns to the first page.
            f.pnlBrowser.Navigate2(f.HelpDirectoryRoot & "\Logging On.htm")
            Assert.Equal("Logging On", tree.SelectedNode.Text)
            f.pnlBrowser.GoBack()
            Assert.Equal("Welcome", tree.SelectedNode.Text)
        Finally
            f.Close()
        End Try
    End Sub

    Private Shared Sub SearchListsTheMatchingPageOnly()
        Dim f As Object = Viewer()
        Try
            CType(Part(f, "txtSearch"), TextBox).Text = "create work order"
            f.DoSearch()
            Dim Results As String = IO.File.ReadAllText(f.HelpDirectoryRoot & "\SearchResultsTemporary.htm")
            Assert.Contains("Creating a Work Order.htm", Results)
            Assert.DoesNotContain("Logging On", Results)
            Assert.Equal("Search Results", f.pnlBrowser.LocationName)
        Finally
            f.Close()
        End Try
    End Sub

    Private Shared Sub EditorSaveIsReadByTheViewer()
        Dim StructureFile As String = Application.StartupPath & "\Help Center Structure.xml"
        Dim Original As String = IO.File.ReadAllText(StructureFile)
        Dim Editor As Object = Open("frmHelpCreator")
        Try
            Dim Tree As TreeView = Part(Editor, "lstContents")
            Editor.CreateNode("Guide", 0, Tree.Nodes, Nothing, "", "")
            Editor.CreateNode("Guide\Printing", 1, Tree.Nodes, Nothing, "How to print <reports>.", "print report")
            For Each Entry As String In {"Guide\New Item", "Guide\New Item\Step", "Guide\New Item", "Guide\Zed"}
                Editor.CreateNode(Entry, 1, Tree.Nodes, Nothing, "", "")
            Next
            Assert.Equal({"Printing", "New Item", "New Item", "Zed"}, Tree.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Assert.Equal("Step", Tree.Nodes(0).Nodes(1).Nodes(0).Text)
            Editor.GetType.GetField("CurrentPath", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(Editor, StructureFile)
            Editor.GetType.GetMethod("btnExport_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Editor, New Object() {Nothing, EventArgs.Empty})

            Dim f As Object = Viewer()
            Try
                Dim tree2 As TreeView = Part(f, "lstContents")
                Assert.Equal("Guide", tree2.Nodes(0).Text)
                Assert.Equal("Printing", tree2.Nodes(0).Nodes(0).Text)
                Assert.Equal("How to print <reports>.|print report", tree2.Nodes(0).Nodes(0).Tag)
                Assert.Equal("Zed", tree2.Nodes(0).LastNode.Text)
            Finally
                f.Close()
            End Try
        Finally
            IO.File.WriteAllText(StructureFile, Original)
            Editor.Dispose()
        End Try
    End Sub
End Class
