' Shows a help center built on an embedded web browser. On load it reads "Help Center
' Structure.xml" next to the executable and builds a tree of help topics from it. Selecting a
' topic whose image index is above zero opens the .htm page named after the node text. When a page
' finishes loading, the tree selection follows the browser's location name. The search tab scans
' the same XML, puts the matches into the {SearchResults} placeholder of a template page and shows
' the result from a temporary file. On every paint, colors from the Color_ members are pushed onto
' panels and labels and written into the help stylesheet.
Imports FenraNor.ColorScheme
Imports System.IO
Imports System.Xml

Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Laid out in its designer font and sized to the screen below: no font scaling on load
        ' (where Tahoma is missing, e.g. Mono, it widened the window off the screen).
        Me.AutoScale = False

        'Add any initialization after the InitializeComponent() call

        With Me
            ' Fills the primary screen's working area, excluding the taskbar; SetFormLocation then
            ' places the form.
            .Size = New Size(Screen.PrimaryScreen.WorkingArea.Width, _
            Screen.PrimaryScreen.WorkingArea.Height)

        End With

        ' Writes the stylesheet before the first page loads; if the browser cannot refresh yet,
        ' its own Catch swallows the failure.
        EnableCSSChange()
        SetIcon(Me)

        SetFormLocation(Me)
    End Sub

#End Region

#Region "Variables"

    ''' <summary>
    ''' Backing field for CurrentMode; it is public, so writing it directly skips the panel switch
    ''' done by the property setter.
    ''' </summary>
    Public xCurrentMode As TheCurrentManagementMode = TheCurrentManagementMode.Mode_Folders

    ''' <summary>
    ''' Every help page, the stylesheet, the search template and the temporary results page are
    ''' resolved under this folder with backslash separators.
    ''' </summary>
    Public HelpDirectoryRoot As String = _
    Application.StartupPath & "\Help Center"

#End Region

#Region "Properties"

    Public Property CurrentMode() As TheCurrentManagementMode
        Get
            Return xCurrentMode
        End Get
        Set(ByVal Value As TheCurrentManagementMode)
            xCurrentMode = Value

            ' Values other than Mode_Search and Mode_Folders are stored but do not change the
            ' visible panel.
            Select Case Value
                Case TheCurrentManagementMode.Mode_Search
                    pnlMainSearch.BringToFront()
                Case TheCurrentManagementMode.Mode_Folders
                    pnlMainFolders.BringToFront()
            End Select
        End Set
    End Property

#End Region

#Region "Methods"
    Private Sub ColordChange()
    End Sub

    ''' <summary>
    ''' Runs on every Paint of the form, so the stylesheet is rewritten and the browser refreshed on
    ''' each repaint.
    ''' </summary>
    Public Sub PaintForm()
        pnlManagement_Folders.BackColor = Color_MainColor
        pnlMidFolders.BackColor = Color_MiddlePanel
        pnlMidSearch.BackColor = Color_MiddlePanel
        pnlTop.BackColor = Color_SubColor
        pnlSplitter.BackColor = Color_MiddlePanel
        pnlMidTasks.BackColor = Color_MiddlePanel
        lblDescription.ForeColor = Color_LabelText
        lblTitle.ForeColor = Color_LabelText
        pnlMidFind.BackColor = Color_MiddlePanel

        EnableCSSChange()
    End Sub

    Public Sub EnableCSSChange()
        Try
            Dim RedLabel As Integer
            Dim GreenLabel As Integer
            Dim BlueLabel As Integer

            Dim RedMain As Integer
            Dim GreenMain As Integer
            Dim BlueMain As Integer

            Dim xStyleSheet As String = HelpDirectoryRoot & "\Styles.css"
            RedLabel = Color_LabelText.R
            GreenLabel = Color_LabelText.G
            BlueLabel = Color_LabelText.B

            RedMain = Color_MainColor.R
            GreenMain = Color_MainColor.G
            BlueMain = Color_MainColor.B

            ' With a label color of 10,20,30 and a main color of 1,2,3 this gives "a {color:
            ' rgb(10,20,30)};td.Scheme {background-color: rgb(1, 2, 3)}; td.Scheme {color:
            ' white}".
            Dim xStyleText As String = "a {color: rgb(" & RedLabel & "," & GreenLabel _
            & "," & BlueLabel & ")};td.Scheme {background-color: rgb(" & RedMain & ", " & GreenMain & ", " _
            & BlueMain & ")}; td.Scheme {color: white}"
            ' The StreamWriter replaces any existing Styles.css instead of appending to it.
            Dim objStreamWriter As StreamWriter = New StreamWriter(xStyleSheet)
            objStreamWriter.Write(xStyleText)
            objStreamWriter.Close()

            ' Reloads the current page so it picks up the rewritten styles.
            pnlBrowser.Refresh2()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each HelpDocument element's attributes are passed to CreateNode, which merges its virtual
    ''' path into the root of lstContents.
    ''' </summary>
    Public Sub RenderHelpList()
        Dim xTextReader As XmlTextReader = Nothing
        Try
            xTextReader = New XmlTextReader(Application.StartupPath & _
            "\Help Center Structure.xml")
            xTextReader.WhitespaceHandling = WhitespaceHandling.None
            Do Until xTextReader.EOF
                xTextReader.Read()
                If xTextReader.Name = "HelpDocument" Then
                    ' A DocumentImageIndex that cannot be converted throws, ending the scan with a
                    ' message box; nodes added before it remain.
                    CreateNode(xTextReader.GetAttribute("DocumentVirtualPath"), CInt(xTextReader.GetAttribute("DocumentImageIndex")), _
                    lstContents.Nodes, xTextReader.GetAttribute("DocumentFile"), xTextReader.GetAttribute("DocumentDescription"), _
                    xTextReader.GetAttribute("DocumentKeywords"))
                End If
                xTextReader.Read()

            Loop
            xTextReader.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Closes the reader whether the scan ended normally or through an error; ExpandAll
            ' still runs afterwards.
            If Not xTextReader Is Nothing Then xTextReader.Close()
        End Try
        lstContents.ExpandAll()
    End Sub

    ''' <summary>
    ''' Recursive: Iteration is the index of the path segment being placed in Collection. Example:
    ''' "Start\Install" in an empty tree creates "Start", recurses with Iteration 1 and creates the
    ''' leaf "Install". A later "Start\Usage" matches "Start" case-insensitively and only adds
    ''' "Usage". A path that already exists in full adds nothing and leaves the existing Tag
    ''' unchanged.
    ''' </summary>
    Public Sub CreateNode(ByVal VirtualPath As String, ByVal ImageIndex As Integer, ByVal Collection As TreeNodeCollection, ByVal DocumentPath As String, _
               ByVal DocumentDescription As String, ByVal DocumentKeywords As String, Optional ByVal Iteration As Integer = 0)

        Dim ItemPathArray() As String
        ItemPathArray = FormatVirtualPath(VirtualPath).Split(New Char() {"\"c})
        If Not (ItemPathArray Is Nothing) AndAlso ItemPathArray.Length > 0 Then
            Dim xTreeNode As TreeNode
            Dim xNewTreeNode As TreeNode

            For Each xTreeNode In Collection
                ' A matching segment means this level already exists, so the call descends into it
                ' (or stops at the last segment) instead of adding a sibling.
                If xTreeNode.Text.ToLower = ItemPathArray(Iteration).ToLower Then
                    If Iteration < ItemPathArray.Length - 1 Then
                        CreateNode(VirtualPath, ImageIndex, xTreeNode.Nodes, DocumentPath, _
                        DocumentDescription, DocumentKeywords, Iteration + 1)
                    End If
                    Exit Sub

                End If
            Next

            If ItemPathArray.Length - 1 >= Iteration Then

                ' Intermediate nodes also receive the document's image index, and
                ' lstContents_AfterSelect uses that index to decide whether selecting the node
                ' navigates.
                xNewTreeNode = New TreeNode(ItemPathArray(Iteration), ImageIndex, ImageIndex)
                Collection.Add(xNewTreeNode)
                If Iteration = ItemPathArray.Length - 1 Then
                    ' Only the leaf stores description and keywords, joined by "|".
                    xNewTreeNode.Tag = DocumentDescription & "|" & DocumentKeywords
                    xNewTreeNode.ImageIndex = ImageIndex
                    Exit Sub

                End If
                CreateNode(VirtualPath, ImageIndex, xNewTreeNode.Nodes, DocumentPath, _
                    DocumentDescription, DocumentKeywords, Iteration + 1)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Depth-first, case-insensitive search that selects the first node whose text equals Title and
    ''' expands its parent. It returns True when found and False otherwise. It does nothing when the
    ''' selected node's text already equals Title exactly. Because selecting fires AfterSelect,
    ''' which navigates and then calls back here, that check ends the round trip.
    ''' </summary>
    Public Function SelectTitleNode(ByVal Collection As TreeNodeCollection, ByVal Title As String) As Boolean
        Dim xTreeNode As TreeNode
        If Collection.Count > 0 Then
            If Collection(0).TreeView.SelectedNode Is Nothing OrElse Collection(0).TreeView.SelectedNode.Text <> Title Then

                For Each xTreeNode In Collection
                    If xTreeNode.Text.ToLower = Title.ToLower Then
                        If Not xTreeNode.Parent Is Nothing Then xTreeNode.Parent.Expand()
                        xTreeNode.TreeView.SelectedNode = xTreeNode
                        Return True
                    Else
                        ' A hit anywhere in the subtree ends the whole search; a miss moves on to
                        ' the next sibling.
                        Select Case SelectTitleNode(xTreeNode.Nodes, Title)
                            Case False
                                'Continue
                            Case True
                                Return True

                        End Select
                    End If
                Next
            End If
        End If
    End Function

#End Region

#Region "Event Handlers"

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        imageContainer24.ConvertItemsToImageList(lstImages24, True)
        imageContainer16.ConvertItemsToImageList(lstImages16, True)


        RenderHelpList()

        ' ExpandAll in RenderHelpList is undone here so that only the chosen branches are opened
        ' below.
        lstContents.CollapseAll()


        Try
            ' Selecting the first child fires AfterSelect and loads its page. The Try hides the
            ' out-of-range error when the tree has fewer nodes than these fixed indexes.
            lstContents.SelectedNode = lstContents.Nodes(0).Nodes(0)
            lstContents.Nodes(0).Expand()
            lstContents.Nodes(0).Nodes(3).Expand()
            lstContents.Nodes(0).Nodes(4).Expand()
            lstContents.Nodes(0).Nodes(5).Expand()
        Catch ex As Exception

        End Try

        ' Going through 1 and then 0 forces SelectedIndexChanged to run for 0 even if 0 was
        ' already selected, so the folders panel is docked and shown.
        lstHelpCenter.SelectedIndex = 1
        lstHelpCenter.SelectedIndex = 0

    End Sub

    Private Sub frmMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        PaintForm()
    End Sub

    Private Sub pnlManagement_Folders_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlManagement_Folders.Paint

    End Sub

    Private Sub pnlBrowser_NavigateComplete2(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_NavigateComplete2Event) Handles pnlBrowser.NavigateComplete2
        ' LocationName is the loaded page's title, matched against node text.
        SelectTitleNode(lstContents.Nodes, pnlBrowser.LocationName)
    End Sub

    Private Sub lstContents_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles lstContents.AfterSelect
        Dim xSelectedNode As TreeNode
        xSelectedNode = e.Node


        ' Only nodes with an image index above zero open a page. For example, "Install" with index
        ' 2 opens "...\Help Center\Install.htm"; index 0 nodes act as folders.
        Select Case xSelectedNode.ImageIndex
            Case Is > 0
                pnlBrowser.Navigate2(HelpDirectoryRoot & "\" & xSelectedNode.Text & ".htm")
        End Select
    End Sub

    Private Sub btnEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditor.LinkClicked
        Dim x As New frmHelpCreator
        x.Show()
    End Sub

    Private Sub lstHelpCenter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstHelpCenter.SelectedIndexChanged
        Select Case lstHelpCenter.SelectedIndex
            Case 0
                pnlFolders.Dock = DockStyle.Fill
                pnlFolders.BringToFront()
                ' Processes pending messages so the panel switch is drawn at once.
                Application.DoEvents()

            Case 1
                pnlSearch.Dock = DockStyle.Fill
                pnlSearch.BringToFront()
                txtSearch.Select()
                Application.DoEvents()


        End Select
    End Sub

    ''' <summary>
    ''' A document matches when its image index is not zero and IsCriteriaInString finds the search
    ''' text in its keywords or its last path segment. Each match adds a table with a link and its
    ''' description. The inner Try skips only the element that fails.
    ''' </summary>
    Public Sub DoSearch()
        Dim xSearchResults As String
        Dim SearchXmlReader As XmlTextReader = Nothing
        Try
            SearchXmlReader = New XmlTextReader(Application.StartupPath & _
            "\Help Center Structure.xml")
            SearchXmlReader.WhitespaceHandling = WhitespaceHandling.None
            Do Until SearchXmlReader.EOF
                SearchXmlReader.Read()

                Try
                    If SearchXmlReader.Name = "HelpDocument" Then
                        Dim VirtualPathParam As String = SearchXmlReader.GetAttribute("DocumentVirtualPath")
                        Dim DocumentFileParam As String = SearchXmlReader.GetAttribute("DocumentFile")
                        Dim DocumentDescriptionParam As String = SearchXmlReader.GetAttribute("DocumentDescription")
                        Dim DocumentKeywordsParam As String = SearchXmlReader.GetAttribute("DocumentKeywords")
                        Dim DocumentImageIndexParam As Integer = CInt(SearchXmlReader.GetAttribute("DocumentImageIndex"))
                        Dim xResult As String
                        If DocumentImageIndexParam <> 0 AndAlso _
                        (IsCriteriaInString(txtSearch.Text, DocumentKeywordsParam) Or IsCriteriaInString(txtSearch.Text, GetLastItemRoot(VirtualPathParam))) Then
                            xResult = "<hr>           <table border=""0"" width=""100%"" cellspacing=""3"" cellpadding=""3"" id=""table12"" height=""31"">" & _
                            "			<tr>				<td height=""15"" valign=""top"">" & _
                            "				<font face=""Tahoma"" style=""font-size: 8pt; font-weight: 700"">" & _
                            "				<a href=""" & GetLastItemRoot(VirtualPathParam) & ".htm"">" & GetLastItemRoot(VirtualPathParam) & "</a></font></td></tr>" & _
                            "           <tr><td><font style=""FONT-SIZE: 8pt"" face=""Tahoma"">" & DocumentDescriptionParam & "</font></td>" & _
                            "			</tr>			</table>"
                            xSearchResults &= xResult
                        End If

                    End If
                Catch ex As Exception

                End Try

                SearchXmlReader.Read()
            Loop
        Catch ex As Exception
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not SearchXmlReader Is Nothing Then SearchXmlReader.Close()
        End Try

        ' The results string starts as Nothing, and in VB Nothing compares equal to "", so an
        ' empty search reaches this message.
        If xSearchResults = "" Then
            xSearchResults = "<font face=""Tahoma"" style=""font-size: 8pt; font-weight: 700"">We're sorry, but no search results were found.</font>"
        End If

        ' The template is read fresh each time, and the filled copy overwrites the previous
        ' temporary page before the browser opens it.
        Dim SearchResultsStream As New StreamReader(HelpDirectoryRoot & "\Search Results.htm")
        Dim SearchResultsText As String = SearchResultsStream.ReadToEnd
        SearchResultsText = SearchResultsText.Replace("{SearchResults}", xSearchResults)
        SearchResultsStream.Close()

        Dim SearchResultsWrite As New StreamWriter(HelpDirectoryRoot & "\SearchResultsTemporary.htm")
        SearchResultsWrite.Write(SearchResultsText)
        SearchResultsWrite.Close()
        pnlBrowser.Navigate2(HelpDirectoryRoot & "\SearchResultsTemporary.htm")
    End Sub

    ''' <summary>
    ''' Example: "Guide\Setup\Install" gives "Install". A path without a backslash is returned
    ''' unchanged, and a trailing backslash gives an empty string.
    ''' </summary>
    Public Function GetLastItemRoot(ByVal VirtualPath As String) As String
        If VirtualPath.LastIndexOf("\") >= 0 Then
            Dim xString As String = VirtualPath.Substring(VirtualPath.LastIndexOf("\") + 1)
            Return xString

        End If
        Return VirtualPath

    End Function

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        DoSearch()
    End Sub

    Private Sub txtSearch_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.Enter
        ' Makes Enter in the search box run the search; AcceptButton stays set after focus leaves.
        Me.AcceptButton = btnSearch
    End Sub

    Private Sub btnForward_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnForward.LinkClicked
        Try
            ' GoForward throws when there is no forward history; the error is ignored.
            pnlBrowser.GoForward()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnBack_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnBack.LinkClicked
        Try
            ' GoBack throws at the start of the history; the error is ignored.
            pnlBrowser.GoBack()
        Catch ex As Exception

        End Try
    End Sub


    Private Sub pnlBrowser_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlBrowser.Enter

    End Sub

    Private Sub btnRefresh_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnRefresh.LinkClicked
        Try
            pnlBrowser.Refresh2()
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
