' Fills and maintains the form's main list view, ctrlMain.lstMain, from object arrays. Work
' orders, folders, archives and users are each read from fixed array positions into a row's
' subitems and image index. Column sets are built per folder type, and widths are kept in
' DataTrack.Settings.ModSettings. SaveColumns must read the current widths before RenderColumns
' clears the columns and rebuilds them for the next folder type. The edit and delete functions
' find an existing row by its text or its second column and then rewrite or remove it. The tree
' helpers match a node when a backslash plus its FullPath equals the given path.
Imports FenraNor.DataTrack.Objects
Imports FenraNor.DataTrack.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Panels And Directory Tree View Variables and Properties "

    ''' <summary>
    ''' Row layout follows CurrentFolderType. Recycle bin rows take Wo(1) to Wo(4), with the image
    ''' from Wo(5). Other rows take Wo(1) to Wo(8), then Wo(10), Wo(11) and Wo(12) as currency;
    ''' Wo(9) picks the image instead. The order matches the columns built by
    ''' FormatRecycleBinColumns and FormatStandardColumns. Items.Add comes after every subitem, so a
    ''' short array or a bad value ends in the swallowed Catch before anything is added.
    ''' </summary>
    Public Sub AddWorkOrderToListView(ByVal Wo As Object(), Optional ByVal AddWoToCollection As Boolean = False, Optional ByVal ItemSelected As Boolean = False, Optional ByVal BlnRefreshListView As Boolean = True)
        Try
            Dim Item As New ListViewItem
            Select Case CurrentFolderType
                Case TheFolderType.RecycleBin
                    Item.Text = Wo(1)
                    Item.Tag = "Work Order"
                    Item.SubItems.Add(FormatDataBaseText(Wo(2), False))
                    Item.SubItems.Add(FormatDataBaseText(Wo(3), False))
                    Item.SubItems.Add(FormatDataBaseText(Wo(4), False))
                    ' The image index is offset from the array value, so a value of 2 shows image
                    ' 3. Index 0 is left for folder rows.
                    Item.ImageIndex = 1 + Wo(5)
                    ctrlMain.lstMain.Items.Add(Item)
                    ' Selected is set only after the item is in the list, so the selection lands
                    ' on the shown row.
                    Item.Selected = ItemSelected
                Case Else
                    Item.Text = Wo(1)
                    Item.Tag = "Work Order"
                    Item.SubItems.Add(FormatDataBaseText(Wo(2), False))
                    Item.SubItems.Add(FormatDataBaseText(Wo(3), False))
                    Item.SubItems.Add(FormatDataBaseText(Wo(4), False))
                    Item.SubItems.Add(FormatDataBaseText(Wo(5), False))
                    Item.SubItems.Add(FormatDataBaseText(Wo(6), False))
                    Item.SubItems.Add(FormatDataBaseText(Wo(7), False))
                    Item.SubItems.Add(FormatDataBaseText(Wo(8), False))
                    Item.SubItems.Add(FormatDataBaseText(Wo(10), False))
                    Item.SubItems.Add(FormatDataBaseText(Wo(11), False))
                    ' The value is passed through FormatDataBaseText with True and then given the
                    ' current culture's named "currency" format.
                    Item.SubItems.Add(Format(FormatDataBaseText(Wo(12), True), "currency"))
                    Item.ImageIndex = 1 + Wo(9)
                    ctrlMain.lstMain.Items.Add(Item)
                    Item.Selected = ItemSelected
            End Select
        Catch ex As Exception
        End Try
        ' This call sits outside the Try, so the list is refreshed even when the row failed to
        ' add. Callers adding many rows can pass False and refresh once at the end.
        If BlnRefreshListView Then RefreshListView(ctrlMain.lstMain)
    End Sub
    ''' <summary>
    ''' This overload takes the layout from the FolderType argument instead of CurrentFolderType. It
    ''' never selects the row and never refreshes, so the caller must call RefreshListView
    ''' afterwards.
    ''' </summary>
    Public Sub AddWorkOrderToListView(ByVal Wo As Object(), ByVal FolderType As TheFolderType)
        Try
            Dim Item As New ListViewItem
            Select Case FolderType
                Case TheFolderType.RecycleBin
                    Item.Text = Wo(1)
                    Item.Tag = "Work Order"
                    Item.SubItems.Add(FormatDataBaseText(Wo(2), False))
                    Item.SubItems.Add(FormatDataBaseText(Wo(3), False))
                    Item.SubItems.Add(FormatDataBaseText(Wo(4), False))
                    Item.ImageIndex = 1 + Wo(5)
                    ctrlMain.lstMain.Items.Add(Item)
                Case Else
                    Item.Text = Wo(1)
                    Item.Tag = "Work Order"
                    Item.SubItems.Add(FormatDataBaseText(Wo(2), False))
                    Item.SubItems.Add(FormatDataBaseText(Wo(3), False))
                    Item.SubItems.Add(FormatDataBaseText(Wo(4), False))
                    Item.SubItems.Add(FormatDataBaseText(Wo(5), False))
                    Item.SubItems.Add(FormatDataBaseText(Wo(6), False))
                    Item.SubItems.Add(FormatDataBaseText(Wo(7), False))
                    Item.SubItems.Add(FormatDataBaseText(Wo(8), False))
                    Item.SubItems.Add(FormatDataBaseText(Wo(10), False))
                    Item.SubItems.Add(FormatDataBaseText(Wo(11), False))
                    Item.SubItems.Add(Format(FormatDataBaseText(Wo(12), True), "currency"))
                    Item.ImageIndex = 1 + Wo(9)
                    ctrlMain.lstMain.Items.Add(Item)
            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Folder rows use image 0 and keep the whole array in Tag. Work order rows are tagged with the
    ''' string "Work Order", and the edit functions use TypeOf Tag Is String to tell the two kinds
    ''' apart.
    ''' </summary>
    Public Sub AddFolderToListView(ByVal Wo As Object())
        Try
            Dim Item As New ListViewItem
            Item.ImageIndex = 0
            Item.Text = Wo(1)
            Dim I As Integer
            ' Adds one empty subitem for each column after the first. With the 11 standard
            ' columns, that is 10 blanks, so every column has a subitem.
            For I = 1 To ctrlMain.lstMain.Columns.Count - 1
                Item.SubItems.Add("")
            Next
            Item.Tag = Wo
            ctrlMain.lstMain.Items.Add(Item)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A Nothing array is ignored. Wo(2) is not shown. Size comes from CInt on Wo(5) and is passed
    ''' to GenerateSize. There is no Try here, so a non-numeric size throws to the caller.
    ''' </summary>
    Public Sub AddArchiveToListView(ByVal Wo As Object())
        If Not Wo Is Nothing Then
            Dim Item As New ListViewItem
            Item.ImageIndex = 30
            Item.Text = Wo(1)
            Item.SubItems.Add(FormatDataBaseText(Wo(3), False))
            Item.SubItems.Add(FormatDataBaseText(Wo(4), False))
            Item.SubItems.Add(GenerateSize(CInt(FormatDataBaseText(Wo(5), False))))
            Item.Tag = Wo
            ctrlMain.lstMain.Items.Add(Item)
        End If
    End Sub
    ''' <summary>
    ''' User rows take Wo(2) as it is, without FormatDataBaseText, and keep the whole array in Tag.
    ''' Selected is set before the item is added.
    ''' </summary>
    Public Sub AddUserToListView(ByVal Wo As Object(), ByVal Selected As Boolean)
        If Not Wo Is Nothing Then
            Dim Item As New ListViewItem
            Item.Text = Wo(1)
            Item.SubItems.Add(Wo(2))
            Item.SubItems.Add(FormatDataBaseText(Wo(3), False))
            Item.SubItems.Add(FormatDataBaseText(Wo(4), False))
            Item.SubItems.Add(FormatDataBaseText(Wo(5), False))
            Item.SubItems.Add(FormatDataBaseText(Wo(6), False))
            Item.ImageIndex = 27
            Item.Tag = Wo
            Item.Selected = Selected
            ctrlMain.lstMain.Items.Add(Item)
        End If
    End Sub
    ''' <summary>
    ''' Recursive depth-first walk over the children of Node. A matching child is expanded and
    ''' selected but not searched further. The loop still goes on through its siblings, so if
    ''' several nodes match, the last one visited stays selected.
    ''' </summary>
    Public Sub SelectNode(ByVal Path As String, ByVal Node As TreeNode)
        Dim I As Integer
        For I = 0 To Node.GetNodeCount(False) - 1
            If Path = "\" + Node.Nodes(I).FullPath Then
                Node.Nodes(I).Expand()
                Node.TreeView.SelectedNode = Node.Nodes(I)
            Else
                SelectNode(Path, Node.Nodes(I))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Compares each root node against CurrentDirectory, not against Path, and hands non-matching
    ''' roots to the node overload with CurrentDirectory.
    ''' </summary>
    Public Sub SelectNode(ByVal Path As String, ByVal TreeView As TreeView)
        Dim I As Integer
        For I = 0 To TreeView.GetNodeCount(False) - 1
            If CurrentDirectory = "\" + TreeView.Nodes(I).FullPath Then
                TreeView.Nodes(I).Expand()
                TreeView.SelectedNode = TreeView.Nodes(I)
            Else
                SelectNode(CurrentDirectory, TreeView.Nodes(I))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Writes the count to pnlSelection unless IsOperating is set. One selected row gives "1 Object
    ''' Selected", three give "3 Object(s) Selected", and none shows the total, such as "12
    ''' Object(s)".
    ''' </summary>
    Public Sub DetermineObjectCount()
        If Not IsOperating Then
            Select Case ctrlMain.lstMain.SelectedItems.Count
                Case 1
                    pnlSelection.Text = "1 Object Selected"
                Case Is > 1
                    pnlSelection.Text = ctrlMain.lstMain.SelectedItems.Count & " Object(s) Selected"
                Case 0
                    pnlSelection.Text = ctrlMain.lstMain.Items.Count & " Object(s)"
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Checks only rows whose Tag is not a String, which excludes work order rows. It compares the
    ''' row text to OldUserName ignoring case and rebuilds the first match in the AddUserToListView
    ''' layout. It then refreshes the details through GetItemInformation and returns True. A row
    ''' that throws is skipped and the search goes on. False means no row matched.
    ''' </summary>
    Public Function EditUserToListView(ByVal OldUserName As String, ByVal Wo As Object()) As Boolean
        Try
            Dim Item As ListViewItem
            For Each Item In ctrlMain.lstMain.Items
                Try
                    If Not TypeOf Item.Tag Is String Then
                        If Item.Text.ToLower = OldUserName.ToLower Then
                            Item.SubItems.Clear()
                            Item.Text = Wo(1)
                            Item.SubItems.Add(Wo(2))
                            Item.SubItems.Add(FormatDataBaseText(Wo(3), False))
                            Item.SubItems.Add(FormatDataBaseText(Wo(4), False))
                            Item.SubItems.Add(FormatDataBaseText(Wo(5), False))
                            Item.SubItems.Add(FormatDataBaseText(Wo(6), False))
                            Item.ImageIndex = 27
                            Item.Tag = Wo
                            GetItemInformation()
                            Return True
                        End If
                    End If
                Catch ex As Exception
                End Try
            Next
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Matches only String-tagged rows, which are work orders, by comparing the WO # column
    ''' (SubItems(1)) with Wo(2). The first match is rewritten in the standard layout whatever
    ''' folder type is showing, then GetItemInformation runs.
    ''' </summary>
    Public Function EditWorkOrderToListView(ByVal Wo As Object()) As Boolean
        Try
            Dim Item As ListViewItem
            For Each Item In ctrlMain.lstMain.Items
                Try
                    If TypeOf Item.Tag Is String Then
                        If Item.SubItems(1).Text = Wo(2) Then
                            Item.SubItems.Clear()
                            ' Unlike the add methods, the row text here also goes through
                            ' FormatDataBaseText.
                            Item.Text = FormatDataBaseText(Wo(1), False)
                            Item.SubItems.Add(FormatDataBaseText(Wo(2), False))
                            Item.SubItems.Add(FormatDataBaseText(Wo(3), False))
                            Item.SubItems.Add(FormatDataBaseText(Wo(4), False))
                            Item.SubItems.Add(FormatDataBaseText(Wo(5), False))
                            Item.SubItems.Add(FormatDataBaseText(Wo(6), False))
                            Item.SubItems.Add(FormatDataBaseText(Wo(7), False))
                            Item.SubItems.Add(FormatDataBaseText(Wo(8), False))
                            Item.SubItems.Add(FormatDataBaseText(Wo(10), False))
                            Item.SubItems.Add(FormatDataBaseText(Wo(11), False))
                            Item.SubItems.Add(Format(FormatDataBaseText(Wo(12), True), "currency"))
                            Item.ImageIndex = 1 + Wo(9)
                            GetItemInformation()
                            Return True
                        End If
                    End If
                Catch ex As Exception
                End Try
            Next
            ' The list is refreshed only when no row matched. The match path returns before this
            ' line.
            RefreshListView(ctrlMain.lstMain)
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Removes the first row of any kind whose second column equals Wo(2). Returning right after
    ''' Remove keeps the For Each from going on over a changed collection. Rows with fewer than two
    ''' subitems throw, are skipped by the inner Catch, and the search goes on.
    ''' </summary>
    Public Function DeleteWorkOrderToListView(ByVal Wo As Object()) As Boolean
        Try
            Dim Item As ListViewItem
            For Each Item In ctrlMain.lstMain.Items
                Try
                    If Item.SubItems(1).Text = Wo(2) Then
                        Item.Remove()
                        Return True
                    End If
                Catch ex As Exception
                End Try
            Next
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Depth-first and pre-order. A node is checked before its children, ignoring case, and the
    ''' first match is returned. For example, the path "\Work Orders\Open" matches a node whose
    ''' FullPath is "Work Orders\Open". With no match, or after an exception, the function returns
    ''' Nothing.
    ''' </summary>
    Public Function GetNode(ByVal Path As String, ByVal Collection As TreeNodeCollection) As TreeNode
        Try
            Dim Node As TreeNode
            For Each Node In Collection
                If Path.ToLower = "\" + Node.FullPath.ToLower Then
                    Return Node
                End If
                Dim temp As TreeNode = GetNode(Path, Node.Nodes)
                If Not temp Is Nothing Then Return temp
            Next
        Catch ex As Exception
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Builds the 11 standard columns in the same order AddWorkOrderToListView fills its subitems,
    ''' from Summary as Wo(1) through Charge as Wo(12). The width of 10 stays only where
    ''' RenderColumns has no stored width for that column.
    ''' </summary>
    Public Sub FormatStandardColumns()
        ctrlMain.lstMain.View = View.Details
        ctrlMain.lstMain.Columns.Add("Summary", 10, HorizontalAlignment.Left)
        ctrlMain.lstMain.Columns.Add("WO #", 10, HorizontalAlignment.Left)
        ctrlMain.lstMain.Columns.Add("Date Assigned", 10, HorizontalAlignment.Left)
        ctrlMain.lstMain.Columns.Add("Date Completed", 10, HorizontalAlignment.Left)
        ctrlMain.lstMain.Columns.Add("Requester", 10, HorizontalAlignment.Left)
        ctrlMain.lstMain.Columns.Add("Technician(s)", 10, HorizontalAlignment.Left)
        ctrlMain.lstMain.Columns.Add("Status", 10, HorizontalAlignment.Left)
        ctrlMain.lstMain.Columns.Add("Hours", 10, HorizontalAlignment.Left)
        ctrlMain.lstMain.Columns.Add("Path", 10, HorizontalAlignment.Left)
        ctrlMain.lstMain.Columns.Add("Approved", 10, HorizontalAlignment.Left)
        ctrlMain.lstMain.Columns.Add("Charge", 10, HorizontalAlignment.Left)
    End Sub
    ''' <summary>
    ''' Same column set, built on any ListView passed in. The second RenderColumns overload uses it.
    ''' </summary>
    Public Sub FormatStandardColumns(ByVal ListView As ListView)
        ListView.View = View.Details
        ListView.Columns.Add("Summary", 10, HorizontalAlignment.Left)
        ListView.Columns.Add("WO #", 10, HorizontalAlignment.Left)
        ListView.Columns.Add("Date Assigned", 10, HorizontalAlignment.Left)
        ListView.Columns.Add("Date Completed", 10, HorizontalAlignment.Left)
        ListView.Columns.Add("Requester", 10, HorizontalAlignment.Left)
        ListView.Columns.Add("Technician(s)", 10, HorizontalAlignment.Left)
        ListView.Columns.Add("Status", 10, HorizontalAlignment.Left)
        ListView.Columns.Add("Hours", 10, HorizontalAlignment.Left)
        ListView.Columns.Add("Path", 10, HorizontalAlignment.Left)
        ListView.Columns.Add("Approved", 10, HorizontalAlignment.Left)
        ListView.Columns.Add("Charge", 10, HorizontalAlignment.Left)
    End Sub
    ''' <summary>
    ''' These match AddArchiveToListView: the name from Wo(1), the two dates from Wo(3) and Wo(4),
    ''' and the size from Wo(5).
    ''' </summary>
    Public Sub FormatArchiveColumns()
        ctrlMain.lstMain.View = View.Details
        ctrlMain.lstMain.Columns.Add("Archive Name", 10, HorizontalAlignment.Left)
        ctrlMain.lstMain.Columns.Add("Date Created", 10, HorizontalAlignment.Left)
        ctrlMain.lstMain.Columns.Add("Date Modified", 10, HorizontalAlignment.Left)
        ctrlMain.lstMain.Columns.Add("Size", 10, HorizontalAlignment.Left)
    End Sub
    ''' <summary>
    ''' These match the recycle bin branch of AddWorkOrderToListView, with Wo(1) through Wo(4).
    ''' </summary>
    Public Sub FormatRecycleBinColumns()
        ctrlMain.lstMain.View = View.Details
        ctrlMain.lstMain.Columns.Add("Summary", 10, HorizontalAlignment.Left)
        ctrlMain.lstMain.Columns.Add("WO #", 10, HorizontalAlignment.Left)
        ctrlMain.lstMain.Columns.Add("Date Deleted", 10, HorizontalAlignment.Left)
        ctrlMain.lstMain.Columns.Add("Original Path", 10, HorizontalAlignment.Left)
    End Sub
    ''' <summary>
    ''' Unlike the other layouts, user columns get real default widths. Stored widths from
    ''' RenderColumns still replace them.
    ''' </summary>
    Public Sub FormatUsersColumns()
        ctrlMain.lstMain.View = View.Details
        ctrlMain.lstMain.Columns.Add("Username", 150, HorizontalAlignment.Left)
        ctrlMain.lstMain.Columns.Add("User #", 60, HorizontalAlignment.Left)
        ctrlMain.lstMain.Columns.Add("Full Name", 200, HorizontalAlignment.Left)
        ctrlMain.lstMain.Columns.Add("Location", 200, HorizontalAlignment.Left)
        ctrlMain.lstMain.Columns.Add("Department", 150, HorizontalAlignment.Left)
        ctrlMain.lstMain.Columns.Add("Type", 100, HorizontalAlignment.Left)
    End Sub

    ''' <summary>
    ''' Stores the current widths under the setting for the layout being left. Folder, WorkOrders
    ''' and OutlookMode share the standard widths. Search has no case, so widths changed in search
    ''' results are not saved.
    ''' </summary>
    Public Sub SaveColumns(ByVal FolderType As TheFolderType)
        Dim Column As Integer
        ' Before the first folder is shown the list has no columns (ctrlMain_Load clears them):
        ' nothing to keep, and the widths loaded from the settings stay.
        If ctrlMain.lstMain.Columns.Count = 0 Then Exit Sub
        ' In VB the bound is the last index, so Count - 1 gives an array of exactly Count
        ' elements.
        Dim Columns(ctrlMain.lstMain.Columns.Count - 1) As Integer
        For Column = 0 To ctrlMain.lstMain.Columns.Count - 1
            Columns(Column) = ctrlMain.lstMain.Columns(Column).Width
        Next
        Select Case FolderType
            Case TheFolderType.Folder, TheFolderType.WorkOrders
                DataTrack.Settings.ModSettings.ColumnWidths_Standard = Columns
            Case TheFolderType.OutlookMode
                DataTrack.Settings.ModSettings.ColumnWidths_Standard = Columns
            Case TheFolderType.RecycleBin
                DataTrack.Settings.ModSettings.ColumnWidths_RecycleBin = Columns
            Case TheFolderType.Archives
                DataTrack.Settings.ModSettings.ColumnWidths_Archive = Columns
            Case TheFolderType.Users
                DataTrack.Settings.ModSettings.ColumnWidths_Users = Columns
        End Select
    End Sub
    ''' <summary>
    ''' Clears the columns, rebuilds them for FolderType, then applies the stored widths. For
    ''' Search, the layout follows pnlFenraNor.CurrentSearchMode.
    ''' </summary>
    Public Sub RenderColumns(ByVal FolderType As TheFolderType)
        Dim ColumnWidths() As Integer
        ctrlMain.lstMain.Columns.Clear()
        Select Case FolderType
            Case TheFolderType.Folder, TheFolderType.WorkOrders
                ColumnWidths = DataTrack.Settings.ModSettings.ColumnWidths_Standard
                FormatStandardColumns()
            Case TheFolderType.OutlookMode
                ColumnWidths = DataTrack.Settings.ModSettings.ColumnWidths_Standard
                FormatStandardColumns()
            Case TheFolderType.Archives
                ColumnWidths = DataTrack.Settings.ModSettings.ColumnWidths_Archive
                FormatArchiveColumns()
            Case TheFolderType.RecycleBin
                ColumnWidths = DataTrack.Settings.ModSettings.ColumnWidths_RecycleBin
                FormatRecycleBinColumns()
            Case TheFolderType.Users
                ColumnWidths = DataTrack.Settings.ModSettings.ColumnWidths_Users
                FormatUsersColumns()
            Case TheFolderType.Search
                Select Case pnlFenraNor.CurrentSearchMode
                    Case TheSearchMode.WorkOrders
                        ColumnWidths = DataTrack.Settings.ModSettings.ColumnWidths_Standard
                        FormatStandardColumns()
                    Case TheSearchMode.Archives
                        ColumnWidths = DataTrack.Settings.ModSettings.ColumnWidths_Archive
                        FormatArchiveColumns()
                    Case TheSearchMode.Users
                        ColumnWidths = DataTrack.Settings.ModSettings.ColumnWidths_Users
                        FormatUsersColumns()
                    Case TheSearchMode.RecycleBin
                        ColumnWidths = DataTrack.Settings.ModSettings.ColumnWidths_RecycleBin
                        FormatRecycleBinColumns()
                End Select
        End Select
        Dim Column As Integer
        Try
            ' The stored array lines up with the columns by position. If the array is longer than
            ' the column list, the Catch stops the loop and the widths already applied stay. A
            ' shorter array leaves the remaining columns at their defaults. For an unhandled type
            ' or search mode, ColumnWidths stays Nothing, Length throws, and the list is left with
            ' no columns.
            For Column = 0 To ColumnWidths.Length - 1
                ctrlMain.lstMain.Columns(Column).Width = ColumnWidths(Column)
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' FolderType is not read: this overload always builds the standard columns on the given
    ''' ListView and applies the standard widths with the same length rules as above.
    ''' </summary>
    Public Sub RenderColumns(ByVal FolderType As TheFolderType, ByVal ListView As ListView)
        Dim ColumnWidths() As Integer
        ListView.Columns.Clear()
        ColumnWidths = DataTrack.Settings.ModSettings.ColumnWidths_Standard
        FormatStandardColumns(ListView)
        Dim Column As Integer
        Try
            For Column = 0 To ColumnWidths.Length - 1
                ListView.Columns(Column).Width = ColumnWidths(Column)
            Next
        Catch ex As Exception
        End Try
    End Sub

#End Region


End Class
