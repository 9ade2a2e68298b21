Imports FenraNor.DataTrack.Management.CurrentSession
Imports FenraNor.DataTrack.Global.General
Imports FenraNor.ColorScheme
Imports System.IO
Imports FenraNor.ToolboxItems
Imports FenraNor.DataTrack.Management
Imports FenraNor.DataTrack.WorkOrders
Imports FenraNor.DataTrack.Conversations
Imports FenraNor.DataTrack.ReportGeneration
Imports FenraNor.DataTrack.Communication
Imports FenraNor.DataTrack.RealTimeCommunication
Imports FenraNor.DataTrack.Signatures
Imports FenraNor.DataTrack.Archives
Imports FenraNor.Components.Toolbar
Imports FenraNor.Components.Toolbar.DraderelBarItem

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Declarations "

    'The Clipboard
    'The ArrayList of forms that have been opened for the given frmWorkOrderDetails
    'The ArrayList of forms that have been opened for the given frmArchiveDetails

#End Region

#Region " Accessors "

#End Region

#Region " Item Controls "

#Region " Add "

    Public Sub User_Add()
        'If the user has permission, set the current user restrictions to user restrictions and add new user
        If CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions.Allow_usersAdd Then

            ' i is the suffix tried for the new tab name. A value of 0 means the plain "New User"
            ' with no number.
            Dim i As Integer = 0

            'Add a new tabpage to show the current user
            Dim tbp As New TabPage
            tbp.BackColor = Color_FormBackColor

            'Start the search over whenever the name is already taken
FindFreeName:
            ' Each GoTo restarts the scan from the first tab with the next suffix, so a name is
            ' accepted only after a full pass finds no tab with that text. For example, with tabs
            ' "New User" and "New User (1)" open, i goes 0, 1, 2 and the new tab is named "New
            ' User (2)".
            For Each tbpSearch As TabPage In tbMain.TabPages
                Select Case i
                    Case 0
                        If tbpSearch.Text = "New User" Then
                            i += 1
                            GoTo FindFreeName
                        Else
                            tbp.Text = "New User"
                        End If
                    Case Else
                        If tbpSearch.Text = "New User (" & i & ")" Then
                            i += 1
                            GoTo FindFreeName
                        Else
                            tbp.Text = "New User (" & i & ")"
                        End If
                End Select
            Next

            'ADD USER TAB
            'The tabpage is ready to be used
            Dim CurrentUser As ctrlUser
            'Instantiate the ctrlUser with basic info
            CurrentUser = New ctrlUser(tbp, tbp.Text, TheCurrentMode.Add, CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions)
            'Add it to tbMain

            tbp.Controls.Add(CurrentUser)
            'Set it's docking style to Fill because we want the ctrlUser to fill in the tab page.
            CurrentUser.Dock = DockStyle.Fill

            tbMain.TabPages.Add(tbp)
            tbMain.SelectedTab = tbp

            ' The username field gets focus after the tab is selected, so typing starts there.
            CurrentUser.txtUsername.Select()

        Else
            'If the user doesn't have permission, show a security dialog
            Dim frmSecurityDialog As New frmSecurityDialog()
            frmSecurityDialog.ShowDialog()
        End If
    End Sub


    ''' <summary>
    ''' No work is done without the manageArchives permission. The security dialog is shown instead.
    ''' </summary>
    Public Sub Archive_Add()
        'Creates a new archive based on the current WorkOrderFilters
        If CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions.Allow_manageArchives Then
            Dim frmArchiveAddEdit As New frmArchiveAddEdit
            frmArchiveAddEdit.ShowDialog()
        Else
            Dim frmSecurityDialog As New frmSecurityDialog()
            frmSecurityDialog.ShowDialog()
        End If
    End Sub

#End Region

#Region " Open "

    Public Sub Open_RecycleBinItem()
        For Each li As ListViewItem In ctrlMain.lstMain.SelectedItems
            'Only work if the user clicks on a Work Order and not a user
            If TypeOf (li.Tag) Is String Then
                'Try to search the WindowList for a frmWorkOrderDetails with the CurrentWorkOrderID
                Dim frmDetails As frmWorkOrderDetails

                For Each frmDetails In WindowList_WorkOrderDetails
                    Try
                        'If it already exists then bring it to the front and set it's WindowState to Normal.
                        If Not (frmDetails Is Nothing) Then
                            ' Subitem 1 holds the work order ID as text. An exception while
                            ' checking one window only skips that window, and the search goes on.
                            If frmDetails.WorkOrderID = CDbl(li.SubItems(1).Text) Then
                                frmDetails.BringToFront()
                                frmDetails.WindowState = FormWindowState.Normal
                                ' The matching window is brought forward and no second window is
                                ' created for the same work order.
                                GoTo NextItem
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                Next

                'Initialize the frmWorkOrderDetails
                Dim WorkOrderDetails As New frmWorkOrderDetails(TheRetrievalType.RecycleBin)

                'Set the CurrentWorkOrderID set and add it to the WindowsList
                WorkOrderDetails.WorkOrderID = CType(li.SubItems(1).Text, Integer)

                'Allow the user to minimize it
                WorkOrderDetails.MinimizeBox = True

                'Add a handler so that when WorkOrderDetails is closed, the form will automatically remove itself
                AddHandler WorkOrderDetails.Closed, AddressOf OnFrmDetailsClose

                WorkOrderDetails.StartPosition = Windows.Forms.FormStartPosition.WindowsDefaultLocation

                'Show the form and add it to WindowList
                WorkOrderDetails.Show()

                ' The window joins the list only after Show. Later calls search this list to reuse
                ' it instead of opening a duplicate.
                WindowList_WorkOrderDetails.Add(WorkOrderDetails)
            End If
NextItem:
        Next
    End Sub

    Public Sub Open_WorkOrderItem(Optional ByVal ListView As ListView = Nothing)
        If CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions.Allow_editWorkOrders Then
            If ListView Is Nothing Then
                ListView = ctrlMain.lstMain
            End If

            ' An exception for one selected item is shown to the user and the remaining selected
            ' items still open. For example, a subitem text that does not convert to Integer.
            Try
                'Select the first show tab
                tbMain.SelectedIndex = 0
                ' This lets the switch to the first tab take effect before the work order tabs are
                ' created.
                Application.DoEvents()
                For Each li As ListViewItem In ListView.SelectedItems
                    Try
                    'Only work if the user clicks on a Work Order and not a user
                    If TypeOf (li.Tag) Is String Then
                        ' Only the last selected item passes True. An already open tab is brought
                        ' forward only for that item, so the loop ends on it. Newly created tabs
                        ' are always selected. For example, with 3 selected items, indexes 0 and 1
                        ' pass False and index 2 passes True.
                        If ListView.SelectedItems.IndexOf(li) = ListView.SelectedItems.Count - 1 Then
                            Open_WorkOrderItem(CType(li.SubItems(1).Text, Integer), True)
                        Else
                            Open_WorkOrderItem(CType(li.SubItems(1).Text, Integer), False)
                        End If
                    End If
                    Catch ex As Exception
                        System.Windows.Forms.MessageBox.Show(ex.Message, System.Windows.Forms.Application.ProductName, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                    End Try
                Next
            Catch ex As Exception
            End Try

        Else
            Dim frmSecurityDialog As New frmSecurityDialog()
            frmSecurityDialog.ShowDialog()
        End If
    End Sub

    Public Sub Open_WorkOrderItem(ByVal WoID As Integer, ByVal SelectTabIfAlreadyOpened As Boolean)
        For Each tbp As TabPage In tbMain.TabPages
            'If the tabpage was Work Order
            If TypeOf (tbp.Controls(0)) Is ctrlWorkOrder Then
                Dim CurrentWorkOrder As ctrlWorkOrder = CType(tbp.Controls(0), ctrlWorkOrder)
                'Then search for the tabpage with a CurrentWorkOrderID of WoID
                If CurrentWorkOrder.CurrentWorkOrderID = WoID Then
                    'If this tabpage is found, then select it and exit sub
                    If SelectTabIfAlreadyOpened Then
                        tbMain.SelectedTab = tbp
                    End If
                    ' An already open work order is neither reloaded nor duplicated, even when it
                    ' is not selected.
                    Exit Sub
                End If
            End If
        Next

        'Add a new tabpage to show the work order
        Dim tbp2 As New TabPage

        Dim CurrentWorkOrder2 As ctrlWorkOrder
        'Instantiate the ctrlWorkOrder
        CurrentWorkOrder2 = New ctrlWorkOrder(tbp2, WoID, CurrentSession.modCurrentSession.CurrentUser)

        'INSERT WORK ORDER TAB
        tbp2.Text = "Work Order #" & WoID
        'Add it to tbMain and add CurrentWorkOrder2 to it
        tbMain.TabPages.Add(tbp2)
        ' The control is added after the tab page is in tbMain. The search above finds it as
        ' Controls(0).
        tbp2.Controls.Add(CurrentWorkOrder2)
        'Set it's docking style to Fill because we want the ctrlWorkOrder to fill in the tab page.
        CurrentWorkOrder2.Dock = DockStyle.Fill
        'Select the tab page
        tbMain.SelectedTab = tbp2
        'Update the rest controls
        Application.DoEvents()

        ' The load runs only after the tab is selected and DoEvents has run, so the control is
        ' laid out and visible while the data loads.
        CurrentWorkOrder2.GetWorkOrder()
        CurrentWorkOrder2.txtSummary.Select()
    End Sub

    Public Sub Open_UserItem()
        Try
            'Select the first show tab
            tbMain.SelectedIndex = 0

            For Each li As ListViewItem In ctrlMain.lstMain.SelectedItems
                Try
                'Only work if the user clicks on a User and not a work order
                If Not (TypeOf (li.Tag) Is String) Then
                    'Then try to search the available tabs for a user with the same UserID
                    Dim CurrentUser2 As ctrlUser

                    For Each tbp As TabPage In tbMain.TabPages
                        'If the tabpage was User
                        If TypeOf (tbp.Controls(0)) Is ctrlUser Then
                            CurrentUser2 = CType(tbp.Controls(0), ctrlUser)
                            'Then search for the tabpage with the UserID of CurrentUser.CurrentUsername
                            If CurrentUser2.CurrentTemporaryUserName.ToLower = li.Text.ToLower Then
                                ' An already open user tab is re-rendered with the session user's
                                ' restrictions. This replaces any restrictions it got from
                                ' Open_UserItemAs.
                                CurrentUser2.CurrentUserSecurityRestrictions = CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions
                                CurrentUser2.RenderSecurityRestrictions()
                                ' Only the last selected item's existing tab is selected, so the
                                ' loop ends on that tab.
                                If ctrlMain.lstMain.SelectedItems.IndexOf(li) = ctrlMain.lstMain.SelectedItems.Count - 1 Then
                                    tbMain.SelectedTab = tbp
                                End If
                                GoTo NextItem
                            End If
                        End If
                    Next

                    'ADD USER TAB
                    'Add a new tabpage to show the current user
                    Dim tbp3 As New TabPage

                    'The tabpage is ready to be used
                    Dim CurrentUser3 As ctrlUser
                    'Instantiate the ctrlUser with basic info
                    CurrentUser3 = New ctrlUser(tbp3, li.Text, TheCurrentMode.Edit, CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions)
                    'Add it to tbMain
                    tbp3.Text = li.Text
                    tbMain.TabPages.Add(tbp3)
                    tbp3.Controls.Add(CurrentUser3)
                    'Set it's docking style to Fill because we want the ctrlUser to fill in the tab page.
                    CurrentUser3.Dock = DockStyle.Fill
                    'Select the tab page
                    tbMain.SelectedTab = tbp3

                    CurrentUser3.txtUsername.Select()
                End If
                Catch ex As Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message, System.Windows.Forms.Application.ProductName, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                End Try
NextItem:
            Next
        Catch ex As Exception

        End Try
    End Sub

    Public Sub Open_ArchiveItem()
        ' The Catch below swallows every exception, so the cursor reset at the end is always
        ' reached.
        Cursor.Current = Cursors.WaitCursor

        Try
            For Each li As ListViewItem In ctrlMain.lstMain.SelectedItems
                'Try to search the WindowList for a frmArchiveDetails with the CurrentArchiveID
                Dim frmDetails As frmArchiveDetails

                For Each frmDetails In WindowList_ArchiveDetails
                    Try
                        'If it already exists then show it, set it's WindowState to Normal and bring it to the front.
                        If Not (frmDetails Is Nothing) Then
                            ' Archive windows are matched by archive name, not by an ID.
                            If frmDetails.Archive_Name = li.Text Then
                                frmDetails.Show()
                                frmDetails.WindowState = FormWindowState.Normal
                                frmDetails.BringToFront()
                                GoTo NextItem
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                Next

                'Initialize the frmArchiveDetails
                Dim ArchiveDetails As New frmArchiveDetails

                'Set the CurrentArchiveID set and add it to the WindowsList
                ArchiveDetails.Archive_Name = li.Text

                'Show the form and add it to WindowList
                ArchiveDetails.Show()

                WindowList_ArchiveDetails.Add(ArchiveDetails)
NextItem:
            Next
        Catch ex As Exception
        End Try

        Cursor.Current = Cursors.Default
    End Sub

#Region " Beta "

    Public Sub Open_WorkOrderItemAs()
        If ctrlMain.lstMain.SelectedItems.Count > 0 Then

            Dim AuthenticationForm As New frmAuthentication

            ' Only OK from the authentication dialog opens anything. Any other result leaves the
            ' tabs unchanged.
            Select Case AuthenticationForm.ShowDialog()
                Case Windows.Forms.DialogResult.OK
                    Application.DoEvents()

                    For Each li As ListViewItem In ctrlMain.lstMain.SelectedItems
                        'Only work if the user clicks on a Work Order and not a user
                        If TypeOf (li.Tag) Is String Then
                            'Then try to search the available tabs for a work order with the lis.
                            Dim CurrentWorkOrder2 As ctrlWorkOrder

                            For Each tbp As TabPage In tbMain.TabPages
                                'If the tabpage was Work Order
                                If TypeOf (tbp.Controls(0)) Is ctrlWorkOrder Then
                                    CurrentWorkOrder2 = CType(tbp.Controls(0), ctrlWorkOrder)
                                    'Then search for the tabpage with a CurrentWorkOrderID of WoID
                                    If CurrentWorkOrder2.CurrentWorkOrderID = CType(li.SubItems(1).Text, Double) Then
                                        ' An already open work order switches to the authenticated
                                        ' user, and its restrictions are re-rendered for that
                                        ' user.
                                        CurrentWorkOrder2.CurrentUser = AuthenticationForm.CurrentUser
                                        CurrentWorkOrder2.RenderRestrictionSettings()
                                        'If the TabPage is already open, then only select it if it's the last selected item.
                                        'This way the code can automatically select the last tabpage when the loop is done.
                                        If ctrlMain.lstMain.SelectedItems.IndexOf(li) = ctrlMain.lstMain.SelectedItems.Count - 1 Then
                                            tbMain.SelectedTab = tbp
                                        End If
                                        GoTo NextItem
                                    End If
                                End If
                            Next

                            'INSERT WORK ORDER TAB
                            'Add a new tabpage to show the work order
                            Dim tbp2 As New TabPage

                            'The tabpage is ready to be used
                            Dim CurrentWorkOrder3 As ctrlWorkOrder
                            'Instantiate the ctrlWorkOrder
                            CurrentWorkOrder3 = New ctrlWorkOrder(tbp2, CType(li.SubItems(1).Text, Integer), AuthenticationForm.CurrentUser)
                            tbp2.Text = "Work Order #" & li.SubItems(1).Text
                            'Add it to tbMain and add CurrentWorkOrder3 to it
                            tbMain.TabPages.Add(tbp2)
                            tbp2.Controls.Add(CurrentWorkOrder3)
                            'Set it's docking style to Fill because we want the ctrlWorkOrder to fill in the tab page.
                            CurrentWorkOrder3.Dock = DockStyle.Fill
                            'Select the tab page
                            tbMain.SelectedTab = tbp2
                            'Update the rest controls
                            Application.DoEvents()

                            ' The load runs after the tab is selected and DoEvents has run, as in
                            ' Open_WorkOrderItem.
                            CurrentWorkOrder3.GetWorkOrder()
                        End If
NextItem:
                    Next

            End Select
        End If
    End Sub

    Public Sub Open_UserItemAs()
        If ctrlMain.lstMain.SelectedItems.Count > 0 Then

            Dim AuthenticationForm As New frmAuthentication

            Select Case AuthenticationForm.ShowDialog()
                Case Windows.Forms.DialogResult.OK
                    Application.DoEvents()

                    Try
                        'Select the first show tab
                        tbMain.SelectedIndex = 0
                        'Update rest of controls
                        Application.DoEvents()

                        For Each li As ListViewItem In ctrlMain.lstMain.SelectedItems
                            'Only work if the user clicks on a User and not a work order
                            If Not (TypeOf (li.Tag) Is String) Then
                                'Then try to search the available tabs for a user with the same UserID
                                Dim CurrentUser2 As ctrlUser

                                For Each tbp As TabPage In tbMain.TabPages
                                    'If the tabpage was User
                                    If TypeOf (tbp.Controls(0)) Is ctrlUser Then
                                        CurrentUser2 = CType(tbp.Controls(0), ctrlUser)
                                        'Then search for the tabpage with the UserID of CurrentUser.CurrentUsername
                                        If CurrentUser2.CurrentTemporaryUserName.ToLower = li.Text.ToLower Then
                                            ' An already open user tab takes the authenticated
                                            ' user's restrictions in place of the ones it was
                                            ' opened with.
                                            CurrentUser2.CurrentUserSecurityRestrictions = AuthenticationForm.CurrentUserSecurityRestrictions
                                            CurrentUser2.RenderSecurityRestrictions()
                                            If ctrlMain.lstMain.SelectedItems.IndexOf(li) = ctrlMain.lstMain.SelectedItems.Count - 1 Then
                                                tbMain.SelectedTab = tbp
                                            End If
                                            GoTo NextItem
                                        End If
                                    End If
                                Next

                                'ADD USER TAB
                                'Add a new tabpage to show the current user
                                Dim tbp3 As New TabPage

                                'The tabpage is ready to be used
                                Dim CurrentUser3 As ctrlUser
                                'Instantiate the ctrlUser with basic info
                                CurrentUser3 = New ctrlUser(tbp3, li.Text, TheCurrentMode.Edit, AuthenticationForm.CurrentUserSecurityRestrictions)
                                'Add it to tbMain
                                tbp3.Text = li.Text
                                tbMain.TabPages.Add(tbp3)
                                tbp3.Controls.Add(CurrentUser3)
                                'Set it's docking style to Fill because we want the ctrlUser to fill in the tab page.
                                CurrentUser3.Dock = DockStyle.Fill
                                'Select the tab page
                                tbMain.SelectedTab = tbp3

                                CurrentUser3.txtUsername.Select()
                                Application.DoEvents()
                            End If
NextItem:
                        Next
                    Catch ex As Exception
                    End Try
            End Select
        End If
    End Sub

#End Region

#End Region

#Region " Delete "

    Public Sub Item_Open()
        If ctrlMain.lstMain.SelectedItems.Count > 0 Then
            ' The folder type decides the item kind. In SearchResults the search mode decides
            ' instead.
            Select Case CurrentFolderType
                'If the search is in Recycle Bin then allow Open_RecycleBinItem(), with the exception of SelectedIndexChanged, that will call it as well.
                Case TheFolderType.RecycleBin
                    ' The SelectedIndexChanged handler calls Open_RecycleBinItem as well, so an
                    ' open window is reused rather than duplicated.
                    Open_RecycleBinItem()
                Case TheFolderType.Users
                    Open_UserItem()
                Case TheFolderType.Archives
                    Open_ArchiveItem()
                Case TheFolderType.Search
                    Select Case pnlFenraNor.CurrentSearchMode
                        Case TheSearchMode.WorkOrders
                            Open_WorkOrderItem()
                        ' ClickJobs search results open nothing.
                        Case TheSearchMode.Archives
                        Case TheSearchMode.Users
                            Open_UserItem()
                        Case TheSearchMode.RecycleBin
                            Open_RecycleBinItem()
                    End Select
                ' Every other folder type is treated as holding work orders.
                Case Else
                    'Standard operation
                    Open_WorkOrderItem()
            End Select
        End If
    End Sub

    Public Sub Item_OpenAs()
        If ctrlMain.lstMain.SelectedItems.Count > 0 Then
            Select Case CurrentFolderType
                'If the search is in Recycle Bin then allow Open_RecycleBinItem(), with the exception of SelectedIndexChanged, that will call it as well.
                Case TheFolderType.RecycleBin
                    ' Recycle bin items open the same way as in Item_Open, with no second login.
                    Open_RecycleBinItem()
                Case TheFolderType.Users
                    Open_UserItemAs()
                Case Else
                    'Standard operation
                    Open_WorkOrderItemAs()
            End Select
        End If
    End Sub

    Public Sub Item_Delete()
        'The Current Folder helps us determine what item should be deleted...
        Select Case CurrentFolderType
            ' Nothing is deleted while the Archives folder is shown.
            Case TheFolderType.Archives
            Case TheFolderType.Users
                'Also allow UserDelete when we are looking at users in the Directory Tree and Working path is on Users
                If CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions.Allow_usersDelete Then
                    Dim n As System.Windows.Forms.DialogResult = System.Windows.Forms.MessageBox.Show("Are you sure you'd like to delete the selected user(s)?", System.Windows.Forms.Application.ProductName, _
                    System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1)
                    If n = Windows.Forms.DialogResult.Yes Then
                        Dim frmOperations As New frmOperations()
                        frmOperations.OperationMode = TheOperationMode.DeleteUser
                        frmOperations.ShowDialog()
                    End If
                Else
                    Dim frmSecurityDialog As New frmSecurityDialog()
                    frmSecurityDialog.ShowDialog()
                End If
            ' This covers RecycleBin, SearchResults and every other work order folder. Unlike
            ' WorkOrder_DeletePermanently, it sets UndoRedoItems to True.
            Case Else
                'It can also be deleted in the SearchResults Folder (the actions are the same as the prior two folders)

                '(WorkOrdersDelete and RecycleBinEmpty are equivalent operations but are handled by frmOperations)
                If CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions.Allow_deleteWorkOrders Then
                    Dim n As System.Windows.Forms.DialogResult = System.Windows.Forms.MessageBox.Show("Are you sure you'd like to delete the selected item(s)?", System.Windows.Forms.Application.ProductName, _
                    System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1)
                    If n = Windows.Forms.DialogResult.Yes Then
                        Dim frmOperations As New frmOperations()
                        frmOperations.UndoRedoItems = True
                        frmOperations.OperationMode = TheOperationMode.Delete
                        frmOperations.ShowDialog()
                    End If
                Else
                    Dim frmSecurityDialog As New frmSecurityDialog()
                    frmSecurityDialog.ShowDialog()
                End If
        End Select
    End Sub

    Public Sub WorkOrder_DeletePermanently()
        If CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions.Allow_deleteWorkOrders Then
            ' The count in the prompt is the number of selected rows, including any that are not
            ' work orders.
            Dim n As System.Windows.Forms.DialogResult = System.Windows.Forms.MessageBox.Show("Are you sure you'd like to permanently delete the these " & ctrlMain.lstMain.SelectedItems.Count & " Work Orders?", System.Windows.Forms.Application.ProductName, _
            System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1)
            If n = Windows.Forms.DialogResult.Yes Then
                Dim frmOperations As New frmOperations()
                frmOperations.OperationMode = TheOperationMode.Delete
                frmOperations.ShowDialog()
            End If
        Else
            Dim frmSecurityDialog As New frmSecurityDialog()
            frmSecurityDialog.ShowDialog()
        End If
    End Sub

    Public Sub RecycleBin_Empty()
        ' Selecting every row makes the count and the delete cover the whole list. If the delete
        ' is refused or declined, the rows stay selected.
        For Each li As ListViewItem In ctrlMain.lstMain.Items
            li.Selected = True
        Next

        WorkOrder_DeletePermanently()
    End Sub

    Public Sub RecycleBin_Restore()
        ' Restore is gated by the menu item's Enabled state. No permission check is made here.
        If mnuRecycleBinRestore.Enabled Then
            Select Case System.Windows.Forms.MessageBox.Show("Are you sure you'd like to restore the selected work order(s)?", System.Windows.Forms.Application.ProductName, _
                                                             System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1)
                'User selects yes
                Case Windows.Forms.DialogResult.Yes
                    Dim frmOperations As New frmOperations()
                    frmOperations.OperationMode = TheOperationMode.RecycleBinRestore
                    frmOperations.ShowDialog()
                    'User selects no
                Case Windows.Forms.DialogResult.No
                ' No, or any other result, restores nothing.
                Case Else

            End Select
        End If
    End Sub

#End Region

#Region " Clipboard "

    ''' <summary>
    ''' Cut changes each item's icon, and this puts back the ImageIndex saved with it. Every
    ''' clipboard entry is an Object() of {ListViewItem, original ImageIndex}. For copied items this
    ''' rewrites the same index. The ClipBoard object itself is kept; callers replace it afterwards.
    ''' </summary>
    Public Sub EmptyClipBoard()
        If Not ClipBoard Is Nothing Then
            For iNo As Integer = 0 To ClipBoard.WorkOrderItems.Count - 1
                Dim item As Object() = ClipBoard.WorkOrderItems(iNo)
                ' item(1) is an Object and is converted to Integer implicitly here.
                CType(item(0), ListViewItem).ImageIndex = item(1)
            Next
        End If
    End Sub

    Public Sub WorkOrder_Cut()
        'Change cursor when working with ClipBoard
        Cursor.Current = Cursors.WaitCursor

        If CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions.Allow_modifyDirectories Then
            ' This must run before ClipBoard is replaced, or items from an earlier cut keep the
            ' cut icon with nothing left to restore them.
            EmptyClipBoard()
            'Instantiate ClipBoard
            ClipBoard = New ClipBoard(CurrentDirectory)
            'Set ClipBoardType
            ClipBoard.ClipBoardType = TheClipBoardType.Cut

            Dim item As Object()

            For Each li As ListViewItem In ctrlMain.lstMain.SelectedItems
                'Only work if the user clicks on a Work Order and not a user
                If TypeOf (li.Tag) Is String Then
                    'Add the Work Order to the clipboard
                    item = New Object() {li, li.ImageIndex}
                    ' The original ImageIndex goes into the entry before the icon is changed, so
                    ' EmptyClipBoard can put it back later.
                    ClipBoard.WorkOrderItems.Add(item)
                    'Change icon color
                    li.ImageIndex = 4
                End If
            Next

            ' Feature states are refreshed after the clipboard changes, for example so Paste can
            ' become available.
            CheckFeatures()
        Else
            Dim frmSecurityDialog As New frmSecurityDialog()
            frmSecurityDialog.ShowDialog()
        End If

        'Return cursor to normal
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub WorkOrder_Copy()
        'Change cursor when working with ClipBoard
        Cursor.Current = Cursors.WaitCursor

        If CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions.Allow_modifyDirectories Then
            ' Any icons from an earlier cut are restored before the clipboard is replaced.
            EmptyClipBoard()
            'Instantiate ClipBoard
            ClipBoard = New ClipBoard(CurrentDirectory)
            'Set ClipBoardType
            ClipBoard.ClipBoardType = TheClipBoardType.Copy

            Dim item As Object()

            For Each li As ListViewItem In ctrlMain.lstMain.SelectedItems
                'Only work if the user clicks on a Work Order and not a user
                If TypeOf (li.Tag) Is String Then
                    'Add the Work Order to the clipboard
                    item = New Object() {li, li.ImageIndex}
                    ClipBoard.WorkOrderItems.Add(item)
                End If
            Next

            CheckFeatures()
        Else
            Dim frmSecurityDialog As New frmSecurityDialog()
            frmSecurityDialog.ShowDialog()
        End If

        'Return cursor to normal
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' ClipBoard must already be set by WorkOrder_Cut or WorkOrder_Copy. While it is Nothing, the
    ''' DestinationPath assignment throws.
    ''' </summary>
    Public Sub WorkOrder_Paste(ByVal Directory As String, ByVal UndoRedoItems As Boolean)
        Application.DoEvents()

        If CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions.Allow_modifyDirectories Then
            ' The destination is stored on the shared clipboard, so it carries over to later
            ' pastes until it is set again.
            ClipBoard.DestinationPath = Directory
            Select Case ClipBoard.ClipBoardType
                Case TheClipBoardType.Cut
                    Dim frmOperations As New frmOperations()
                    frmOperations.UndoRedoItems = UndoRedoItems
                    frmOperations.OperationMode = TheOperationMode.Move
                    frmOperations.ShowDialog()

                Case TheClipBoardType.Copy
                    Dim frmOperations As New frmOperations()
                    frmOperations.UndoRedoItems = UndoRedoItems
                    frmOperations.OperationMode = TheOperationMode.Copy
                    frmOperations.ShowDialog()

                ' Any other clipboard type pastes nothing.
                Case Else

            End Select
        Else
            Dim frmSecurityDialog As New frmSecurityDialog()
            frmSecurityDialog.ShowDialog()
        End If

        ' This runs whether or not the paste was allowed, so feature states are refreshed either
        ' way.
        CheckFeatures()

    End Sub

#Region " Import "

    Public Sub WorkOrder_Import()
        Application.DoEvents()

        If CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions.Allow_modifyDirectories Then
            Dim openfile As New OpenFileDialog()

            openfile.Title = "Import Offline Work Order(s)"
            ' Only .dtw files are listed by default.
            openfile.Filter = "Offline Work Orders|*.dtw"
            openfile.Multiselect = True
            ' CheckFileExists means FileNames holds only paths that existed when the dialog
            ' closed.
            openfile.CheckFileExists = True

            Dim result As DialogResult = openfile.ShowDialog()

            If result = DialogResult.OK Then
                Dim frmOperations As New frmOperations()
                frmOperations.OperationMode = TheOperationMode.Import
                ' With Multiselect set, FileNames holds every chosen path, not just the first.
                frmOperations.ImportedWorkOrders = openfile.FileNames
                frmOperations.ShowDialog()
            End If
        Else
            Dim frmSecurityDialog As New frmSecurityDialog()
            frmSecurityDialog.ShowDialog()
        End If
    End Sub

#End Region

#End Region

#End Region

End Class
