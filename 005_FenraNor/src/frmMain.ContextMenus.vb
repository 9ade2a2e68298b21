' Builds the main window's right-click menus and handles the commands chosen from them. The menus
' belong to the file list, the folder tree, the tab strip and the tray icon. Each popup clears a
' shared item collection, re-adds the long-lived menu-item objects, copies that collection onto
' the visible context menu and assigns the menu to its control. The file-list menu depends on how
' many items are selected and on the first selected item's Tag. The undo/redo captions come from
' the first entries of CurrentUndoRedoItems. The folder-tree commands read CurrentSelectedNode, so
' EnableTreeViewContext must run before them. Most handlers show a wait cursor while a dialog or
' form is opened and then restore the default cursor.
Imports Microsoft.Win32
Imports FenraNor.DataTrack.Forms
Imports FenraNor.DataTrack.Forms.modForms
Imports FenraNor.DataTrack.Registration.Registration
Imports FenraNor.DataTrack.Management.CurrentSession.modCurrentSession
Imports Bifrost.General.Collections
Imports FenraNor.DataTrack.Forms.frmSplash
Imports FenraNor.DataTrack.Components

Partial Public Class frmMain

    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region " Designer "

    ' context menus

    ' tray icon

#End Region

#Region " User-defined Methods "

    ' Enable popup menu when control has focus & nothing is selected
    Public Sub EnableDeSelectedItemContextMenu()

        ' re-initialize menu
        mnuCtxtMenu.Items.Clear()

        ' determine the status of the undo/redo menu item
        RenderUndo()

        ' disable all particular properties
        mnuOpenItem.Enabled = False

        ' add view children
        Dim mnuView As New FenraNor.Components.Toolbar.DraderelBarItem   ' View Item
        ' The View submenu object is created new on every call, but its children are shared
        ' menu-item fields, so their checked and enabled states carry over between popups.
        mnuView.Caption = "&View"
        With mnuView
            .Items.Add(mnuEnableToolbar)
            .Items.Add(mnuEnableStatusbar)
            .Items.Add(mnuEnableSummaryBar)
            .Items.Add(mnuEnableInfoBar)
            .Items.Add(mnuSep)
            .Items.Add(mnuSearch)
            .Items.Add(mnuFolders)
        End With
        ' Items are appended in display order; mnuSep is the same separator object added at
        ' several positions to split the groups.
        mnuCtxtMenu.Items.Add(mnuView)
        mnuCtxtMenu.Items.Add(mnuSep)
        mnuCtxtMenu.Items.Add(mnuArrangeBy)
        mnuCtxtMenu.Items.Add(mnuRefresh)
        mnuCtxtMenu.Items.Add(mnuSep)
        mnuCtxtMenu.Items.Add(mnuCut)
        ' Cut and Copy need a selection, so they are disabled here; Paste is added without
        ' touching its Enabled state, so it keeps whatever state it already had.
        mnuCut.Enabled = False
        mnuCtxtMenu.Items.Add(mnuCopy)
        mnuCopy.Enabled = False
        mnuCtxtMenu.Items.Add(mnuPaste)
        mnuCtxtMenu.Items.Add(mnuSep)
        mnuCtxtMenu.Items.Add(mnuUndo)
        mnuCtxtMenu.Items.Add(mnuRedo)
        mnuCtxtMenu.Items.Add(mnuSep)
        mnuCtxtMenu.Items.Add(mnuFolderProperties)

    End Sub

    ''' <summary>
    ''' Rebuilds the file-list menu on each popup: it runs CheckFeatures, clears mnuCtxtMenu and
    ''' picks a builder from the selection count, then publishes the result to lstMain.
    ''' </summary>
    Public Sub EnableContextMenu()

        ' check to make sure these options are enabled
        CheckFeatures()

        ' re-initialize menu
        mnuCtxtMenu.Items.Clear()

        ' depending on how many items are selected
        Select Case ctrlMain.lstMain.SelectedItems.Count
            Case 0      ' no items are selected

                ' With nothing selected, this falls back to the same menu the tab strip uses for
                ' the browse tab; that builder clears mnuCtxtMenu itself, so the earlier clear has
                ' no lasting effect on this path.
                EnableDeSelectedItemContextMenu()

            Case 1      ' one item is selected

                ' A plain String Tag is treated as an ordinary item; any other Tag is expected to
                ' be an Object array whose first element is a type description.
                If TypeOf ctrlMain.lstMain.SelectedItems(0).Tag Is String = True Then
                    mnuOpenItem.Caption = "&Open"
                    EnableSelectedItemContextMenu()
                Else
                    Dim MyCollection() As Object = CType(ctrlMain.lstMain.SelectedItems(0).Tag, Object())
                    ' Under late binding the first element is compared as text; only the exact
                    ' value "File Folder" selects the folder menu, and any other value gets the
                    ' item menu with "&Open".
                    If MyCollection(0) <> "File Folder" = True Then
                        mnuOpenItem.Caption = "&Open"
                        EnableSelectedItemContextMenu()
                    Else
                        ' if it is a folder, do not enable cool shortcut-submenu mnu
                        EnableSelectedFolderContextMenu()
                    End If
                End If

            ' The caption is set before the builder runs so the plural "Open Selected Items" text
            ' is what the builder adds; the single-item branches reset it to "&Open".
            Case Is > 1 ' multiple items are seleected

                mnuOpenItem.Caption = "&Open Selected Items"
                EnableSelectedItemContextMenu()

        End Select

        ' assign context menu
        MainContextMenu.Items = mnuCtxtMenu.Items
        ' Assigning the rebuilt items at the end means the menu shown always reflects the
        ' selection at popup time.
        ctrlMain.lstMain.ContextMenu = MainContextMenu

    End Sub

    ' enable this context menu if an item in the treeview is right-clicked
    Public Sub EnableTreeViewContext(ByVal Node As TreeNode, ByVal Point As System.Drawing.Point)
        ' A right-click that hits no node removes the tree's context menu, so no menu appears over
        ' empty space.
        If Node Is Nothing = False Then
            ' Stores the node for the later tree-menu commands, which build their path from its
            ' FullPath.
            CurrentSelectedNode = Node
            EnableSelectedFolderTreeViewContextMenu()
            MainContextMenuTreeView.Items = mnuCtxtTreeViewMenu.Items
            pnlFenraNor.lstFolders.ContextMenu = MainContextMenuTreeView
        Else
            pnlFenraNor.lstFolders.ContextMenu = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Sets the Undo and Redo items from the first entry of each stack, but only while the first
    ''' tab (the browse tab) is selected; on any other tab both are disabled.
    ''' </summary>
    Public Sub RenderUndo()
        ' undo item
        If tbMain.SelectedIndex = 0 Then
            Dim iCount As Integer = CurrentUndoRedoItems.UndoItems.Count
            Dim UndoItem As UndoRedoItem
            If iCount = 0 Then
                mnuUndo.Enabled = False
                ' Captions are padded with spaces: "&Undo Copy", "&Undo Move" and "&Undo Delete"
                ' all come to 19 characters (10+9, 10+9, 12+7), and the bare "&Undo" comes to 15.
                mnuUndo.Caption = "&Undo" & Space(10)
            Else ' determine the caption of the mnuUndo item
                UndoItem = CType(CurrentUndoRedoItems.UndoItems(0), UndoRedoItem)
                ' An operation type other than Copy, Move or Delete matches no case, so the item
                ' keeps the Enabled state and caption from the previous popup.
                Select Case UndoItem.UndoRedoOperationType
                    Case TheUndoRedoOperationType.Copy
                        mnuUndo.Enabled = True
                        mnuUndo.Caption = "&Undo Copy" & Space(9)
                    Case TheUndoRedoOperationType.Move
                        mnuUndo.Enabled = True
                        mnuUndo.Caption = "&Undo Move" & Space(9)
                    Case TheUndoRedoOperationType.Delete
                        mnuUndo.Enabled = True
                        mnuUndo.Caption = "&Undo Delete" & Space(7)
                End Select
            End If
            ' Redo Item
            Dim iCount2 As Integer = CurrentUndoRedoItems.RedoItems.Count
            Dim RedoItem As UndoRedoItem
            If iCount2 = 0 Then
                mnuRedo.Enabled = False
                ' In this empty-stack branch the Redo caption has no padding, unlike the
                ' non-browse branch below, which adds ten spaces.
                mnuRedo.Caption = "&Redo"
            Else ' determine the caption of the mnuRedo item
                RedoItem = CType(CurrentUndoRedoItems.RedoItems(0), UndoRedoItem)
                Select Case RedoItem.UndoRedoOperationType
                    Case TheUndoRedoOperationType.Copy
                        mnuRedo.Enabled = True
                        mnuRedo.Caption = "&Redo Copy" & Space(9)
                    Case TheUndoRedoOperationType.Move
                        mnuRedo.Enabled = True
                        mnuRedo.Caption = "&Redo Move" & Space(9)
                    Case TheUndoRedoOperationType.Delete
                        mnuRedo.Enabled = True
                        mnuRedo.Caption = "&Redo Delete" & Space(7)
                End Select
            End If
        Else
            mnuUndo.Enabled = False
            mnuUndo.Caption = "&Undo" & Space(10)
            mnuRedo.Enabled = False
            mnuRedo.Caption = "&Redo" & Space(10)
        End If
    End Sub

#End Region

#Region " User-Defined Delegates "

    Public Delegate Sub RenderTransfer_Delegate(ByVal MoveArray As ArrayList)
    Public Delegate Sub RenderDeletion_Delegate(ByVal DeletionArray As ArrayList)
    Public Delegate Sub RenderAuthentication_Delegate()
    Public Delegate Sub RenderWorkOrders_Delegate()
    Public Delegate Sub del_StandardDelegate()
    Public Delegate Sub del_RenderMenu(ByVal FolderType As TheFolderType)
    Public Delegate Sub del_RenderFolders(ByVal FolderCollection() As Object, ByVal Collection As TreeNodeCollection)
    Public Delegate Sub del_EditWorkOrder()
    Public Delegate Sub del_RenderSummaryBar(ByVal objCollection() As Object)
    Public Delegate Sub del_RenderItems(ByVal Collection() As Object)

#End Region

#Region " Context Menus "

    ' Enable/Disable all the menu items in the primary context menu
    Private Sub MainContextMenu_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainContextMenu.Popup
        ' Because this runs on every popup, the menu never shows a stale selection or undo state.
        EnableContextMenu()
    End Sub

    ' Open an item
    Private Sub mnuOpenItem_Click(sender As Object, e As EventArgs) Handles mnuOpenItem.Click
        ' DoEvents lets pending messages, such as the menu closing and repaint, run before the
        ' wait cursor appears. The Enabled check means a click on a disabled item does nothing.
        Application.DoEvents()
        If mnuOpenItem.Enabled = True Then
            Cursor.Current = Cursors.WaitCursor
            ' Delegates to Item_Open on the form instance held by modForms, which acts on the
            ' list's current selection.
            modForms.frmMain.Item_Open()
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ' Open a folder
    Private Sub mnuOpenFolder_Click(sender As Object, e As EventArgs) Handles mnuOpenFolder.Click
        Try
            ' The origin is recorded before SetCurrentDirectory so the directory change can see
            ' how it was triggered.
            modForms.frmMain.CurrentDirectoryCreatedFrom = TheCreatedFrom.FromOther
            Dim MyCollection() As Object = CType(ctrlMain.lstMain.SelectedItems(0).Tag(), Object())
            ' Element 2 of the first selected item's Tag array holds the folder path. A missing
            ' selection or a Tag of another shape raises an exception, which is swallowed, so the
            ' click then does nothing.
            modForms.frmMain.SetCurrentDirectory(CStr(MyCollection(2)))
        Catch ex As Exception

        End Try
    End Sub

    ' Show the folder's properties
    Private Sub mnuFolderProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFolderProperties.Click
        ' Passing Nothing asks ViewProperties for the folder-level properties rather than those of
        ' a particular item.
        ViewProperties(Nothing)
    End Sub

#End Region

#Region " Change Security Restrictions "

    Private Sub mnuChangeSecurityRestrictions_Click(sender As Object, e As EventArgs) Handles mnuChangeSecurityRestrictions.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        ' Only users whose restrictions allow modification get the restriction editor; everyone
        ' else sees the security dialog instead.
        If CurrentUser.User_SecurityRestrictions.Allow_usersModify = True Then
            Dim frmApplyRestrictions As New frmRestrictionsApply
            Dim frmResult As DialogResult = frmApplyRestrictions.ShowDialog()
            If frmResult = DialogResult.OK Then
                ' The operations form runs only after OK, and it receives the restrictions the
                ' user picked in the first dialog.
                Dim frmSecurityOperations As New frmOperations(frmApplyRestrictions.CurrentRestrictions)
                frmSecurityOperations.ShowDialog()
            End If
        Else
            Dim frmSecurityDialog As New frmSecurityDialog()
            frmSecurityDialog.ShowDialog()
        End If
        Cursor.Current = Cursors.Default
    End Sub

#End Region

#Region " TRAY CONTEXT MENU "

    Private Sub MainContextMenuTray_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainContextMenuTray.Popup
        mnuCtxtTrayMenu.Items.Clear()
        ' The tray menu is rebuilt on each popup and holds only the Exit item.
        mnuCtxtTrayMenu.Items.Add(mnuExit)
        MainContextMenuTray.Items = mnuCtxtTrayMenu.Items
        notificationIcon.ContextMenu = MainContextMenuTray
    End Sub

#End Region

#Region " FORM MENU "

    Private Sub mnuPrivacyPolicy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrivacyPolicy.Click

        ' show cursor
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        ' show privacy policy
        Dim frmPrivacyPolicy As New frmPrivacyPolicy
        frmPrivacyPolicy.ShowDialog()
        ' The privacy form is disposed as soon as its modal ShowDialog returns.
        frmPrivacyPolicy.Dispose()

        ' hide cursor
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub mnuLicenseAgreement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLicenseAgreement.Click

        ' show cursor
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        Dim frmLicenseAgreement As New frmLicenseAgreement
        frmLicenseAgreement.ShowDialog()

        ' hide cursor
        Cursor.Current = Cursors.Default

    End Sub

#End Region

#Region " TAB CONTROL CONTEXT MENU "

    ''' <summary>
    ''' Builds the tab-strip menu by the kind of page selected. The browse tab reuses the file-list
    ''' menu built for an empty selection, and a work-order or user page gets its own file-style
    ''' commands.
    ''' </summary>
    Private Sub MainContextMenuTabs_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainContextMenuTabs.Popup
        ' initialize context menu
        MainContextMenuTabs.Items.Clear()
        Try
            Dim iIndex As Integer = tbMain.SelectedIndex
            ' set context menu if the selected tab is browse - otherwise set work order context menu
            If iIndex = 0 Then

                EnableDeSelectedItemContextMenu()

                ' For the browse tab the whole item collection is taken from mnuCtxtMenu;
                ' tbMain.ContextMenu is not reassigned in this branch.
                MainContextMenuTabs.Items = mnuCtxtMenu.Items

            ElseIf TypeOf tbMain.SelectedTab.Controls(0) Is ctrlWorkOrder Then ' work order tab

                MainContextMenuTabs.Items.Add(mnuSave)
                MainContextMenuTabs.Items.Add(mnuSaveAs)
                MainContextMenuTabs.Items.Add(mnuSep)
                MainContextMenuTabs.Items.Add(mnuExportImport)
                MainContextMenuTabs.Items.Add(mnuSep)
                MainContextMenuTabs.Items.Add(mnuPrint)
                MainContextMenuTabs.Items.Add(mnuSep)
                MainContextMenuTabs.Items.Add(mnuTabProperties)
                MainContextMenuTabs.Items.Add(mnuSep)
                MainContextMenuTabs.Items.Add(mnuClose)
                ' GenerateFileMenu runs after the items are added, so it can adjust the shared
                ' items this menu now shows.
                GenerateFileMenu()
                MainContextMenuTabs.Items = MainContextMenuTabs.Items

                tbMain.ContextMenu = MainContextMenuTabs

            ElseIf TypeOf tbMain.SelectedTab.Controls(0) Is ctrlUser Then  ' user tab

                MainContextMenuTabs.Items.Add(mnuSaveUser)
                MainContextMenuTabs.Items.Add(mnuSaveUserAs)
                MainContextMenuTabs.Items.Add(mnuSep)
                MainContextMenuTabs.Items.Add(mnuPrint)
                MainContextMenuTabs.Items.Add(mnuSep)
                MainContextMenuTabs.Items.Add(mnuClose)
                GenerateFileMenu()
                MainContextMenuTabs.Items = MainContextMenuTabs.Items
                tbMain.ContextMenu = MainContextMenuTabs

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        ' Dispatches Close to whichever page control the selected tab holds; other page types
        ' ignore the command.
        If TypeOf tbMain.SelectedTab.Controls(0) Is ctrlWorkOrder Then ' work order tab
            Dim MyCtrlWorkOrder As ctrlWorkOrder = CType(tbMain.SelectedTab.Controls(0), ctrlWorkOrder)
            MyCtrlWorkOrder.Close()

        ElseIf TypeOf tbMain.SelectedTab.Controls(0) Is ctrlUser Then ' user tab
            Dim MyCtrlUser As ctrlUser = CType(tbMain.SelectedTab.Controls(0), ctrlUser)
            MyCtrlUser.Close()

        End If
    End Sub

    Private Sub mnuFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile.Click

    End Sub

    Private Sub mnuTabProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTabProperties.Click


        ' show cursor
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        If TypeOf tbMain.SelectedTab.Controls(0) Is ctrlWorkOrder Then ' work order tab
            Dim MyCtrlWorkOrder As ctrlWorkOrder = CType(tbMain.SelectedTab.Controls(0), ctrlWorkOrder)

            ' show the properties balloon if the current mode is given
            Select Case MyCtrlWorkOrder.CurrentMode

                ' Properties exist only for a saved work order, so in Add mode a warning balloon
                ' is shown next to the control's OK button instead.
                Case TheCurrentMode.Add ' add mode

                    MyCtrlWorkOrder.DraderelBalloon.Show("You cannot view the properties for this work order until it has been added.", _
                                                      "Cannot View Properties", _
                                                      MyCtrlWorkOrder.btnOK, _
                                                      BalloonTooltipIcon.Warning, _
                                                      True)

                Case TheCurrentMode.Edit ' edit mode


                    ' check to make sure form is not already open
                    For Each Win As frmProperties In WindowList_Properties
                        If Win Is Nothing = False Then
                            If Win.WorkOrderID = MyCtrlWorkOrder.CurrentWorkOrderID Then
                                Win.BringToFront()
                                Win.WindowState = FormWindowState.Normal
                                Exit Sub
                            End If
                        End If
                    Next

                    Dim MyForm As New frmProperties(MyCtrlWorkOrder.CurrentWorkOrderID)
                    ' The Closed handler is attached before the form is shown and listed, so
                    ' OnFrmPropertiesClose can react when the window closes.
                    AddHandler MyForm.Closed, AddressOf OnFrmPropertiesClose
                    MyForm.Show()
                    WindowList_Properties.Add(MyForm)
            End Select

        End If

        ' hide cursor
        Cursor.Current = Cursors.Default

    End Sub

#End Region

#Region " HELP MENU "

    Private Sub mnuRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRegister.Click

        ' show cursor
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        ' show registration form
        Dim frmRegister As New frmRegister
        Dim frmResult As DialogResult = frmRegister.ShowDialog()
        If frmResult = Windows.Forms.DialogResult.OK Then
            ' On OK a tray balloon confirms registration with the product name; any other result
            ' re-runs CheckRegistration so the program re-evaluates its registration status.
            notificationIcon.ShowBalloon(NotifyIcon.EBalloonIcon.Info, "You have successfully registered the " & Application.ProductName & ".", "Registration Successful", 15000)
        Else
            CheckRegistration()
        End If

        ' hide cursor
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub mnuSubmitFeedback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSubmitFeedback.Click

        ' show cursor
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        ' show submit feedback form
        Dim frmFeedback As New frmFeedback
        frmFeedback.ShowDialog()

        ' hide cursor
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub mnuHelpCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpCenter.Click

        ' show cursor
        Cursor.Current = Cursors.WaitCursor

        ' attempt to start FenraNor DataTrack Help Center
        Try
            ' The help center is started through a shortcut file expected in the startup folder.
            Dim strHelpCenter As String = Application.StartupPath & "\FenraNor DataTrack Help Center.lnk"
            Dim FileInfo As New IO.FileInfo(strHelpCenter)
            If FileInfo.Exists = True Then
                ' Process.Start on a .lnk path hands it to the shell, which follows the shortcut.
                Process.Start(strHelpCenter)
            Else
                MessageBox.Show("The FenraNor DataTrack Help Center does not appear to be installed.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            ' A launch failure shows the same "not installed" warning as a missing shortcut, so
            ' the user never sees a raw exception.
            MessageBox.Show("The FenraNor DataTrack Help Center does not appear to be installed.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        ' hide cursor
        Cursor.Current = Cursors.Default

    End Sub

#End Region

#Region " TreeView Menu "

    Private Sub mnuOpenFolderTreeView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenFolderTreeView.Click
        modForms.frmMain.CurrentDirectoryCreatedFrom = TheCreatedFrom.FromOther
        ' The path is the node's FullPath with a leading backslash; with the default separator, a
        ' node "Orders" under root "Clients" gives "\Clients\Orders".
        modForms.frmMain.SetCurrentDirectory("\" & CurrentSelectedNode.FullPath)
    End Sub

    Private Sub mnuFolderPropertiesTreeView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFolderPropertiesTreeView.Click
        ' show cursor
        Cursor.Current = Cursors.WaitCursor

        ' show folder properties
        Dim frmFolderProperties As New frmFolderProperties("\" & CurrentSelectedNode.FullPath)
        frmFolderProperties.ShowDialog()

        ' hide cursor
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub mnuTipOfTheDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTipOfTheDay.Click

        ' show cursor
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        ' show FenraNor DataTrack Tips Of The Day
        If modForms.frmTipOfTheDay Is Nothing = True Then
            modForms.frmTipOfTheDay = NewTipOfTheDay()
            modForms.frmTipOfTheDay.Show()
        Else
            modForms.frmTipOfTheDay.Show()
        End If

        ' hide cursor
        Cursor.Current = Cursors.Default

    End Sub

#End Region

End Class
