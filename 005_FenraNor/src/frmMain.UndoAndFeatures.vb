' Replays recorded work-order moves for undo and redo, and keeps the main form's buttons, menu
' items and panel links enabled or disabled to match the selection, tab, directory and folder
' type. Undo and redo rebuild the shared ClipBoard as a cut from an UndoRedoItem, hand it to
' WorkOrder_Paste, and then drop that entry from its list. The copy, move and send-to commands
' fill the same clipboard through WorkOrder_Copy or WorkOrder_Cut and then paste. CheckFeatures is
' the central refresh: it applies selection rules, then tab rules, then top-level directory rules,
' then folder-type modes, and finally RenderRestrictions. Because each later step can switch off
' what an earlier one switched on, the permission check in RenderRestrictions has the last word.
' Commands that change directories first check the current user's Allow_modifyDirectories flag.
Imports FenraNor.Components.Toolbar
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Management.FileAndDirectory
Imports FenraNor.DataTrack.Management.CurrentSession
Imports FenraNor.DataTrack.Management.DataTrackDatabase
Imports FenraNor.DataTrack.Forms
Imports FenraNor.DataTrack.Management
Imports FenraNor.DataTrack.WorkOrderDesign

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Methods "

#Region " UNDO REDO "

    ''' <summary>
    ''' Replays only the entry at index 0 of UndoItems. With an empty list, only the cursor changes.
    ''' The Move, Copy/Delete and Rename branches all do the same steps: build a cut clipboard on
    ''' the entry's source directory, load its objects, paste into its destination with False, and
    ''' remove the entry. An operation type outside these cases leaves the list as it is.
    ''' </summary>
    Public Sub WorkOrder_Undo()
        ' Lets pending window messages run before the wait cursor goes up and the paste blocks the
        ' UI thread.
        Application.DoEvents()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        If CurrentUndoRedoItems.UndoItems.Count > 0 Then
            Dim action As FenraNor.DataTrack.Components.UndoRedoItem
            action = CurrentUndoRedoItems.UndoItems(0)
            Select Case action.UndoRedoOperationType
                Case TheUndoRedoOperationType.Move
                    ' Whatever the user had cut or copied is discarded, because undo takes over
                    ' the one shared clipboard.
                    EmptyClipBoard()
                    ClipBoard = New ClipBoard(action.UndoRedoSourceDirectory)
                    ' Every replay uses the Cut type, including Copy and Delete entries.
                    ClipBoard.ClipBoardType = TheClipBoardType.Cut
                    Dim workorderobjects As Object()
                    ' Each element is an Object array describing one work-order item, added in the
                    ' order it was recorded.
                    For Each workorderobjects In action.UndoRedoObjects
                        ClipBoard.WorkOrderItems.Add(workorderobjects)
                    Next
                    ' An undone cut-paste goes back where it came from (the move was recorded the other way round).
                    WorkOrder_Paste(action.UndoRedoDestinationDirectory, False)
                    ' Removed only after the paste returns. If WorkOrder_Paste throws, the entry
                    ' stays in UndoItems and the wait cursor is not reset by this method.
                    CurrentUndoRedoItems.UndoItems.Remove(action)
                ' Copy and Delete entries are reversed exactly as a move is, from the recorded
                ' source directory into the recorded destination directory.
                Case TheUndoRedoOperationType.Copy, TheUndoRedoOperationType.Delete
                    EmptyClipBoard()
                    ClipBoard = New ClipBoard(action.UndoRedoSourceDirectory)
                    ClipBoard.ClipBoardType = TheClipBoardType.Cut
                    Dim workorderobjects As Object()
                    For Each workorderobjects In action.UndoRedoObjects
                        ClipBoard.WorkOrderItems.Add(workorderobjects)
                    Next
                    ' Undo passes False as the second paste argument. Redo and the folder commands
                    ' pass True.
                    WorkOrder_Paste(action.UndoRedoDestinationDirectory, False)
                    CurrentUndoRedoItems.UndoItems.Remove(action)
                Case TheUndoRedoOperationType.Rename
                    EmptyClipBoard()
                    ClipBoard = New ClipBoard(action.UndoRedoSourceDirectory)
                    ClipBoard.ClipBoardType = TheClipBoardType.Cut
                    Dim workorderobjects As Object()
                    For Each workorderobjects In action.UndoRedoObjects
                        ClipBoard.WorkOrderItems.Add(workorderobjects)
                    Next
                    WorkOrder_Paste(action.UndoRedoDestinationDirectory, False)
                    CurrentUndoRedoItems.UndoItems.Remove(action)
            End Select
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Mirrors WorkOrder_Undo with the two directories swapped. For an entry with source "\Work
    ''' Orders\A" and destination "\Work Orders\B", undo builds the clipboard on A and pastes into
    ''' B, while redo builds it on B and pastes back into A.
    ''' </summary>
    Public Sub WorkOrder_Redo()
        Application.DoEvents()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        If CurrentUndoRedoItems.RedoItems.Count > 0 Then
            Dim action As FenraNor.DataTrack.Components.UndoRedoItem
            action = CurrentUndoRedoItems.RedoItems(0) 'Can't remember anytyhing after the first one.
            Select Case action.UndoRedoOperationType
                Case TheUndoRedoOperationType.Move
                    EmptyClipBoard()
                    ' The clipboard is built on the destination directory here, the reverse of
                    ' undo.
                    ClipBoard = New ClipBoard(action.UndoRedoDestinationDirectory)
                    ClipBoard.ClipBoardType = TheClipBoardType.Cut
                    Dim workorderobjects As Object()
                    For Each workorderobjects In action.UndoRedoObjects
                        ClipBoard.WorkOrderItems.Add(workorderobjects)
                    Next
                    ' Pasting into the source directory re-applies the original operation. The
                    ' entry leaves RedoItems only if this returns.
                    WorkOrder_Paste(action.UndoRedoSourceDirectory, True)
                    CurrentUndoRedoItems.RedoItems.Remove(action)
                Case TheUndoRedoOperationType.Copy, TheUndoRedoOperationType.Delete
                    EmptyClipBoard()
                    ClipBoard = New ClipBoard(action.UndoRedoDestinationDirectory)
                    ClipBoard.ClipBoardType = TheClipBoardType.Cut
                    Dim workorderobjects As Object()
                    For Each workorderobjects In action.UndoRedoObjects
                        ClipBoard.WorkOrderItems.Add(workorderobjects)
                    Next
                    WorkOrder_Paste(action.UndoRedoSourceDirectory, True)
                    CurrentUndoRedoItems.RedoItems.Remove(action)
                Case TheUndoRedoOperationType.Rename
                    EmptyClipBoard()
                    ClipBoard = New ClipBoard(action.UndoRedoDestinationDirectory)
                    ClipBoard.ClipBoardType = TheClipBoardType.Cut
                    Dim workorderobjects As Object()
                    For Each workorderobjects In action.UndoRedoObjects
                        ClipBoard.WorkOrderItems.Add(workorderobjects)
                    Next
                    WorkOrder_Paste(action.UndoRedoSourceDirectory, True)
                    CurrentUndoRedoItems.RedoItems.Remove(action)
            End Select
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    '''     Organizes the undo redo entries according to the standard.
    ''' </summary>
    Public Sub OrganizeUndoRedo()
        ' Trims at most one entry per call, so the limits hold only if this runs after each
        ' addition. An undo list of 4 loses the entry at index 3, leaving 3. A redo list of 2
        ' loses index 1, leaving 1. A list of 6 would only drop to 5.
        Dim numberpages As Integer = 3
        If CurrentUndoRedoItems.UndoItems.Count > numberpages Then
            CurrentUndoRedoItems.UndoItems.RemoveAt(numberpages)
        End If
        If CurrentUndoRedoItems.RedoItems.Count > 1 Then
            CurrentUndoRedoItems.RedoItems.RemoveAt(1)
        End If

    End Sub

#End Region 'Undo Redo


    ''' <summary>
    ''' Asks for a target folder, starting at CurrentDirectory, then copies the selected work orders
    ''' there. Cancelling the dialog leaves the clipboard untouched. Users without
    ''' Allow_modifyDirectories only see frmSecurityDialog.
    ''' </summary>
    Public Sub WorkOrder_CopyToFolder()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        If CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions. _
                Allow_modifyDirectories = True Then
            Dim browseform As New frmBrowseForFolder(TheFolderRetrievalMode.Directories)
            browseform.lblMain.Text = "Copy the selected work order(s) to a folder."
            browseform.ReturnDirectory = CurrentDirectory
            Dim result As DialogResult = browseform.ShowDialog
            If result = DialogResult.OK Then
                ' WorkOrder_Copy refills the shared clipboard, so a folder copy discards whatever
                ' the user had placed on it before.
                WorkOrder_Copy()
                WorkOrder_Paste(browseform.ReturnDirectory, True)
            End If
        Else
            Dim restrictionsform As New frmSecurityDialog
            restrictionsform.ShowDialog()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as WorkOrder_CopyToFolder, except WorkOrder_Cut loads the clipboard, so the
    ''' selection is moved instead of copied.
    ''' </summary>
    Public Sub WorkOrder_MoveToFolder()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        If CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions. _
                Allow_modifyDirectories = True Then
            Dim browseform As New frmBrowseForFolder(TheFolderRetrievalMode.Directories)
            browseform.lblMain.Text = "Move the selected work order(s) to a folder."
            browseform.ReturnDirectory = CurrentDirectory
            Dim result As DialogResult = browseform.ShowDialog
            If result = DialogResult.OK Then
                WorkOrder_Cut()
                WorkOrder_Paste(browseform.ReturnDirectory, True)
            End If
        Else
            Dim restrictionsform As New frmSecurityDialog
            restrictionsform.ShowDialog()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Path is the send-to destination. The dialog shows it, and its chkCopy box chooses between
    ''' copying and moving. Both choices paste with True, and the same permission gate applies as
    ''' for the folder commands.
    ''' </summary>
    Public Sub WorkOrder_SendTo(ByVal Path As String)
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        If CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions. _
        Allow_modifyDirectories = True Then
            Dim sendtoform As New frmSendToOption
            sendtoform.lblDirectory.Text = Path
            Dim result As DialogResult = sendtoform.ShowDialog
            If result = DialogResult.OK Then
                Select Case sendtoform.chkCopy.Checked
                    Case True
                        WorkOrder_Copy()
                        WorkOrder_Paste(Path, True)
                    Case False
                        WorkOrder_Cut()
                        WorkOrder_Paste(Path, True)
                End Select
            End If
        Else
            Dim restrictionsform As New frmSecurityDialog
            restrictionsform.ShowDialog()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Locks the form for a long-running operation: the status panel switches to progress mode and
    ''' the folders panel and cancel-search can be disabled on request. The blanket disables leave
    ''' navigation, search, clipboard, properties, send-to, open and refresh off whatever the
    ''' selection is.
    ''' </summary>
    Public Sub DisableFeaturesExtended(ByVal DisableFoldersPanel As Boolean, ByVal DisableCancelSearch As Boolean)
        pnlStatus.PanelMode = TheStatusRenderMode.Progress
        pnlFenraNor.DisablePanels(DisableFoldersPanel, DisableCancelSearch)
        tlbar.Enabled = False

        ' Runs before the disables below. Called after them instead, it would re-enable commands
        ' for the current selection and tab.
        CheckFeatures()

        btnBack.Enabled = False
        mnuBack.Enabled = False
        mnuForward.Enabled = False
        btnForward.Enabled = False
        mnuUp.Enabled = False
        btnUp.Enabled = False
        mnuBack.Enabled = False
        mnuForward.Enabled = False
        btnBack.Enabled = False
        btnForward.Enabled = False

        btnSearch.Enabled = False
        btnFolders.Enabled = False
        mnuSearch.Enabled = False
        mnuFolders.Enabled = False

        btnCut.Enabled = False
        btnCopy.Enabled = False
        btnPaste.Enabled = False
        btnRemove.Enabled = False
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
        mnuDelete.Enabled = False

        mnuProperties.Enabled = False
        pnlFenraNor.lblWorkOrderProperties.Enabled = False  'Disable the properties button
        mnuCopyToFolder.Enabled = False
        mnuMoveToFolder.Enabled = False
        mnuProperties.Enabled = False
        pnlFenraNor.lblWorkOrderProperties.Enabled = False  'Disable the properties button
        mnuSendTo.Enabled = False
        Dim Item As DraderelBarItem
        ' Every send-to entry is disabled, including "(Empty)" placeholders.
        For Each Item In mnuSendTo.Items
            Item.Enabled = False
        Next

        mnuOpenSelected.Enabled = False
        mnuOpenSelectedAs.Enabled = False
        mnuOpenSelectedArchive.Enabled = False
        mnuOpenSelectedUser.Enabled = False
        mnuOpenSelectedUserAs.Enabled = False

        mnuRefresh.Enabled = False
    End Sub

    ''' <summary>
    ''' Sets the no-selection state: the summary control shows no selection and every per-item
    ''' command is turned off. The With block targets the form held in modForms.frmMain, while
    ''' mnuSendTo, written without a leading dot, belongs to this instance.
    ''' </summary>
    Public Sub DisableFeatures()
        With modForms.frmMain
            ' Clears the summary view so it stops describing a previously selected item.
            .ctrlMain.SummaryMode = TheSummaryMode.NoSelection
            .btnRemove.Enabled = False
            .btnCut.Enabled = False
            .btnCopy.Enabled = False
            .mnuCut.Enabled = False
            .mnuCopy.Enabled = False
            .mnuOpenSelected.Enabled = False
            .mnuOpenSelectedAs.Enabled = False
            .mnuOpenSelectedUserAs.Enabled = False
            .mnuDelete.Enabled = False
            .mnuRename.Enabled = False
            .mnuCopyToFolder.Enabled = False
            .mnuMoveToFolder.Enabled = False
            .mnuProperties.Enabled = False

            ' Printing needs a selection, so it follows the other per-item commands.
            .mnuPrint.Enabled = False


            .mnuCopyToFolder.Enabled = False
            .mnuMoveToFolder.Enabled = False
            .mnuOpenSelectedUser.Enabled = False
            .mnuProperties.Enabled = False
            .pnlFenraNor.lblUserDelete.Enabled = False
            .pnlFenraNor.lblUserEdit.Enabled = False
            .pnlFenraNor.lblOpenWorkOrder.Enabled = False
            .pnlFenraNor.lblDeleteWorkOrder.Enabled = False
            .pnlFenraNor.lblWorkOrderProperties.Enabled = False
            .pnlFenraNor.lblWorkOrderProperties.Enabled = False

            mnuSendTo.Enabled = False
            Dim Item As DraderelBarItem
            For Each Item In mnuSendTo.Items
                Item.Enabled = False
            Next
        End With
    End Sub

    ''' <summary>
    ''' Counterpart of DisableFeatures for when something is selected. It does not touch SummaryMode
    ''' and does not enable mnuSendToArchive; CheckFeatures sets those per case and then narrows
    ''' these broad enables for special items.
    ''' </summary>
    Public Sub EnableFeatures()
        With modForms.frmMain
            .btnRemove.Enabled = True
            .btnCut.Enabled = True
            .btnCopy.Enabled = True
            .mnuCut.Enabled = True
            .mnuCopy.Enabled = True
            .mnuDelete.Enabled = True
            .mnuRename.Enabled = True
            .mnuOpenSelectedUserAs.Enabled = True
            .mnuOpenSelectedAs.Enabled = True
            .mnuOpenSelected.Enabled = True
            .mnuCopyToFolder.Enabled = True
            .mnuMoveToFolder.Enabled = True
            ' Unlike DisableFeatures, this turns archive opening on. With no selection,
            ' CheckFeatures turns it off itself.
            .mnuOpenSelectedArchive.Enabled = True

            .mnuPrint.Enabled = True


            .mnuCopyToFolder.Enabled = True
            .mnuMoveToFolder.Enabled = True
            .mnuProperties.Enabled = True
            .mnuOpenSelectedUser.Enabled = True
            .mnuProperties.Enabled = True
            .pnlFenraNor.lblUserDelete.Enabled = True
            .pnlFenraNor.lblUserEdit.Enabled = True
            .pnlFenraNor.lblOpenWorkOrder.Enabled = True
            .pnlFenraNor.lblDeleteWorkOrder.Enabled = True
            .pnlFenraNor.lblWorkOrderProperties.Enabled = True
            mnuSendTo.Enabled = True
            Dim Item As DraderelBarItem
            For Each Item In mnuSendTo.Items
                ' Entries captioned "(Empty)" are placeholders and stay disabled, matching
                ' EnableSendTo.
                If Item.Caption <> "(Empty)" Then
                    Item.Enabled = True
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Recomputes every command's state from scratch. On Error Resume Next means any failing
    ''' statement, such as a bad Tag cast, is skipped and the remaining rules still run. For one
    ''' selected item whose Tag is an Object array starting with "User", the result is:
    ''' EnableFeatures, then cut, copy, open and send-to-archive off, and delete back on.
    ''' </summary>
    Public Sub CheckFeatures()

        On Error Resume Next

        ' Does nothing while the global form reference is unset.
        If Not modForms.frmMain Is Nothing Then

            With Me
                ' With no selection, the restore link and menu act on the whole bin, hence the
                ' "All Items" caption.
                If .ctrlMain.lstMain.SelectedItems.Count = 0 Then
                    mnuOpenSelectedArchive.Enabled = False
                    pnlFenraNor.lblArchiveOpen.Enabled = False
                    mnuSendToArchive.Enabled = False
                    DisableFeatures()
                    pnlFenraNor.lblRecycleBinRestore.LinkText = "Restore All Items"
                    mnuRecycleBinRestore.Caption = "Restore All Items"
                ElseIf .ctrlMain.lstMain.SelectedItems.Count = 1 Then
                    EnableFeatures()
                    ' A String Tag marks an ordinary entry that may be sent to the archive. Any
                    ' other Tag is read as an Object array whose first element names the kind of
                    ' entry.
                    If TypeOf .ctrlMain.lstMain.SelectedItems(0).Tag Is String Then
                        mnuSendToArchive.Enabled = True
                    Else
                        mnuSendToArchive.Enabled = False
                        mnuCut.Enabled = False
                        mnuCopy.Enabled = False
                        mnuCopyToFolder.Enabled = False
                        mnuMoveToFolder.Enabled = False
                        btnCut.Enabled = False
                        btnCopy.Enabled = False
                        pnlFenraNor.lblOpenWorkOrder.Enabled = False
                        mnuOpenSelected.Enabled = False
                        mnuOpenSelectedAs.Enabled = False
                        Dim infoarray() As Object
                        ' If the Tag is not an Object array, the cast fails and On Error Resume
                        ' Next moves past it, so the delete commands may keep their EnableFeatures
                        ' state.
                        infoarray = CType(.ctrlMain.lstMain.SelectedItems(0).Tag, Object())
                        Select Case infoarray(0)
                            ' Among non-String entries, only "User" rows may be deleted. Every
                            ' other kind has all three delete controls switched off.
                            Case "User"
                                mnuDelete.Enabled = True
                                btnRemove.Enabled = True
                                pnlFenraNor.lblDeleteWorkOrder.Enabled = True
                            Case Else
                                mnuDelete.Enabled = False
                                btnRemove.Enabled = False
                                pnlFenraNor.lblDeleteWorkOrder.Enabled = False
                        End Select
                    End If
                    mnuOpenSelectedArchive.Enabled = True
                    pnlFenraNor.lblArchiveOpen.Enabled = True

                    pnlFenraNor.lblRecycleBinRestore.LinkText = "Restore the Selected Item"
                    mnuRecycleBinRestore.Caption = "Restore the Selected Item"

                    mnuOpenSelectedUser.Enabled = True
                    mnuOpenSelectedUserAs.Enabled = True
                ' Multiple selections get no per-item Tag checks. Send-to-archive and the broad
                ' enables apply even if some selected rows would be restricted on their own.
                ElseIf .ctrlMain.lstMain.SelectedItems.Count > 1 Then
                    mnuOpenSelectedArchive.Enabled = True
                    pnlFenraNor.lblArchiveOpen.Enabled = True


                    mnuSendToArchive.Enabled = True
                    pnlFenraNor.lblRecycleBinRestore.LinkText = "Restore the Selected Items"
                    mnuRecycleBinRestore.Caption = "Restore the Selected Items"

                    mnuOpenSelectedUser.Enabled = True
                    mnuOpenSelectedUserAs.Enabled = True

                    .ctrlMain.SummaryMode = TheSummaryMode.MultipleSelection
                    Call EnableFeatures()
                End If

                'This logic is for pages that are not special pages.
                Select Case tbMain.SelectedIndex

                    ' Index 0 is the directory browsing tab. Every other tab falls to Case Else
                    ' and loses navigation and clipboard commands.
                    Case 0
                        ' Back needs at least two entries in Directories_Back, while Forward needs
                        ' only one in Directories_Forward. With Directories_Back.Count = 1, Back
                        ' stays disabled.
                        If Directories_Back.Count > 1 Then
                            btnBack.Enabled = True
                            mnuBack.Enabled = True
                        Else
                            btnBack.Enabled = False
                            mnuBack.Enabled = False
                        End If
                        If Directories_Forward.Count > 0 Then
                            btnForward.Enabled = True
                            mnuForward.Enabled = True
                        Else
                            btnForward.Enabled = False
                            mnuForward.Enabled = False
                        End If

                        ' Adding a favourite is disabled on this path.
                        mnuAddFavorite.Enabled = False

                        btnSearch.Enabled = True
                        btnFolders.Enabled = True
                        mnuSearch.Enabled = True
                        mnuFolders.Enabled = True
                        btnUp.Enabled = True

                        mnuUp.Enabled = True

                        mnuNewArchive.Enabled = True

                        ' In VB, comparing a String to Nothing with = is also true for "", so an
                        ' empty directory disables paste as well.
                        If CurrentDirectory = Nothing Then
                            btnPaste.Enabled = False
                            mnuPaste.Enabled = False
                        ElseIf Not ClipBoard Is Nothing Then
                            ' A cut cannot be pasted into the directory that equals the
                            ' clipboard's DestinationPath, while a copy can be pasted anywhere.
                            ' The same rule is repeated in CheckClipBoard.
                            If ClipBoard.ClipBoardType = TheClipBoardType.Cut Then
                                If CurrentDirectory = ClipBoard.DestinationPath Then
                                    btnPaste.Enabled = False
                                    mnuPaste.Enabled = False
                                Else
                                    btnPaste.Enabled = True
                                    mnuPaste.Enabled = True
                                End If
                            Else
                                btnPaste.Enabled = True
                                mnuPaste.Enabled = True
                            End If
                        Else
                            btnPaste.Enabled = False
                            mnuPaste.Enabled = False
                        End If
                        ' A directory built from search results never accepts a paste, whatever
                        ' the clipboard holds.
                        If CurrentDirectoryCreatedFrom = TheCreatedFrom.Search Then
                            btnPaste.Enabled = False
                            mnuPaste.Enabled = False
                        End If
                        mnuSelectAll.Enabled = True
                        mnuDeSelectAll.Enabled = True
                    ' On non-directory tabs, this disables whatever the selection rules above just
                    ' enabled.
                    Case Else
                        'If its not the directory page then disable the following opperations
                        mnuNewArchive.Enabled = False
                        mnuOpenSelectedArchive.Enabled = False
                        btnSearch.Enabled = False
                        btnFolders.Enabled = False
                        mnuSearch.Enabled = False
                        mnuFolders.Enabled = False
                        btnBack.Enabled = False
                        mnuBack.Enabled = False
                        mnuForward.Enabled = False
                        btnForward.Enabled = False
                        mnuUp.Enabled = False
                        btnUp.Enabled = False

                        btnCut.Enabled = False
                        btnCopy.Enabled = False
                        btnPaste.Enabled = False
                        btnRemove.Enabled = False
                        mnuCut.Enabled = False
                        mnuCopy.Enabled = False
                        mnuPaste.Enabled = False
                        mnuDelete.Enabled = False

                        mnuProperties.Enabled = False
                        pnlFenraNor.lblWorkOrderProperties.Enabled = False  'Disable the properties button
                        mnuCopyToFolder.Enabled = False
                        mnuMoveToFolder.Enabled = False
                        mnuProperties.Enabled = False
                        pnlFenraNor.lblWorkOrderProperties.Enabled = False  'Disable the properties button
                        mnuSendTo.Enabled = False
                        Dim Item As DraderelBarItem
                        For Each Item In mnuSendTo.Items
                            Item.Enabled = False
                        Next

                        mnuOpenSelected.Enabled = False
                        mnuOpenSelectedAs.Enabled = False
                        mnuOpenSelectedUser.Enabled = False
                        mnuOpenSelectedUserAs.Enabled = False
                        mnuSelectAll.Enabled = False
                        mnuDeSelectAll.Enabled = False
                End Select

                ' Save As is disabled on every refresh.
                mnuSaveAs.Enabled = False

                ' Exact matches on top-level locations disable Up; for example, "\Work Orders"
                ' disables it, but "\Work Orders\Site A" keeps it as the tab rules set it. Both ""
                ' and Nothing hit the first case.
                Select Case CurrentDirectory
                    Case ""
                        btnUp.Enabled = False
                        mnuUp.Enabled = False
                    Case "\"
                        btnUp.Enabled = False
                        mnuUp.Enabled = False
                    Case "\Work Orders"
                        btnUp.Enabled = False
                        mnuUp.Enabled = False
                    Case "Work Orders"
                        btnUp.Enabled = False
                        mnuUp.Enabled = False
                    Case "\Users"
                        btnUp.Enabled = False
                        mnuUp.Enabled = False
                    Case "\Archives"
                        btnUp.Enabled = False
                        mnuUp.Enabled = False
                    Case "\Recycle Bin"
                        btnUp.Enabled = False
                        mnuUp.Enabled = False
                    Case "\Search Results"
                        btnUp.Enabled = False
                        mnuUp.Enabled = False
                End Select

                ' Folder-type modes run after the general rules so their disables win. For search
                ' results the mode follows pnlFenraNor.CurrentSearchMode.
                Select Case CurrentFolderType
                    ' Each folder type narrows the commands after the general rules. For search
                    ' folders, the search mode picks the matching restriction, and a work-order
                    ' search only blocks paste.
                    Case TheFolderType.Archives
                        DisableArchivesMode()
                    Case TheFolderType.RecycleBin
                        DisableRecycleBinMode()
                    Case TheFolderType.Users
                        DisableUsersMode()
                    Case TheFolderType.Search
                        Select Case pnlFenraNor.CurrentSearchMode
                            Case TheSearchMode.WorkOrders
                                mnuPaste.Enabled = False
                                btnPaste.Enabled = False
                            Case TheSearchMode.Archives
                                DisableArchivesMode()
                            Case TheSearchMode.Users
                                DisableUsersMode()
                            Case TheSearchMode.RecycleBin
                                DisableRecycleBinMode()
                        End Select
                End Select
                ' Runs last, so a user without directory rights loses clipboard and send-to
                ' commands even where every earlier rule enabled them.
                RenderRestrictions()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Blocks clipboard and folder transfers in the recycle bin but, unlike the archive mode, keeps
    ''' delete, properties and send-to as earlier rules left them. Rename is hidden rather than
    ''' disabled, and EnableFeatures only sets its Enabled, so its Visible stays False as far as
    ''' these methods go.
    ''' </summary>
    Public Sub DisableRecycleBinMode()
        btnCut.Enabled = False
        btnCopy.Enabled = False
        btnPaste.Enabled = False
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
        mnuCopyToFolder.Enabled = False
        mnuMoveToFolder.Enabled = False
        mnuRename.Visible = False
    End Sub

    ''' <summary>
    ''' The strictest mode: it also blocks delete, properties and the send-to menu. Only the send-to
    ''' parent is disabled; its items keep their own state.
    ''' </summary>
    Public Sub DisableArchivesMode()
        btnCut.Enabled = False
        btnCopy.Enabled = False
        btnPaste.Enabled = False
        btnRemove.Enabled = False
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
        mnuDelete.Enabled = False
        mnuCopyToFolder.Enabled = False
        mnuMoveToFolder.Enabled = False
        mnuRename.Visible = False
        mnuProperties.Enabled = False
        mnuSendTo.Enabled = False
    End Sub

    ''' <summary>
    ''' Like the archive mode but leaves delete alone, so the "User" rule in CheckFeatures decides
    ''' whether a user row can be deleted.
    ''' </summary>
    Public Sub DisableUsersMode()
        btnCut.Enabled = False
        btnCopy.Enabled = False
        btnPaste.Enabled = False
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
        mnuCopyToFolder.Enabled = False
        mnuMoveToFolder.Enabled = False
        mnuRename.Visible = False
        mnuProperties.Enabled = False
        mnuSendTo.Enabled = False
    End Sub

    ''' <summary>
    ''' Turns off the send-to menu and every entry under it, including placeholders.
    ''' </summary>
    Public Sub DisableSendTo()
        Dim mnubaritem As DraderelBarItem
        mnuSendTo.Enabled = False
        For Each mnubaritem In mnuSendTo.Items
            mnubaritem.Enabled = False
        Next
    End Sub

    ''' <summary>
    ''' Re-enables the menu but keeps "(Empty)" placeholder entries disabled, the same rule
    ''' EnableFeatures uses.
    ''' </summary>
    Public Sub EnableSendTo()
        Dim mnubaritem As DraderelBarItem
        mnuSendTo.Enabled = True
        For Each mnubaritem In mnuSendTo.Items
            If mnubaritem.Caption <> "(Empty)" Then
                mnubaritem.Enabled = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Applies only the clipboard part of the paste rules. Unlike CheckFeatures, it ignores an
    ''' empty CurrentDirectory and search-created directories, so it can enable paste in places
    ''' CheckFeatures would disable it.
    ''' </summary>
    Public Sub CheckClipBoard()
        If Not ClipBoard Is Nothing Then
            If ClipBoard.ClipBoardType = TheClipBoardType.Cut Then
                If CurrentDirectory = ClipBoard.DestinationPath Then
                    btnPaste.Enabled = False
                    mnuPaste.Enabled = False
                Else
                    btnPaste.Enabled = True
                    mnuPaste.Enabled = True
                End If
            Else
                btnPaste.Enabled = True
                mnuPaste.Enabled = True
            End If
        Else
            btnPaste.Enabled = False
            mnuPaste.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' With no signed-in user, nothing is changed. Otherwise, a user without
    ''' Allow_modifyDirectories loses every command that moves or copies work orders, whatever was
    ''' enabled before.
    ''' </summary>
    Public Sub RenderRestrictions()
        If Not CurrentUser Is Nothing Then
            If CurrentUser.User_SecurityRestrictions.Allow_modifyDirectories = False Then
                mnuCut.Enabled = False
                mnuCopy.Enabled = False
                mnuPaste.Enabled = False
                mnuCopyToFolder.Enabled = False
                mnuMoveToFolder.Enabled = False
                btnCut.Enabled = False
                btnCopy.Enabled = False
                btnPaste.Enabled = False
                mnuSendTo.Enabled = False
                Dim Item As DraderelBarItem
                For Each Item In mnuSendTo.Items
                    Item.Enabled = False
                Next
            End If
        End If
    End Sub

    Public Sub RenderWorkOrderRestrictions(ByVal CtrlWorkOrder As ctrlWorkOrder)
    End Sub


    ''' <summary>
    ''' Reports whether any tab already shows the work order with this ID. Only the first control of
    ''' each tab page is inspected, so every tab page is expected to hold at least one control.
    ''' </summary>
    Public Function IsWorkOrderOpen(ByVal WoID As Integer) As Boolean
        Dim Tabpages As TabPage
        For Each Tabpages In tbMain.TabPages
            If TypeOf Tabpages.Controls(0) Is ctrlWorkOrder Then
                Dim OpenWorkOrder As ctrlWorkOrder
                OpenWorkOrder = Tabpages.Controls(0)
                ' Returns on the first match. If no open tab has this ID, the loop finishes and
                ' the result is False.
                If OpenWorkOrder.CurrentWorkOrderID = WoID Then
                    Return True
                End If
            End If
        Next
        Return False
    End Function

#End Region 'Methods

End Class 'frmMain
