Imports FenraNor.Components
Imports FenraNor.Components.Toolbar
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Forms
Imports FenraNor.DataTrack.Management
Imports FenraNor.DataTrack.Management.CurrentSession
Imports FenraNor.DataTrack.RemoteAccess.Service
Imports FenraNor.DataTrack.Settings

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Routine - Event Handlers "
    ''' <summary>
    ''' Handles the clicking of the visible or non-visible columns to be sorted.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Public Sub OnMnuArrangeByItemClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Pending messages are processed first so the closing menu repaints before the sort
        ' starts.
        Application.DoEvents()
        ' Change the cursor to sand clock mode
        Cursor.Current = Cursors.WaitCursor

        ' Cast the sender to a DraderelBarItem control.
        Dim MnuItem As DraderelBarItem = CType(sender, DraderelBarItem)

        If Not sender Is Nothing Then
            ' verify if the menu item is already checked
            If MnuItem.Checked = True Then
                ' Turn the sorting off.
                ctrlMain.lstMain.Sorting = SortOrder.None
            Else
                ' Cast the tag to Listview Column Header.
                Dim ColumnHeader As ColumnHeader = CType(MnuItem.Tag, ColumnHeader)

                ' The menu item's Tag must hold the ListView ColumnHeader it stands for. Any other
                ' Tag makes CType throw.
                SortColumn(ColumnHeader.Index)
            End If
        End If
        ' Change the cursor back to Default
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles the clicking of the recent used folders.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Public Sub OnMnuRecentFoldersItemClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Just going to a directory.
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        Application.DoEvents()
        SetCurrentDirectory(CStr(CType(sender, DraderelBarItem).Tag))

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles the clicking of the Security Restrictions.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuSecurityRestrictions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSecurityRestrictions.Click
        Cursor.Current = Cursors.WaitCursor
        Refresh()

        Dim SecurityRestrictions As New frmRestrictions
        SecurityRestrictions.ShowDialog()

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles the clicking of the User Account.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuIdentification_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuIdentification.Click
        Cursor.Current = Cursors.WaitCursor
        Refresh()

        Dim frmUserAccount As New frmIdentification
        frmUserAccount.ShowDialog()

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles the clicking of the notification balloon tip.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    Private Sub notificationIcon_BalloonClick(ByVal sender As Object) Handles notificationIcon.BalloonClick
        ' Errors raised while opening either form are caught and shown to the user in a
        ' message.
        Try
            ' Index 0 of CurrentNotification names the kind of balloon. Any kind other than
            ' "Notification" or "Update" is ignored.
            If CurrentNotification IsNot Nothing AndAlso Not CurrentNotification(0) Is Nothing Then
                Select Case CurrentNotification(0)
                    Case "Notification"
                        Cursor.Current = Cursors.WaitCursor
                        ' For a "Notification" balloon, index 3 is handed to the properties
                        ' dialog, which opens modally.
                        Dim frmClientPropertiesForm As New frmClientProperties(CurrentNotification(3))
                        frmClientPropertiesForm.ShowDialog()

                        Cursor.Current = Cursors.Default

                    Case "Update"
                        Cursor.Current = Cursors.WaitCursor
                        Dim UpdateForm As New frmUpdate
                        ' The update form is shown modeless and TopMost, so it stays above other
                        ' windows while the user goes on working.
                        UpdateForm.TopMost = True
                        UpdateForm.Show()

                        Cursor.Current = Cursors.Default

                End Select
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Handles loading the web client.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuWebInterface_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuWebClient.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        ' Process.Start with a URL opens it in the default handler, usually the browser. Host and
        ' port come from the current session and the server.
        System.Diagnostics.Process.Start("http://" & CurrentHost & ":" & Server_GetWebClientPort() & "/Home.aspx")

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles opening the FenraNor site.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuFenraNorOnline_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFenraNorOnline.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        System.Diagnostics.Process.Start("http://vendor.example/")

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves the form's state to this user's profile when deactivated 
    ''' so that it may be restored at the next login.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub frmMain_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Deactivate
        ' Major version 5 and up means Windows 2000 or later. On older systems the form state is
        ' never saved on deactivation.
        If Environment.OSVersion.Version.Major >= 5 Then
            ' The counter goes up on every deactivation. The state is saved only once the counter
            ' is 1 or more.
            xCurrentActivationNumber = xCurrentActivationNumber + 1

            If xCurrentActivationNumber >= 1 Then ' Supress deactivation that occurs during progress bar
                modForms.SaveMemory()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles clicking the Work Orders icon in the toolbar.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub tbWorkOrders_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbWorkOrders.Click

    End Sub

#Region " File Management Menu "
    ''' <summary>
    ''' Handles clicking the Current Connections menu item.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuCurrentConnections_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCurrentConnections.Click
        Cursor.Current = Cursors.WaitCursor
        Refresh()

        Dim ManageConnections As New frmClientManager
        ManageConnections.ShowDialog()

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles clicking the New Archive menu item.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuNewArchive_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuNewArchive.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Archive_Add()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles clicking the Empty Recycle Bin menu item.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuRecycleBinEmpty_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRecycleBinEmpty.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        RecycleBin_Empty()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles clicking the Restore Recycle Bin menu item.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuRecycleBinRestore_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRecycleBinRestore.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        RecycleBin_Restore()
        Cursor.Current = Cursors.Default
    End Sub
#End Region

#Region " Window Menu "
    ''' <summary>
    ''' Handles clicking the Information Bar menu item.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuEnableInfoBar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEnableInfoBar.Click
        ' The menu check, the control's info bar and the saved setting are flipped together, so
        ' all three always agree.
        Select Case mnuEnableInfoBar.Checked
            Case True
                ctrlMain.InfoBarEnabled = False
                mnuEnableInfoBar.Checked = False
                ModSettings.EnableInfoBar = False
            Case False
                ctrlMain.InfoBarEnabled = True
                mnuEnableInfoBar.Checked = True
                ModSettings.EnableInfoBar = True
        End Select
    End Sub
#End Region

#Region " Administrator Menu "
    ''' <summary>
    ''' Handles clicking the Work Order Restore menu item.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuWorkOrderRestore_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuWorkOrderRestore.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        ' The dialog is stored in modForms so other code can reach it while it is open. Each click
        ' replaces it with a new instance.
        modForms.frmWorkOrderRestore = New frmWorkOrderRestore
        modForms.frmWorkOrderRestore.ShowDialog()

        Cursor.Current = Cursors.Default
    End Sub
#End Region

#End Region

#Region " Routine - Context Menu "
    ''' <summary>
    ''' Handles the Open Selected Archive.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuOpenSelectedArchive_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpenSelectedArchive.Click
        ' With nothing selected there is nothing to open, so the click is ignored.
        If ctrlMain.lstMain.SelectedItems.Count > 0 Then
            Item_Open()
        End If
    End Sub

    ''' <summary>
    ''' Handles Send to Archive context menu item.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuSendToArchive_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSendToArchive.Click
        Application.DoEvents()
        ' With nothing selected, the click does nothing.
        If ctrlMain.lstMain.SelectedItems.Count > 0 Then
            Cursor.Current = Cursors.WaitCursor

            Application.DoEvents()
            ' Show the dialog for the Archive.
            Dim frmArchive As New frmArchiveSendTo
            Dim DiagResult As DialogResult = frmArchive.ShowDialog

            ' Only OK goes on to the operation. Any other result ends the handler with nothing
            ' sent.
            Select Case DiagResult
                Case DialogResult.OK
                    Dim ArchiveName As String = frmArchive.ReturnArchiveName
                    Application.DoEvents()
                    ' The archive name picked in the dialog is passed on to the operations form.
                    Dim [Operator] As New frmOperations(ArchiveName)
                    [Operator].ShowDialog()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Handles all before the Open Selection context menu item popup.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuOpenSelected_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpenSelected.DropDown

    End Sub

    ''' <summary>
    ''' Handles the Open Selected User.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuOpenSelectedUser_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpenSelectedUser.Click
        ' The handler checks Enabled itself and does nothing while the item is disabled.
        If mnuOpenSelectedUser.Enabled Then
            Cursor.Current = Cursors.WaitCursor

            Application.DoEvents()
            ' Getting selected user to work on it.
            modForms.frmMain.Item_Open()

            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Handles the New User.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuNewUser_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuNewUser.Click
        If mnuNewUser.Enabled Then
            Cursor.Current = Cursors.WaitCursor

            Application.DoEvents()
            User_Add()

            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Handles the Open Selected Using.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuOpenSelectedUserAs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpenSelectedUserAs.Click
        If mnuOpenSelectedUserAs.Enabled Then
            Cursor.Current = Cursors.WaitCursor

            Application.DoEvents()
            Item_OpenAs()

            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Handles the Save User.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuSaveUser_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSaveUser.Click
        If mnuSaveUser.Enabled Then
            Application.DoEvents()
            ' The selected tab's editor is taken to be Controls(0) of its TabPage. A page with no
            ' controls throws here. A page whose first control is not a ctrlUser makes Save do
            ' nothing.
            If TypeOf CType(tbMain.SelectedTab, TabPage).Controls(0) Is ctrlUser Then
                Dim userUC As ctrlUser = CType(CType(tbMain.SelectedTab, TabPage).Controls(0), ctrlUser)
                ' Edit is called with True to save the open user.
                userUC.Edit(True)
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Handles the clicking of the Work Orders.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuWorkOrders_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuWorkOrders.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        ' The root folder names passed here must match the paths SetCurrentDirectory expects.
        modForms.frmMain.SetCurrentDirectory("\Work Orders")

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles the clicking of the Archives.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuArchive_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuArchive.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        Me.SetCurrentDirectory("\Archives")

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles the clicking of the Users.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuUsers_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuUsers.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        modForms.frmMain.SetCurrentDirectory("\Users")

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles directory/folder access through prompt.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuGoToFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuGoToFolder.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        Dim frmBrowseForFolder As New frmBrowseForFolder(TheFolderRetrievalMode.GoToFolder)
        frmBrowseForFolder.lblMain.Text = "Go to Folder..."
        frmBrowseForFolder.ReturnDirectory = CurrentDirectory

        ' The dialog opens at the current directory. Only OK moves to the folder the user picked.
        Dim dResult As DialogResult = frmBrowseForFolder.ShowDialog
        If dResult = DialogResult.OK Then
            SetCurrentDirectory(frmBrowseForFolder.ReturnDirectory)
        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles access to be displayed in the Recycle Bin by clicking.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuRecycleBin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRecycleBin.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        Application.DoEvents()
        Me.SetCurrentDirectory("\Recycle Bin")

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clears the recent directories.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuClearRecentDirectories_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuClearRecentDirectories.Click
        ' The menu is rebuilt right after clearing, so it no longer lists the removed folders.
        WindowList_RecentFolders.Clear()
        RenderRecentFoldersMenu()
    End Sub

    ''' <summary>
    ''' Fixes the ISystemOnIdle where the toolbars and menus don't update correctly.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        Application.DoEvents()
    End Sub

#Region " Routine - Menus "
    ''' <summary>
    ''' Handles all before the Favorites drop-down menu popup.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuFavorites_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFavorites.DropDown
        ' An open item tab takes priority over search mode. A search offers "Add Search to
        ' Favorites" only while the directory tab (index 0) is selected.
        If tbMain.SelectedIndex > 0 Then ' Current Work Order
            mnuAddFavorite.Enabled = True
            mnuAddFavorite.Caption() = "Add Work Order to Favorites"

        ElseIf CurrentManagementMode = TheCurrentManagementMode.Mode_Search Then ' Current Search
            mnuAddFavorite.Enabled = True
            mnuAddFavorite.Caption() = "Add Search to Favorites"

        Else
            mnuAddFavorite.Enabled = False
            mnuAddFavorite.Caption() = "Add to Favorites"

        End If

    End Sub

    ''' <summary>
    ''' Handles the Edit main menu item.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEdit.Click

    End Sub

    ''' <summary>
    ''' Handles lstMain keydown for autofill too quick.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub frmMain_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyUp

    End Sub

    ''' <summary>
    ''' Suppresses the default TAB key processing.
    ''' </summary>
    ''' <param name="forward">Sent as moving forward or back.</param>
    ''' <returns>Returns whether it should exit or not.</returns>
    Protected Overrides Function ProcessTabKey(ByVal forward As Boolean) As Boolean

    End Function

    ''' <summary>
    ''' Handles key releases.
    ''' </summary>
    ''' <param name="e">The event.</param>
    Protected Overrides Sub OnKeyUp(ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Key TAB is handled in ProcessTabKey.
        If e.KeyCode <> Keys.Tab Then
            ' Tab key releases never reach the base class, so no KeyUp handler sees a Tab.
            MyBase.OnKeyUp(e)
        End If
    End Sub
#End Region

#Region " Menus and Context Menu Handling "
    ''' <summary>
    ''' Handles before the context menu of the child dropdown.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuCtxtMenu_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCtxtMenu.DropDown

    End Sub

    ''' <summary>
    ''' Handles before the Child menu item popup.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuFile_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFile.DropDown
        GenerateFileMenu()
    End Sub

    ''' <summary>
    ''' Handles the dynamic (un)enabling of items in the File menu.
    ''' </summary>
    Public Sub GenerateFileMenu()
        ' Index 0 is always the directory view. Every other tab is taken to be an open item whose
        ' editor is Controls(0).
        If tbMain.SelectedIndex = 0 Then ' A Directory
            mnuPrint.Enabled = True

        ElseIf TypeOf CType(tbMain.SelectedTab, TabPage).Controls(0) Is ctrlWorkOrder Then
            ' A work order or user still in Add mode cannot be printed. Once it is in update mode,
            ' Print is enabled again.
            If CType(CType(tbMain.SelectedTab, TabPage).Controls(0), ctrlWorkOrder).CurrentMode = TheCurrentMode.Add Then
                mnuPrint.Enabled = False
            Else ' update
                mnuPrint.Enabled = True
            End If
        ElseIf TypeOf CType(tbMain.SelectedTab, TabPage).Controls(0) Is ctrlUser Then
            If CType(CType(tbMain.SelectedTab, TabPage).Controls(0), ctrlUser).CurrentMode = TheCurrentMode.Add Then
                mnuPrint.Enabled = False
            Else ' update
                mnuPrint.Enabled = True
            End If
        Else
            ' Any other kind of tab content leaves Print disabled.
            mnuPrint.Enabled = False

        End If

        Select Case tbMain.SelectedIndex
            Case 0 ' A directory
                mnuExportCurrentView.Enabled = True

                Select Case ctrlMain.lstMain.SelectedItems.Count
                    Case 0 ' None
                        mnuExportSelectedHTML.Enabled = False
                        mnuExportSelectedWorkOrder.Enabled = False
                        mnuExportSelectedXML.Enabled = False

                    Case 1 ' One
                        ' A single selection enables exports only for a String-tagged item. Case
                        ' Else enables them for any multiple selection and leaves Export to filter
                        ' the items.
                        If TypeOf ctrlMain.lstMain.SelectedItems.Item(0).Tag Is String Then
                            mnuExportSelectedHTML.Enabled = True
                            mnuExportSelectedWorkOrder.Enabled = True
                            mnuExportSelectedXML.Enabled = True
                        Else
                            mnuExportSelectedHTML.Enabled = False
                            mnuExportSelectedWorkOrder.Enabled = False
                            mnuExportSelectedXML.Enabled = False
                        End If

                    Case Else ' Many
                        mnuExportSelectedHTML.Enabled = True
                        mnuExportSelectedWorkOrder.Enabled = True
                        mnuExportSelectedXML.Enabled = True

                End Select

                mnuExportSelectedHTML.Caption = "Export Selected Item(s) as HTML..."
                mnuExportSelectedWorkOrder.Caption = "Export Selected Item(s) as Offline Work Order..."
                mnuExportSelectedXML.Caption = "Export Selected Item(s) as XML..."

            Case Else ' A work order or user
                ' Exporting the current view makes sense only for the directory listing, so it is
                ' disabled on item tabs.
                mnuExportCurrentView.Enabled = False

                ' Export captions take the tab's text. A tab titled "Order A" gives "Export Order
                ' A as HTML...".
                mnuExportSelectedHTML.Caption = "Export " & tbMain.SelectedTab.Text & " as HTML..."
                mnuExportSelectedWorkOrder.Caption = "Export " & tbMain.SelectedTab.Text & " as Offline Work Order..."
                mnuExportSelectedXML.Caption = "Export " & tbMain.SelectedTab.Text & " as XML..."

                mnuExportSelectedHTML.Enabled = True
                mnuExportSelectedWorkOrder.Enabled = True
                mnuExportSelectedXML.Enabled = True

        End Select
    End Sub

    ''' <summary>
    ''' Handles the clicking of the Child menu item Print.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPrint.Click
        Application.DoEvents()

        ' Print relies on the Enabled state that GenerateFileMenu last set when the File menu
        ' dropped down.
        If mnuPrint.Enabled Then
            If tbMain.SelectedIndex = 0 Then ' A directory
                PrintExport.print_DirectoryListing(ctrlMain.lstMain, CurrentDirectory)
            ElseIf TypeOf CType(tbMain.SelectedTab, TabPage).Controls(0) Is ctrlWorkOrder Then
                ' A work order prints from the open control's CurrentWorkOrder, together with its
                ' item list.
                PrintExport.print_WorkOrder(CType(CType(tbMain.SelectedTab, TabPage).Controls(0), ctrlWorkOrder).CurrentWorkOrder, _
                    CType(CType(tbMain.SelectedTab, TabPage).Controls(0), ctrlWorkOrder).ctrlWorkOrderInformation.lstItems)

            ElseIf TypeOf CType(tbMain.SelectedTab, TabPage).Controls(0) Is ctrlUser Then
                CType(CType(tbMain.SelectedTab, TabPage).Controls(0), ctrlUser).Print()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles the clicking of the Child menu item Contact Information.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuContactInformation_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuViewContactInformation.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        Dim frmContactInformation As New frmContactInformation
        frmContactInformation.ShowDialog()

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles all columns of the listview.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuDetails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDetails.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        Dim frmColumns As New frmColumns
        frmColumns.ShowDialog()

        Cursor.Current = Cursors.Default
    End Sub
#End Region

#Region " Routine - Edit Menu "
    ''' <summary>
    ''' Handles before the Edit menu is dropped down.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuEdit_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEdit.DropDown
        ' Undo and Redo states are refreshed each time, just before the Edit menu shows.
        RenderUndo()
    End Sub

    ''' <summary>
    ''' Restores the work order control state to before the last modified field.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuUndo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuUndo.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        ' Undo runs only while RenderUndo has left the item enabled.
        If mnuUndo.Enabled Then
            WorkOrder_Undo()
        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Restores the work order control state to after the last enacted undo command.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuRedo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRedo.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        ' Redo runs only while RenderUndo has left the item enabled.
        If mnuRedo.Enabled Then
            WorkOrder_Redo()
        End If

        Cursor.Current = Cursors.Default
    End Sub
#End Region

#Region " Routine - Export/Import Main Menu "
    ''' <summary>
    ''' Handles before the Export/Import menu item popup.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuExportImport_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExportImport.DropDown

    End Sub

    ''' <summary>
    ''' Handles clicking the Export Current View context menu item.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuExportCurrentView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExportCurrentView.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        PrintExport.export_DirectoryListing(ctrlMain.lstMain, CurrentDirectory)

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles clicking the Export Selected Items as HTML context menu item.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuExportSelectedHTML_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExportSelectedHTML.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        If mnuExportSelectedHTML.Enabled Then
            Export(TheExportType.HTML)
        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles the Exporting a work order to HTML, XML, WorkOrder Format
    ''' </summary>
    Public Sub Export(ByVal ExportType As TheExportType)
        ' strError is handed to WorkOrder_Retrieve and read only when that call returns Nothing.
        Dim strError As TheRequestResponse
        Select Case tbMain.SelectedIndex
            Case 0 ' A Directory
                For Each xListViewItem As ListViewItem In ctrlMain.lstMain.SelectedItems
                    Try
                        ' Only items whose Tag is a String are exported; others are passed over in
                        ' silence. With several items selected, the menus are enabled whatever the
                        ' tags hold, so a mixed selection exports just the String-tagged ones.
                        If TypeOf xListViewItem.Tag Is String Then
                            Dim currentWorkOrder As WorkOrder
                            ' The second column (SubItems(1)) must hold the work order id as text.
                            ' A value CInt cannot convert throws, and the Catch below reports it, so
                            ' the loop moves on to the next item.
                            currentWorkOrder = WorkOrder_Retrieve(CInt(xListViewItem.SubItems(1).Text), strError)

                            If Not currentWorkOrder Is Nothing Then
                                Select Case ExportType
                                    Case TheExportType.HTML
                                        ' A False result from the export ends the whole loop, so
                                        ' the selected items after this one are not exported. A
                                        ' False result is not reported here.
                                        If Not PrintExport.export_WorkOrderHTML(currentWorkOrder, Nothing) Then
                                            Exit For

                                        Else
                                            ' The success message shows once per run, when the
                                            ' item just exported is the last one in the selection.
                                            ' With three items selected, it appears after the item
                                            ' at index 2. If that last item is skipped, fails or
                                            ' throws, no message shows at all.
                                            If ctrlMain.lstMain.SelectedItems.IndexOf(xListViewItem) = (ctrlMain.lstMain.SelectedItems.Count - 1) Then
                                                MessageBox.Show("Export occurred successfully!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            End If
                                        End If
                                    Case TheExportType.WorkOrder
                                        If Not PrintExport.export_WorkOrder(currentWorkOrder, CurrentUser) Then
                                            Exit For

                                        Else
                                            If ctrlMain.lstMain.SelectedItems.IndexOf(xListViewItem) = (ctrlMain.lstMain.SelectedItems.Count - 1) Then
                                                MessageBox.Show("Export occurred successfully!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            End If
                                        End If
                                    Case TheExportType.XML
                                        If Not PrintExport.export_WorkOrderXML(currentWorkOrder) Then
                                            Exit For

                                        Else
                                            If ctrlMain.lstMain.SelectedItems.IndexOf(xListViewItem) = (ctrlMain.lstMain.SelectedItems.Count - 1) Then
                                                MessageBox.Show("Export occurred successfully!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            End If
                                        End If
                                End Select
                            Else
                                ' A failed retrieval reports the reason from strError for this
                                ' item only. The loop then goes on with the next selected item.
                                MessageBox.Show(dtFunctions.ErrorGenerator(strError), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If
                        End If
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

                    End Try
                Next

            Case Else ' A Work Order or User
                ' Any exception raised while exporting from a tab is caught and shown to the
                ' user in a message.
                Try
                    ' Export from a tab runs only when the tab page holds exactly one control, and
                    ' that control is a ctrlWorkOrder. A ctrlUser tab falls through and exports
                    ' nothing, though the menus are enabled for it.
                    If CType(CType(tbMain.SelectedTab, TabPage).Controls.Count, Integer) = 1 Then
                        If TypeOf CType(tbMain.SelectedTab, TabPage).Controls(0) Is ctrlWorkOrder Then

                            With CType(CType(tbMain.SelectedTab, TabPage).Controls(0), ctrlWorkOrder)
                                Select Case .CurrentMode
                                    ' A work order still in Add mode is never exported. Only Edit
                                    ' mode reaches the export calls.
                                    Case TheCurrentMode.Add
                                        MessageBox.Show("You must first add the work order before you can export it as an HTML file.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)

                                    Case TheCurrentMode.Edit
                                        Select Case ExportType
                                            Case TheExportType.HTML
                                                ' A WoId of 0 blocks the export with a warning, even
                                                ' in Edit mode.
                                                If .CurrentWorkOrder.WoId = 0 Then
                                                    MessageBox.Show("Unable to perform the export.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)

                                                Else
                                                    ' From a tab, the HTML export gets the open
                                                    ' control's item list. The directory path above
                                                    ' passes Nothing, because no control is open there.
                                                    If PrintExport.export_WorkOrderHTML(.CurrentWorkOrder, .ctrlWorkOrderInformation.lstItems) Then
                                                        MessageBox.Show("Export occurred successfully!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                                    End If
                                                End If

                                            Case TheExportType.WorkOrder
                                                If .CurrentWorkOrder.WoId = 0 Then
                                                    MessageBox.Show("Unable to perform the export.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)

                                                Else
                                                    ' The offline export from a tab passes the control's
                                                    ' own CurrentUser. The directory path passes the
                                                    ' session's CurrentUser.
                                                    If PrintExport.export_WorkOrder(.CurrentWorkOrder, .CurrentUser) Then
                                                        MessageBox.Show("Export occurred successfully!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                                    End If
                                                End If

                                            Case TheExportType.XML
                                                If .CurrentWorkOrder.WoId = 0 Then
                                                    MessageBox.Show("Unable to perform the export.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)

                                                Else
                                                    If PrintExport.export_WorkOrderXML(.CurrentWorkOrder) Then
                                                        MessageBox.Show("Export occurred successfully!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                                    End If
                                                End If

                                        End Select
                                End Select
                            End With
                        End If
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Handles to export a work order in offline work order format.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuExportSelectedWorkOrder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExportSelectedWorkOrder.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        If mnuExportSelectedHTML.Enabled Then
            Export(TheExportType.WorkOrder)
        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles Export Selected Items as XML context menu item.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuExportSelectedXML_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExportSelectedXML.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        If mnuExportSelectedHTML.Enabled Then
            Export(TheExportType.XML)
        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles Import From Work Order context menu item.
    ''' </summary>
    ''' <param name="sender">The sender object.</param>
    ''' <param name="e">The events.</param>
    Private Sub mnuImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuImport.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        ' Import runs only while the menu item is enabled.
        If mnuImport.Enabled Then
            WorkOrder_Import()
        End If

        Cursor.Current = Cursors.Default
    End Sub
#End Region

#Region " Routine - Contextual Menu "
    ''' <summary>
    ''' Handles the enabling of the selected item context menu.
    ''' </summary>
    Public Sub EnableSelectedItemContextMenu()
        mnuOpenItem.Enabled = True

        ' Items are appended here without clearing mnuCtxtMenu first. The folder tree menu below
        ' clears its own list, so the caller is left to empty this one.
        mnuCtxtMenu.Items.Add(mnuOpenItem)
        ' Changing security restrictions is offered only inside the \Users folder.
        If CurrentDirectory = "\Users" Then mnuCtxtMenu.Items.Add(mnuChangeSecurityRestrictions)
        ' An extra separator goes before Send To only when that item is visible.
        If mnuSendTo.Visible Then mnuCtxtMenu.Items.Add(mnuSep)
        mnuCtxtMenu.Items.Add(mnuSendTo)
        mnuCtxtMenu.Items.Add(mnuSep)
        mnuCtxtMenu.Items.Add(mnuCut)
        mnuCtxtMenu.Items.Add(mnuCopy)
        mnuCtxtMenu.Items.Add(mnuPaste)
        mnuCtxtMenu.Items.Add(mnuSep)
        mnuCtxtMenu.Items.Add(mnuDelete)
        mnuCtxtMenu.Items.Add(mnuSep)
        mnuCtxtMenu.Items.Add(mnuCopyToFolder)
        mnuCtxtMenu.Items.Add(mnuMoveToFolder)
        mnuCtxtMenu.Items.Add(mnuSep)
        mnuCtxtMenu.Items.Add(mnuProperties)
    End Sub

    ''' <summary>
    ''' Handles the enabling of the selected folder context menu.
    ''' </summary>
    Public Sub EnableSelectedFolderContextMenu()
        ' Items are appended without clearing mnuCtxtMenu, the same as for the selected item menu.
        mnuCtxtMenu.Items.Add(mnuOpenFolder)
        mnuCtxtMenu.Items.Add(mnuSep)
        mnuCtxtMenu.Items.Add(mnuFolderProperties)
    End Sub

    ''' <summary>
    ''' Handles enabling the selected folder context menu on the treeView.
    ''' </summary>
    Public Sub EnableSelectedFolderTreeViewContextMenu()
        ' The tree view menu is cleared before it is rebuilt, so repeated calls do not stack
        ' items.
        mnuCtxtTreeViewMenu.Items.Clear()
        mnuCtxtTreeViewMenu.Items.Add(mnuOpenFolderTreeView)
        mnuCtxtTreeViewMenu.Items.Add(mnuSep)
        mnuCtxtTreeViewMenu.Items.Add(mnuFolderPropertiesTreeView)
    End Sub

#End Region

End Class
