' Handles logging off, unexpected disconnects and closing of the main form, and rebuilds the main
' list view, folder tree and menus from data the server returns. LogOff, Disconnect and the
' Closing handler follow one teardown order: hide the form, abort the service call, stamp the
' log-off time on the current LogOnInformation, add it to LogOnHistory, then save settings. LogOff
' and Closing first offer to save unsaved work-order or user tabs. The render methods rebuild the
' Send To, Recent Folders and Window menus from shared lists, numbering their captions as access
' keys.
Imports FenraNor.Components.Toolbar
Imports FenraNor.Components.Panel
Imports FenraNor.DataTrack.Forms.modForms
Imports FenraNor.DataTrack.Settings.ModSettings
Imports FenraNor.DataTrack.Management.CurrentSession
Imports FenraNor.DataTrack.RemoteAccess.Service
Imports FenraNor.DataTrack.RemoteAccess.Serialization
Imports FenraNor.DataTrack.Components.CustomClasses
Imports FenraNor.DataTrack.Components.Caching
Imports System.Threading
Imports System.Web.Services.Protocols
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Components.TimelineOperations

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


#End Region

#Region " Variable Declarations "

    ''' <summary>
    ''' Disconnect shows its warning balloon through this icon, and the Closing handler hides it
    ''' before the process ends.
    ''' </summary>
    Public WithEvents notificationIcon As NotifyIcon

#End Region


#Region " Running Processes "

    ''' <summary>
    ''' Sorts once in ascending order by the given column and then detaches the sorter, so items
    ''' added later are not placed in sorted order automatically.
    ''' </summary>
    Sub SortColumn(ByVal Index As Integer)
        Dim ListViewItemSorter As New ListViewColumnSorter

        ListViewItemSorter.Order = SortOrder.Ascending
        ListViewItemSorter.SortColumn = Index
        ctrlMain.lstMain.ListViewItemSorter = ListViewItemSorter
        ctrlMain.lstMain.Sort()
        ' Once the sorter is cleared the list keeps its current order; RefreshListView then
        ' redraws it in that order.
        ctrlMain.lstMain.ListViewItemSorter = Nothing
        RefreshListView(ctrlMain.lstMain)
    End Sub

    ''' <summary>
    ''' e is untyped, so e.Column is resolved at run time; any argument with a Column member works,
    ''' such as a column-click event. Clicking the sorted column again reverses the order, and
    ''' clicking another column sorts it ascending. For example, two clicks on column 2 give
    ''' ascending, then descending. The sorter stays attached to the list, unlike in SortColumn.
    ''' </summary>
    Sub SortListView(ByVal e)
        Dim ListViewItemSorter As ListViewColumnSorter = TryCast(ctrlMain.lstMain.ListViewItemSorter, ListViewColumnSorter)
        If ListViewItemSorter Is Nothing Then ListViewItemSorter = New ListViewColumnSorter

        If e.Column = ListViewItemSorter.SortColumn Then
            If ListViewItemSorter.Order = SortOrder.Ascending Then
                ListViewItemSorter.Order = SortOrder.Descending
            Else
                ListViewItemSorter.Order = SortOrder.Ascending
            End If
        Else
            ListViewItemSorter.SortColumn = e.Column
            ListViewItemSorter.Order = SortOrder.Ascending
        End If

        ctrlMain.lstMain.ListViewItemSorter = ListViewItemSorter
        ctrlMain.lstMain.Sort()
    End Sub

    ''' <summary>
    ''' Logs the user off and returns to the login form, leaving the process running.
    ''' </summary>
    Sub LogOff()

        ' A tab that holds no controls makes Controls(0) throw, and the empty Catch skips that
        ' tab. On the save prompt, OK ends the whole check, so later tabs are not prompted. Cancel
        ' shows the form again and abandons the log off. Any other result moves on to the next
        ' tab.
        For Each TMP As TabPage In tbMain.TabPages
            Try
                If TypeOf TMP.Controls(0) Is ctrlWorkOrder Then
                    Dim CurrentWorkOrder As ctrlWorkOrder = TMP.Controls(0)
                    If CurrentWorkOrder.CurrentChangesSaved = False Then
                        Dim frmSaveChanges As New frmSaveChanges
                        Select Case frmSaveChanges.ShowDialog
                            Case DialogResult.OK
                                Exit For
                            Case DialogResult.Cancel
                                Me.Show()
                                Application.DoEvents()
                                Exit Sub
                        End Select
                    End If
                End If

                If TypeOf TMP.Controls(0) Is ctrlUser Then
                    Dim CurrentUser As ctrlUser = TMP.Controls(0)
                    If CurrentUser.CurrentChangesSaved = False Then
                        Dim frmSaveChanges As New frmSaveChanges
                        Select Case frmSaveChanges.ShowDialog
                            Case DialogResult.OK
                                Exit For
                            Case DialogResult.Cancel
                                Me.Show()
                                Application.DoEvents()
                                Exit Sub
                        End Select
                    End If
                End If
            Catch ex As Exception

            End Try
        Next

        ' The form is hidden before the teardown, and DoEvents lets the hide repaint at once.
        Me.Hide()
        Application.DoEvents()

        ' Property windows are only hidden here, not closed, before the list that tracks them is
        ' emptied.
        For Each TMP As frmProperties In WindowList_Properties
            If Not TMP Is Nothing Then
                TMP.Hide()
            End If
        Next

        WindowList_Properties.Clear()

        ' Only work-order tabs are removed. User tabs and other tabs stay open for the next
        ' session.
        For Each TMP As TabPage In tbMain.TabPages
            If TMP.Controls.Count > 0 Then
                If TypeOf TMP.Controls(0) Is ctrlWorkOrder Then
                    tbMain.TabPages.Remove(TMP)
                End If
            End If
        Next

        ' DialogResult is reset to None before the login form is shown again, so a result left
        ' from an earlier use does not carry over.
        DataTrack.Forms.modForms.frmLogin.DialogResult = DialogResult.None
        DataTrack.Forms.modForms.frmLogin.Show()
        DataTrack.Forms.modForms.frmLogin.RenderFrmLogin(Nothing, TheConnectionError.ConnectionError)
        Application.DoEvents()


        ' These tray menu entries stay disabled while no one is logged on.
        mnuCtxtShowHideDT.Enabled = False
        mnuCtxtExit.Enabled = False

        ' The work-order thread is set to Nothing after the abort, so the Is Nothing check shows
        ' that no fetch is running.
        service.Abort()

        If Not GetWorkOrdersThread Is Nothing Then
            GetWorkOrdersThread.Abort()
            GetWorkOrdersThread = Nothing
        End If


        ' The finished session record goes into the history. A new LogOnInformation then replaces
        ' it, so the next log-on starts from an empty record.
        modCurrentSession.LogOnInformation.Log_TimeLoggedOff = Now
        LogOnHistory.Add(modCurrentSession.LogOnInformation)
        modCurrentSession.LogOnInformation = New DataTrack.Components.LogOnInformation

        ' The server is told of the disconnect only when a client object exists and its State is
        ' 1.
        If Not CurrentClient Is Nothing Then
            If CurrentClient.State = 1 Then
                Server_DisconnectClient(DataTrack.Settings.ModSettings.ClientProperties.Client_GUID)
            End If
        End If

        ' Column widths for the current folder type go into the settings before those settings are
        ' saved.
        SaveColumns(CurrentFolderType)
        SaveSettings()
    End Sub

    ''' <summary>
    ''' Runs when the connection is lost. Unlike LogOff, it does not prompt about unsaved tabs, and
    ''' it leaves property windows and open tabs as they are. It also skips saving the column
    ''' layout.
    ''' </summary>
    Sub Disconnect()

        Me.Hide()

        ' The client GUID is cleared before the server notice below, so that call gets Nothing as
        ' its GUID.
        DataTrack.Settings.ModSettings.ClientProperties.Client_GUID = Nothing

        ' The last argument, 25000, is the balloon's display time passed to the icon's
        ' ShowBalloon.
        notificationIcon.ShowBalloon(NotifyIcon.EBalloonIcon.Error, "You have been unexpectedly disconnected from the server and have been logged off." & vbNewLine & vbNewLine & _
                                               "This could have been caused by a lack of connectivity to the network or a manual disconnect by the DataTrack Server.", "Unexpected Disconnect", 25000)

        DataTrack.Forms.modForms.frmLogin.Show()
        DataTrack.Forms.modForms.frmLogin.RenderFrmLogin(Nothing, TheConnectionError.ConnectionError)
        mnuCtxtShowHideDT.Enabled = False
        mnuCtxtExit.Enabled = False

        service.Abort()

        If Not GetWorkOrdersThread Is Nothing Then
            GetWorkOrdersThread.Abort()
            GetWorkOrdersThread = Nothing
        End If


        modCurrentSession.LogOnInformation.Log_TimeLoggedOff = Now
        LogOnHistory.Add(modCurrentSession.LogOnInformation)
        modCurrentSession.LogOnInformation = New DataTrack.Components.LogOnInformation

        If Not CurrentClient Is Nothing Then
            If CurrentClient.State = 1 Then
                Server_DisconnectClient(DataTrack.Settings.ModSettings.ClientProperties.Client_GUID)
            End If
        End If

        SaveSettings()

    End Sub

    ''' <summary>
    ''' Runs as the form closes and ends the whole process.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' The form is hidden before the save prompts. Choosing Cancel in a prompt shows it again
        ' and sets e.Cancel to keep it open.
        Me.Hide()
        Application.DoEvents()

        For Each TMP As TabPage In tbMain.TabPages
            Try
                If TypeOf TMP.Controls(0) Is ctrlWorkOrder Then
                    Dim CurrentWorkOrder As ctrlWorkOrder = TMP.Controls(0)
                    If CurrentWorkOrder.CurrentChangesSaved = False Then
                        Dim frmSaveChanges As New frmSaveChanges
                        Select Case frmSaveChanges.ShowDialog
                            Case DialogResult.OK
                                Exit For
                            Case DialogResult.Cancel
                                Me.Show()
                                Application.DoEvents()
                                e.Cancel = True
                                Exit Sub
                        End Select
                    End If
                End If

                If TypeOf TMP.Controls(0) Is ctrlUser Then
                    Dim CurrentUser As ctrlUser = TMP.Controls(0)
                    If CurrentUser.CurrentChangesSaved = False Then
                        Dim frmSaveChanges As New frmSaveChanges
                        Select Case frmSaveChanges.ShowDialog
                            Case DialogResult.OK
                                Exit For
                            Case DialogResult.Cancel
                                Me.Show()
                                Application.DoEvents()
                                e.Cancel = True
                                Exit Sub
                        End Select
                    End If
                End If
            Catch ex As Exception

            End Try
        Next

        ' Unlike LogOff, the session record is not replaced here, because the process ends right
        ' after.
        service.Abort()


        modCurrentSession.LogOnInformation.Log_TimeLoggedOff = Now
        LogOnHistory.Add(modCurrentSession.LogOnInformation)

        notificationIcon.Visible = False
        ' The toolbar band is removed only if it is still registered, so a second removal is never
        ' attempted.
        If SystemBar.Bands.IndexOf(tlbar) <> -1 Then SystemBar.Bands.Remove(tlbar)

        FirstRun = False


        BackgroundProcess.Abort()
        ' End follows and stops the process at once, so every save and abort must happen before
        ' it; the column widths go into the settings before they are saved.
        SaveColumns(CurrentFolderType)
        SaveSettings()


        End

    End Sub

#End Region


#Region " Functions "

    ''' <summary>
    ''' Joins the elements from index 1 through Length minus 2, skipping the first and last, and
    ''' adds a space after each. For example, {"a","b","c","d"} gives "b c ". An array of two or
    ''' fewer elements never enters the loop and returns Nothing. A null array throws, and the Catch
    ''' returns "".
    ''' </summary>
    Function GenerateWorkOrderCriteriaString(ByVal Wo() As Object) As String
        Try
            Dim TMP As String
            Dim X As Integer
            For X = 1 To Wo.Length - 2
                TMP = TMP & Wo(X) & " "
            Next
            Return TMP
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns the first tab whose work-order control has the given ID, or Nothing if none does. A
    ''' tab with no controls throws in the inner Try and is skipped.
    ''' </summary>
    Function GetWorkOrderTabPage(ByVal WoID As Integer) As TabPage
        Try
            For Each TMP As TabPage In tbMain.TabPages
                Try
                    If TypeOf TMP.Controls(0) Is ctrlWorkOrder Then
                        Dim WorkOrderControl As ctrlWorkOrder = TMP.Controls(0)
                        If WorkOrderControl.CurrentWorkOrderID = WoID Then Return TMP
                    End If
                Catch ex As Exception

                End Try
            Next
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Matches the user name case-insensitively by lower-casing both sides. If either name is
    ''' Nothing, the comparison throws and is caught, so that tab is skipped; a Nothing argument
    ''' therefore returns Nothing.
    ''' </summary>
    Function GetUserTabPage(ByVal UserName As String) As TabPage
        Try
            For Each TMP As TabPage In tbMain.TabPages
                Try
                    If TypeOf TMP.Controls(0) Is ctrlUser Then
                        Dim UserControl As ctrlUser = TMP.Controls(0)
                        If UserControl.CurrentTemporaryUserName.ToLower = UserName.ToLower Then Return TMP
                    End If
                Catch ex As Exception

                End Try
            Next
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

#End Region


#Region " Sub's "

    ''' <summary>
    ''' Collection(0) holds the serialized folder header. Each later element is an Object() block
    ''' whose first entry names the item kind. Without a header that deserializes, no items are
    ''' added.
    ''' </summary>
    Sub RenderItems(ByVal Collection() As Object)
        Try
            If Not Collection Is Nothing Then

                CurrentFolderHeader = GetDeserializedClass(Collection(0), GetType(FolderHeader))

                If Not CurrentFolderHeader Is Nothing Then

                    ctrlMain.lstMain.EndUpdate()
                    ctrlMain.lstMain.BeginUpdate()

                    If Collection.Length > 1 Then
                        ' VB sizes arrays by upper bound, so this array has Collection.Length
                        ' slots while only Length minus 1 are copied. For a 4-element Collection,
                        ' slots 0 to 2 get items 1 to 3. Slot 3 stays Nothing and the check below
                        ' skips it.
                        Dim ManipCollection(Collection.Length - 1) As Object
                        Array.Copy(Collection, 1, ManipCollection, 0, Collection.Length - 1)

                        Dim TMP As Object
                        Dim Block As Object()

                        For Each Block In ManipCollection
                            If Not Block Is Nothing Then
                                TMP = Block(0)
                                ' Blocks with any other first entry are ignored.
                                Select Case TMP
                                    Case "Work Order"
                                        AddWorkOrderToListView(Block, False, False, False)
                                    Case "File Folder"
                                        AddFolderToListView(Block)
                                    Case "Archive"
                                        AddArchiveToListView(Block)
                                    Case "User"
                                        AddUserToListView(Block, False)
                                End Select
                            End If
                        Next
                    End If
                End If
            End If
        Catch ex As Exception
        End Try

        ' Runs after the Try, so the list repaints and the post-retrieval steps run even when
        ' Collection is Nothing or rendering failed.
        ctrlMain.lstMain.EndUpdate()
        RenderPostRetrievalOperations()
    End Sub

    ''' <summary>
    ''' Builds the tree depth-first. In each listing, index 0 is the node text, 2 the folder type
    ''' and 3 the child listings. The Tag keeps the whole listing.
    ''' </summary>
    Sub RenderFolders(ByVal FolderCollection() As Object, ByVal Collection As System.Windows.Forms.TreeNodeCollection)
        If FolderCollection Is Nothing Then Exit Sub

        Dim CurrentListing() As Object
        Dim TreeViewNode As TreeNode

        For Each CurrentListing In FolderCollection
            If Not CurrentListing Is Nothing Then
                TreeViewNode = New TreeNode
                TreeViewNode.Text = CurrentListing(0)
                TreeViewNode.Tag = CurrentListing

                ' Children are built before their parent is added. A Nothing child listing ends
                ' the recursion at the first check.
                RenderFolders(CurrentListing(3), TreeViewNode.Nodes)
                Collection.Add(TreeViewNode)

                ' Folder types not listed here keep the node's default image index.
                Select Case CInt(CurrentListing(2))
                    Case TheFolderType.Archives
                        TreeViewNode.SelectedImageIndex = 30
                        TreeViewNode.ImageIndex = 30
                    Case TheFolderType.RecycleBin
                        TreeViewNode.SelectedImageIndex = 32
                        TreeViewNode.ImageIndex = 32
                    Case TheFolderType.WorkOrders
                        TreeViewNode.SelectedImageIndex = 29
                        TreeViewNode.ImageIndex = 29
                    Case TheFolderType.Folder
                        TreeViewNode.SelectedImageIndex = 0
                        TreeViewNode.ImageIndex = 0
                    Case TheFolderType.Users
                        TreeViewNode.SelectedImageIndex = 31
                        TreeViewNode.ImageIndex = 31
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Removes each given item from the main list, then switches to the first tab.
    ''' </summary>
    Sub RenderDeletion(ByVal DeletionArray As ArrayList)
        Dim X As Integer

        For X = 0 To DeletionArray.Count - 1
            ctrlMain.lstMain.Items.Remove(DeletionArray(X))
        Next

        tbMain.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Each Send To path gets a caption of "&amp;" plus its 1-based position, so the second path
    ''' reads "&amp;2   path". Because IndexOf finds the first match, duplicate paths share a
    ''' number.
    ''' </summary>
    Sub RenderSendToMenu()
        If DataTrack.Settings.ModSettings.EnableSendTo Then
            mnuSendTo.Items.Clear()

            Dim CurrentPath As Object, TmpDirectory As DraderelBarItem
            For Each CurrentPath In SendToItems
                TmpDirectory = New DraderelBarItem
                TmpDirectory.Image = FenraNor.DataTrack.Forms.modForms.frmMain.ImagingComponent.img16Folder.ItemImage
                TmpDirectory.Tag = CurrentPath
                TmpDirectory.Caption = "&" & SendToItems.IndexOf(CurrentPath) + 1 & "   " & CurrentPath
                AddHandler TmpDirectory.Click, AddressOf mnuSendToItemClick
                mnuSendTo.Items.Add(TmpDirectory)
            Next

            If mnuSendTo.Items.Count = 0 Then
                Dim TMP As New DraderelBarItem
                TMP.Enabled = False
                TMP.Caption = "(Empty)"
                mnuSendTo.Items.Add(TMP)
            End If

            ' The separator is inserted at 0 first and the archive entry after it, so the archive
            ' entry ends up first and the separator second.
            If EnableSendToArchive Then
                mnuSendTo.Items.Insert(0, mnuSep)
                mnuSendTo.Items.Insert(0, mnuSendToArchive)
            End If

            mnuSendTo.Visible = True
        Else
            mnuSendTo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Lists at most the first ten recent folders, picks an icon for the four fixed paths, and
    ''' checks the one equal to CurrentDirectory.
    ''' </summary>
    Sub RenderRecentFoldersMenu()
        mnuRecentDirectories.Items.Clear()
        Dim TmpDirectory As String
        Try
            If WindowList_RecentFolders.Count > 0 Then
                For Each TmpDirectory In WindowList_RecentFolders
                    If WindowList_RecentFolders.IndexOf(TmpDirectory) < 10 Then
                        Dim ThisDirectory As New DraderelBarItem
                        ThisDirectory.Caption = "&" & WindowList_RecentFolders.IndexOf(TmpDirectory) + 1 & "   " & TmpDirectory

                        Select Case TmpDirectory
                            Case "\Work Orders"
                                ThisDirectory.Image = ImagingComponent.img16WorkOrders.ItemImage
                            Case "\Archives"
                                ThisDirectory.Image = ImagingComponent.img16Archives.ItemImage
                            Case "\Users"
                                ThisDirectory.Image = ImagingComponent.img16Users.ItemImage
                            Case "\Recycle Bin"
                                ThisDirectory.Image = ImagingComponent.img16RecycleBin.ItemImage
                            Case Else
                                ThisDirectory.Image = ImagingComponent.img16Folder.ItemImage
                        End Select

                        ThisDirectory.Tag = TmpDirectory
                        If TmpDirectory = CurrentDirectory Then ThisDirectory.Checked = True
                        AddHandler ThisDirectory.Click, AddressOf OnMnuRecentFoldersItemClick
                        mnuRecentDirectories.Items.Add(ThisDirectory)
                    End If
                Next
            Else
                Dim TMP As New DraderelBarItem
                TMP.Caption = "(Empty)"
                TMP.Enabled = False
                mnuRecentDirectories.Items.Add(TMP)
            End If
        Catch ex As Exception
            Dim TMP As New DraderelBarItem
            TMP.Caption = "(Empty)"
            TMP.Enabled = False
            mnuRecentDirectories.Items.Add(TMP)
        End Try

        ' The separator and the clear command are added in every case, including when the list is
        ' empty or an error occurred.
        mnuRecentDirectories.Items.Add(mnuSep)
        mnuRecentDirectories.Items.Add(mnuClearRecentDirectories)
    End Sub

    ''' <summary>
    ''' Rebuilds WindowList_Menu from the open tabs and numbers the selected tab first, so it gets
    ''' "&amp;1" and the check mark.
    ''' </summary>
    Sub RenderWindowList()
        Cursor.Current = Cursors.WaitCursor
        mnuWindow.Items.Clear()
        WindowList_Menu.Clear()

        Dim TabPage As TabPage

        With mnuWindow
            .Items.Add(mnuCloseAll)
            .Items.Add(mnuSep)

            For Each TabPage In tbMain.TabPages
                If WindowList_Menu.IndexOf(TabPage) = -1 Then
                    WindowList_Menu.Add(TabPage)
                End If
            Next

            ' Moving the selected tab to index 0 makes it the checked item at the top of the menu.
            WindowList_Menu.Remove(tbMain.SelectedTab)
            WindowList_Menu.Insert(0, tbMain.SelectedTab)

            For Each TabPage In WindowList_Menu
                ' At most ten tabs are listed, and only those still open in tbMain.
                If WindowList_Menu.IndexOf(TabPage) < 10 AndAlso tbMain.TabPages.IndexOf(TabPage) > -1 Then
                    Dim WindowItem As New DraderelBarItem

                    ' Alt+Q goes to whichever tab is first in tbMain, not to the first menu entry.
                    If tbMain.TabPages.IndexOf(TabPage) = 0 Then
                        WindowItem.Shortcut = Keys.Alt Or Keys.Q
                    End If

                    ' A work-order tab whose summary is not blank shows that summary after its
                    ' title.
                    If TypeOf TabPage.Controls(0) Is ctrlWorkOrder Then
                        If CType(TabPage.Controls(0), ctrlWorkOrder).txtSummary.Text.Trim.Length > 0 Then
                            WindowItem.Caption = "&" & WindowList_Menu.IndexOf(TabPage) + 1 & " " & TabPage.Text & ":  " & CType(TabPage.Controls(0), ctrlWorkOrder).txtSummary.Text
                        Else
                            WindowItem.Caption = "&" & WindowList_Menu.IndexOf(TabPage) + 1 & " " & TabPage.Text
                        End If
                    Else
                        WindowItem.Caption = "&" & WindowList_Menu.IndexOf(TabPage) + 1 & " " & TabPage.Text
                    End If

                    If WindowList_Menu.IndexOf(TabPage) = 0 Then WindowItem.Checked = True

                    WindowItem.Tag = TabPage
                    AddHandler WindowItem.Click, AddressOf WindowListItem_Clicked
                    .Items.Add(WindowItem)
                End If
            Next

            .Items.Add(mnuSep)
            .Items.Add(mnuWindows)
            mnuWindows.Default = True
        End With
        Cursor.Current = Cursors.Default
    End Sub


#End Region

End Class
