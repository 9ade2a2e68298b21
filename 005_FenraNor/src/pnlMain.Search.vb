' Builds a search request from the search panel's controls, sends it to the remote service and
' fills the main form's list with the returned rows. The file also holds the toolbar link handlers
' for archives, users, recycle bin, printing and view switching. The text of txtDirectory decides
' CurrentSearchMode, and GenerateSearch uses that mode to choose which criteria box and options to
' read. Each xGet...Search method builds the search, calls Folders_Search with a fixed mode,
' passes the rows to RenderSearch and clears GetSearchThread. lblSearch_LinkClicked uses
' GetSearchThread to either start a search or abort the one running. Many handlers act on the
' selected tab of the main form only when that tab's first child control is a ctrlUser or
' ctrlWorkOrder.
Imports FenraNor.DataTrack

Partial Public Class pnlMain
    Inherits System.Windows.Forms.UserControl

#Region " VARIABLES "

#End Region

#Region " METHODS "

    ''' <summary>
    ''' This function generates a search object and returns it.
    ''' </summary>
    Public Function GenerateSearch() As DataTrack.Components.Search
        ' Each branch creates a new Search object stamped with its own Search_Mode. A
        ' CurrentSearchMode outside these four cases falls through, and the function returns
        ' Nothing.
        Select Case Me.CurrentSearchMode
            Case TheSearchMode.WorkOrders
                Dim X As New DataTrack.Components.Search
                ' Work order searches are the only ones that read the subfolder checkbox, the date
                ' panel and the details panel.
                X.Search_Criteria = pnlSearchPanel.txtWoCriteria.Text
                X.Search_Folder = CurrentSearchPath
                X.Search_SubFolders = chkSearchSubFolders.Checked
                X.Search_Mode = TheSearchMode.WorkOrders
                '   Add date information
                If pnlSearchPanel.pnlWoSearch3.Minimized = False Then
                    '   Job Dates are not minimized and are being used
                    X.Search_DateSearchType = CType(pnlSearchPanel.lstWoDate.SelectedIndex, TheDateSearchType)
                    ' The range checkboxes are tested in this order, and the first one checked
                    ' wins. If none is checked, Search_DateSearch keeps its default while date
                    ' searching is still switched on below. Only Specify copies the text of
                    ' txtWoDates.
                    If pnlSearchPanel.chkDontRemember.Checked = True Then
                        X.Search_DateSearch = TheDateSearch.DontRemember
                    ElseIf pnlSearchPanel.chkPastWeek.Checked = True Then
                        X.Search_DateSearch = TheDateSearch.PastWeek
                    ElseIf pnlSearchPanel.chkPastMonth.Checked = True Then
                        X.Search_DateSearch = TheDateSearch.PastMonth
                    ElseIf pnlSearchPanel.chkPastYear.Checked = True Then
                        X.Search_DateSearch = TheDateSearch.PastYear
                    ElseIf pnlSearchPanel.chkSpecify.Checked = True Then
                        X.Search_DateSearch = TheDateSearch.Specify
                        X.Search_Date = pnlSearchPanel.txtWoDates.Text
                    End If
                    ' Date searching follows the date panel's state alone: an open panel enables
                    ' it whatever the checkboxes hold.
                    X.Search_DoDateSearch = True
                Else
                    '   Dates have been minimized and thus are not to be used.
                    X.Search_DoDateSearch = False
                End If
                '   Add wo search information
                X.Search_WorkOrderStatus = pnlSearchPanel.lstWoStatus.SelectedIndex
                ' Status and priority go out as raw list indexes, -1 when nothing is selected.
                ' They are sent even when the details panel is minimized.
                X.Search_WorkOrderPriority = pnlSearchPanel.lstWoPriority.SelectedIndex
                ' A minimized details panel turns off approval, charge and hours filtering
                ' together through Search_DoAdvancedSearch.
                If pnlSearchPanel.pnlWoSearch2.Minimized = False Then
                    '   Work Order Details Search Panel has not been minimized.
                    ' Index 0 is "Yes", 1 is "No" and 2 is "All". Any other index, including -1
                    ' for no selection, leaves Search_WorkOrderApproved unset.
                    Select Case pnlSearchPanel.lstWoApproved.SelectedIndex
                        Case 0
                            X.Search_WorkOrderApproved = "Yes"
                        Case 1
                            X.Search_WorkOrderApproved = "No"
                        Case 2
                            X.Search_WorkOrderApproved = "All"
                    End Select
                    X.Search_DoAdvancedSearch = True
                    ' Only an empty box turns the charge filter off. Any other text, including
                    ' blanks, is passed through unchecked, and the hours box below works the same
                    ' way.
                    If pnlSearchPanel.txtWoCharge.Text <> "" Then
                        X.Search_WorkOrderCharge = pnlSearchPanel.txtWoCharge.Text
                        X.Search_DoChargeSearch = True
                    Else
                        X.Search_DoChargeSearch = False
                    End If
                    If pnlSearchPanel.txtWoHours.Text <> "" Then
                        X.Search_WorkOrderHours = pnlSearchPanel.txtWoHours.Text
                        X.Search_DoHoursSearch = True
                    Else
                        X.Search_DoHoursSearch = False
                    End If
                Else
                    X.Search_DoAdvancedSearch = False
                End If
                ' The folder finally sent is txtDirectory's text, which replaces the
                ' CurrentSearchPath value assigned at the top of this branch.
                X.Search_Folder = txtDirectory.Text
                Return X
            Case TheSearchMode.Archives
                Dim X As New DataTrack.Components.Search
                X.Search_Criteria = pnlSearchPanel.txtArchiveCriteria.Text
                X.Search_Folder = txtDirectory.Text
                ' Archives, Users and RecycleBin read the user type list the same way and send no
                ' date or advanced options; they differ only in criteria box and mode.
                X.Search_UserSearchType = CType(pnlSearchPanel.lstUserType.SelectedIndex, TheUserType)
                X.Search_Mode = TheSearchMode.Archives
                X.Search_Folder = txtDirectory.Text
                Return X
            Case TheSearchMode.Users
                Dim X As New DataTrack.Components.Search
                X.Search_Criteria = pnlSearchPanel.txtUserCriteria.Text
                X.Search_Folder = txtDirectory.Text
                X.Search_UserSearchType = CType(pnlSearchPanel.lstUserType.SelectedIndex, TheUserType)
                X.Search_Mode = TheSearchMode.Users
                X.Search_Folder = txtDirectory.Text
                Return X
            Case TheSearchMode.RecycleBin
                Dim X As New DataTrack.Components.Search
                X.Search_Criteria = pnlSearchPanel.txtRecycleBinCriteria.Text
                X.Search_Folder = txtDirectory.Text
                X.Search_UserSearchType = CType(pnlSearchPanel.lstUserType.SelectedIndex, TheUserType)
                X.Search_Mode = TheSearchMode.RecycleBin
                X.Search_Folder = txtDirectory.Text
                Return X
        End Select
    End Function

    ''' <summary>
    ''' Runs the work order search end to end. The mode passed to the service is fixed here rather
    ''' than read from CurrentSearch.
    ''' </summary>
    Private Sub xGetWorkOrderSearch()
        Try
            Me.CurrentSearch = Me.GenerateSearch

            Dim Collection() As Object = RemoteAccess.Service.modService.Folders_Search(Me.CurrentSearch, TheSearchMode.WorkOrders)
            RenderSearch(Collection)
            ' Setting GetSearchThread to Nothing marks the search as finished, so the next
            ' lblSearch click starts a new search instead of aborting.
            GetSearchThread = Nothing
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as xGetWorkOrderSearch, with the service mode fixed to Users.
    ''' </summary>
    Private Sub xGetUsersSearch()
        Try
            Me.CurrentSearch = Me.GenerateSearch

            Dim Collection() As Object = RemoteAccess.Service.modService.Folders_Search(Me.CurrentSearch, TheSearchMode.Users)
            RenderSearch(Collection)
            GetSearchThread = Nothing
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as xGetWorkOrderSearch, with the service mode fixed to RecycleBin.
    ''' </summary>
    Private Sub xGetRecycleBinSearch()
        Try
            Me.CurrentSearch = Me.GenerateSearch

            Dim Collection() As Object = RemoteAccess.Service.modService.Folders_Search(Me.CurrentSearch, TheSearchMode.RecycleBin)
            RenderSearch(Collection)
            GetSearchThread = Nothing
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as xGetWorkOrderSearch, with the service mode fixed to Archives.
    ''' </summary>
    Private Sub xGetArchivesSearch()
        Try
            Me.CurrentSearch = Me.GenerateSearch

            Dim Collection() As Object = RemoteAccess.Service.modService.Folders_Search(Me.CurrentSearch, TheSearchMode.Archives)
            RenderSearch(Collection)
            GetSearchThread = Nothing
        Catch ex As Exception

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' The folder dialog opens on the current directory. Only OK writes the choice back, and that
    ''' triggers txtDirectory_TextChanged, which can switch the search mode.
    ''' </summary>
    Private Sub btnBrowseDirectories_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowseDirectories.Click
        Cursor.Current = Cursors.WaitCursor
        Dim X As New frmBrowseForFolder(TheFolderRetrievalMode.BrowseAllFolders)
        Dim strLabel As String = "Select a folder to search in."
        X.lblMain.Text = strLabel
        X.ReturnDirectory = txtDirectory.Text
        Dim Result As DialogResult = X.ShowDialog
        Select Case Result
            Case DialogResult.OK
                txtDirectory.Text = X.ReturnDirectory
            Case DialogResult.Cancel
        End Select
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub chkSearchSubFolders_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSearchSubFolders.CheckedChanged
        ' The subfolder choice is saved to the settings on every change, not only when a search
        ' runs.
        Settings.ModSettings.SearchSubFolders = chkSearchSubFolders.Checked
    End Sub

    Private Sub lblSearch_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblSearch.LinkClicked
        ' GetSearchThread serves as both flag and handle: Nothing means idle and starts a search,
        ' anything else means one is running and is stopped.
        If Me.GetSearchThread Is Nothing Then
            Me.GetSearch()
        Else
            ' After aborting, the post-retrieval step runs and the status panel is reset and
            ' hidden, so the UI does not stay in its busy state.
            Me.GetSearchThread.Abort()
            Me.GetSearchThread = Nothing
            Forms.frmMain.RenderPostRetrievalOperations()
            Forms.frmMain.pnlStatus.PanelMode = TheStatusRenderMode.None
            Forms.frmMain.pnlStatus.Hide()
            Application.DoEvents()
        End If
    End Sub


    ''' <summary>
    ''' Each row is an Object array whose first element names its kind. Before any rows are added, a
    ''' synthetic "\Search Results" folder header of type Search becomes the main form's current
    ''' folder.
    ''' </summary>
    Public Sub RenderSearch(ByVal Collection As Object())
        Cursor.Current = Cursors.WaitCursor

        If Not Collection Is Nothing Then
            Dim oFolderHeader As New DataTrack.Components.FolderHeader
            oFolderHeader.Folder_Path = "\Search Results"
            oFolderHeader.Folder_RequestResponse = TheRequestResponse.[True]
            oFolderHeader.Folder_Type = TheFolderType.Search
            Forms.frmMain.CurrentFolderHeader = oFolderHeader

            If Not Forms.frmMain.CurrentFolderHeader Is Nothing Then
                For Each Item As Object() In Collection
                    If Not Item Is Nothing Then
                        ' Rows that are Nothing and kinds not listed here are skipped. Work orders
                        ' are added only in WorkOrders or RecycleBin mode, each with its own
                        ' folder type, and are dropped in Users or Archives mode.
                        Select Case Item(0)
                            Case "Work Order"
                                Select Case Me.CurrentSearchMode
                                    Case TheSearchMode.WorkOrders
                                        Forms.frmMain.AddWorkOrderToListView(Item, TheFolderType.ReportManagement_WorkOrders)
                                    Case TheSearchMode.RecycleBin
                                        Forms.frmMain.AddWorkOrderToListView(Item, TheFolderType.RecycleBin)
                                    Case TheSearchMode.Users, TheSearchMode.Archives
                                End Select
                            Case "File Folder"
                                Forms.frmMain.AddFolderToListView(Item)
                            Case "Archive"
                                Forms.frmMain.AddArchiveToListView(Item)
                            Case "User"
                                Forms.frmMain.AddUserToListView(Item, False)
                        End Select
                    End If
                Next
            End If
        End If
        ' This also runs when Collection is Nothing, so the main form finishes its retrieval state
        ' even with no results.
        Forms.frmMain.RenderPostRetrievalOperations()
        Application.DoEvents()
    End Sub

#Region " TOOLBAR BUTTONS "

#Region " ARCHIVES "

    Private Sub lblArchiveOpen_LinkClicked(ByVal Sender As Object) Handles lblArchiveOpen.LinkClicked
        ' Opening needs at least one selected item in the main list.
        If Forms.frmMain.ctrlMain.lstMain.SelectedItems.Count > 0 Then
            Forms.frmMain.Item_Open()
        End If
    End Sub

    Private Sub lblArchiveNew_LinkClicked(ByVal Sender As Object) Handles lblArchiveNew.LinkClicked
        ' DoEvents lets pending painting finish before the wait cursor is shown and the add runs.
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Forms.frmMain.Archive_Add()
        Cursor.Current = Cursors.Default
    End Sub

#End Region

#Region " USERS "

#Region " TYPES "

    ''' <summary>
    ''' A checked role box shows in bold Tahoma 8.25 pt and an unchecked one in the system menu
    ''' font. The two handlers below follow the same pattern.
    ''' </summary>
    Private Sub chkUserRequester_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserRequester.CheckedChanged
        If chkUserRequester.Checked = True Then
            chkUserRequester.Font = New Drawing.Font("Tahoma", 8.25!, FontStyle.Bold, GraphicsUnit.Point)
        Else
            chkUserRequester.Font = SystemInformation.MenuFont
        End If
    End Sub

    Private Sub chkUserAdministrator_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserAdministrator.CheckedChanged
        If chkUserAdministrator.Checked = True Then
            chkUserAdministrator.Font = New Drawing.Font("Tahoma", 8.25!, FontStyle.Bold, GraphicsUnit.Point)
        Else
            chkUserAdministrator.Font = SystemInformation.MenuFont
        End If
    End Sub

    Private Sub chkUserTechnician_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserTechnician.CheckedChanged
        If chkUserTechnician.Checked = True Then
            chkUserTechnician.Font = New Drawing.Font("Tahoma", 8.25!, FontStyle.Bold, GraphicsUnit.Point)
        Else
            chkUserTechnician.Font = SystemInformation.MenuFont
        End If
    End Sub

    ''' <summary>
    ''' The user's type is set in Click, not CheckedChanged, so setting Checked from code only
    ''' restyles the box and leaves the user record unchanged.
    ''' </summary>
    Private Sub chkUserRequester_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserRequester.Click
        Dim oTabPage As TabPage = Forms.frmMain.tbMain.SelectedTab
        If TypeOf oTabPage.Controls(0) Is ctrlUser Then
            Dim ctrlUser As ctrlUser = CType(oTabPage.Controls(0), ctrlUser)
            ctrlUser.CurrentUser.User_Type = TheUserType.Staff
            ' The user is marked as having unsaved changes, so the change is not lost silently.
            ctrlUser.CurrentChangesSaved = False
        End If
    End Sub

    Private Sub chkUserAdministrator_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserAdministrator.Click
        Dim oTabPage As TabPage = Forms.frmMain.tbMain.SelectedTab
        If TypeOf oTabPage.Controls(0) Is ctrlUser Then
            Dim ctrlUser As ctrlUser = CType(oTabPage.Controls(0), ctrlUser)
            ctrlUser.CurrentUser.User_Type = TheUserType.Administrator
            ctrlUser.CurrentChangesSaved = False
        End If
    End Sub

    Private Sub chkUserTechnician_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserTechnician.Click
        Dim oTabPage As TabPage = Forms.frmMain.tbMain.SelectedTab
        If TypeOf oTabPage.Controls(0) Is ctrlUser Then
            Dim ctrlUser As ctrlUser = CType(oTabPage.Controls(0), ctrlUser)
            ctrlUser.CurrentUser.User_Type = TheUserType.Technician
            ctrlUser.CurrentChangesSaved = False
        End If
    End Sub

#End Region

    Private Sub lblUserRestrictions_LinkClicked(ByVal Sender As Object) Handles lblUserRestrictions.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        Dim oTabPage As TabPage = Forms.frmMain.tbMain.SelectedTab
        If TypeOf oTabPage.Controls(0) Is ctrlUser Then
            Dim ctrlUser As ctrlUser = CType(oTabPage.Controls(0), ctrlUser)

            ' Users without the usersModify permission get the security dialog instead of the
            ' restrictions form.
            If ctrlUser.CurrentUserSecurityRestrictions.Allow_usersModify = True Then
                Dim frmRestrictions As frmRestrictions
                ' A user not yet created (Add) follows the user's default-profile flag; a user on
                ' the Server (Edit) keeps its own restrictions.
                Select Case ctrlUser.CurrentMode
                    Case TheCurrentMode.Add
                        frmRestrictions = New frmRestrictions(ctrlUser.CurrentUser, ctrlUser.CurrentUser.User_UseDefaultSecurityProfile)
                    Case TheCurrentMode.Edit
                        frmRestrictions = New frmRestrictions(ctrlUser.CurrentUser, False)
                End Select
                Dim Result As DialogResult = frmRestrictions.ShowDialog
                ' Only an OK result marks the user as changed; a cancel leaves the saved state as
                ' it was.
                If Result = DialogResult.OK Then
                    ctrlUser.CurrentChangesSaved = False
                End If
            Else
                Dim frmSecurityDialog As frmSecurityDialog = New frmSecurityDialog()
                frmSecurityDialog.ShowDialog()
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblUserEdit_LinkClicked(ByVal Sender As Object) Handles lblUserEdit.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        Forms.frmMain.Item_Open()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblUserDelete_LinkClicked(ByVal Sender As Object) Handles lblUserDelete.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        Forms.frmMain.Item_Delete()
        Cursor.Current = Cursors.Default
    End Sub

#End Region

#Region " RECYCLE BIN "

    Private Sub lstFolders_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFolders.Enter
    End Sub


    Private Sub lstFolders_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFolders.MouseHover
        ' The tree view is repainted on hover.
        lstFolders.Refresh()
    End Sub

    Private Sub lblRecycleBinEmpty_LinkClicked(ByVal Sender As Object) Handles lblRecycleBinEmpty.LinkClicked
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Forms.frmMain.RecycleBin_Empty()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblRecycleBinRestore_LinkClicked(ByVal Sender As Object) Handles lblRecycleBinRestore.LinkClicked
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Forms.frmMain.RecycleBin_Restore()
        Cursor.Current = Cursors.Default
    End Sub

#End Region

#End Region

    Private Sub pnlSearchPanel_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlSearchPanel.SizeChanged
        ' The outer panel grows to fit its three inner panels plus 34 pixels. For example, heights
        ' of 200, 40 and 20 give 294.
        Me.pnlMainSearch.Height = Me.pnlSearchPanel.Height + Me.pnlFolderBrowse.Height + Me.pnlSearchLink.Height + 34
        Application.DoEvents()
    End Sub

    Private Sub txtDirectory_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDirectory.TextChanged
        ' Three special paths choose their own modes and disable subfolder searching; any other
        ' path means a work order search with subfolders allowed.
        Select Case txtDirectory.Text
            Case "\Archives"
                CurrentSearchMode = TheSearchMode.Archives
                chkSearchSubFolders.Enabled = False
            Case "\Users"
                CurrentSearchMode = TheSearchMode.Users
                chkSearchSubFolders.Enabled = False
            Case "\Recycle Bin"
                CurrentSearchMode = TheSearchMode.RecycleBin
                chkSearchSubFolders.Enabled = False
            Case "\Search Results"
                ' "\Search Results" is not a real folder, so the text reverts to
                ' CurrentSearchPath. Setting it raises this event again, and that second pass
                ' picks the mode for the restored path.
                txtDirectory.Text = CurrentSearchPath
            Case Else
                CurrentSearchMode = TheSearchMode.WorkOrders
                chkSearchSubFolders.Enabled = True
        End Select
    End Sub

    Private Sub pnlSearchPanel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlSearchPanel.Load

    End Sub

    Private Sub pnlMain_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

    End Sub

    Private Sub pnlDetails_PanelResizing() Handles pnlDetails.PanelResizing
        ' Keeps pnlWarning directly below pnlDetails whenever pnlDetails is resized.
        Me.pnlWarning.Top = Me.pnlDetails.Top + Me.pnlDetails.Height
    End Sub

#Region " CONTROL EVENT HANDLERS "

    Private Sub lblUserNew_LinkClicked(ByVal Sender As Object) Handles lblUserNew.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        Forms.frmMain.User_Add()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblPrint1_LinkClicked(ByVal Sender As Object) Handles lblPrint1.LinkClicked
        ' Prints the main list for the current directory. The four print links do exactly the same
        ' thing.
        DataTrack.Components.PrintExport.print_DirectoryListing(Forms.frmMain.ctrlMain.lstMain, Forms.frmMain.CurrentDirectory)
    End Sub

    Private Sub lblPrint2_LinkClicked(ByVal Sender As Object) Handles lblPrint2.LinkClicked
        DataTrack.Components.PrintExport.print_DirectoryListing(Forms.frmMain.ctrlMain.lstMain, Forms.frmMain.CurrentDirectory)
    End Sub

    Private Sub lblPrint3_LinkClicked(ByVal Sender As Object) Handles lblPrint3.LinkClicked
        DataTrack.Components.PrintExport.print_DirectoryListing(Forms.frmMain.ctrlMain.lstMain, Forms.frmMain.CurrentDirectory)
    End Sub

    Private Sub pnlPrint4_LinkClicked(ByVal Sender As Object) Handles pnlPrint4.LinkClicked
        DataTrack.Components.PrintExport.print_DirectoryListing(Forms.frmMain.ctrlMain.lstMain, Forms.frmMain.CurrentDirectory)
    End Sub

    Private Sub lblClear_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblClear.LinkClicked
        Me.pnlSearchPanel.Clear()
    End Sub

    Private Sub txtDepartment_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDepartment.TextChanged
        Try
            ' Changes apply only when txtLocation.Tag holds this same ctrlWorkOrder instance,
            ' which ties the panel's fields to the open work order. Any exception is caught and
            ' ignored.
            If TypeOf Forms.frmMain.tbMain.SelectedTab.Controls(0) Is ctrlWorkOrder Then
                Dim ctrlWorkOrder As ctrlWorkOrder = CType(Forms.frmMain.tbMain.SelectedTab.Controls(0), ctrlWorkOrder)
                If Me.txtLocation.Tag Is ctrlWorkOrder Then
                    If ctrlWorkOrder.CurrentUser.User_SecurityRestrictions.Allow_editDepartment = True Then
                        ' Without the editDepartment permission the department text is not copied,
                        ' yet the fill check and the unsaved flag below still run.
                        ctrlWorkOrder.CurrentWorkOrder.WoDepartment = Me.txtDepartment.Text
                    End If ' Allow department editing
                    ctrlWorkOrder.CheckIfFilled()
                    ctrlWorkOrder.CurrentChangesSaved = False
                End If
            End If ' ctrlWorkOrder data binding
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " VIEW MODES "

#Region " JOBS "

    Private Sub lblViewUserNotes_LinkClicked(ByVal Sender As Object) Handles lblViewUserNotes.LinkClicked
        Try
            If TypeOf Forms.frmMain.tbMain.SelectedTab.Controls(0) Is ctrlUser Then
                Dim ctrlUser As ctrlUser = CType(Forms.frmMain.tbMain.SelectedTab.Controls(0), ctrlUser)
                ' The notes link selects entry 1 of the user's display list; the job history link
                ' below selects entry 0.
                ctrlUser.lstDisplay.SelectedIndex = 1
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblViewUserJobHistory_LinkClicked(ByVal Sender As Object) Handles lblViewUserJobHistory.LinkClicked
        Try
            If TypeOf Forms.frmMain.tbMain.SelectedTab.Controls(0) Is ctrlUser Then
                Dim ctrlUser As ctrlUser = CType(Forms.frmMain.tbMain.SelectedTab.Controls(0), ctrlUser)
                ctrlUser.lstDisplay.SelectedIndex = 0
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#End Region

    Private Sub ctrlSearch_TitleClicked() Handles ctrlSearch.TitleClicked

    End Sub

    Private Sub ctrlSearch_CloseBoxClicked() Handles ctrlSearch.CloseBoxClicked
        ' Closing either panel returns the main form to standard mode and unchecks both the search
        ' and folders menu items and buttons. The folders close handler below does the same.
        Forms.frmMain.CurrentManagementMode = TheCurrentManagementMode.Mode_Standard
        Forms.frmMain.mnuSearch.Checked = False
        Forms.frmMain.btnSearch.Pushed = False

        '   Hide the folder management panel
        Forms.frmMain.CurrentManagementMode = TheCurrentManagementMode.Mode_Standard
        Forms.frmMain.mnuFolders.Checked = False
        Forms.frmMain.btnFolders.Pushed = False

        Forms.frmMain.CurrentManagementMode = TheCurrentManagementMode.Mode_Standard
    End Sub

    Private Sub ctrlFolders_CloseBoxClicked() Handles ctrlFolders.CloseBoxClicked
        Forms.frmMain.CurrentManagementMode = TheCurrentManagementMode.Mode_Standard
        Forms.frmMain.mnuSearch.Checked = False
        Forms.frmMain.btnSearch.Pushed = False

        '   Hide the folder management panel
        Forms.frmMain.CurrentManagementMode = TheCurrentManagementMode.Mode_Standard
        Forms.frmMain.mnuFolders.Checked = False
        Forms.frmMain.btnFolders.Pushed = False

        Forms.frmMain.CurrentManagementMode = TheCurrentManagementMode.Mode_Standard
    End Sub

#Region "NAVIGATION"

    Private Sub lblViewJobResolution_LinkClicked(ByVal Sender As Object) Handles lblViewJobResolution.LinkClicked
        Try
            If TypeOf Forms.frmMain.tbMain.SelectedTab.Controls(0) Is ctrlWorkOrder Then
                Dim ctrlWorkOrder As ctrlWorkOrder = CType(Forms.frmMain.tbMain.SelectedTab.Controls(0), ctrlWorkOrder)
                ' The resolution link selects entry 0 of the work order's display list; the task
                ' list link below selects entry 1.
                ctrlWorkOrder.lstDisplay.SelectedIndex = 0
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblViewItemizedTaskList_LinkClicked(ByVal Sender As Object) Handles lblViewItemizedTaskList.LinkClicked
        Try
            If TypeOf Forms.frmMain.tbMain.SelectedTab.Controls(0) Is ctrlWorkOrder Then
                Dim ctrlWorkOrder As ctrlWorkOrder = CType(Forms.frmMain.tbMain.SelectedTab.Controls(0), ctrlWorkOrder)
                ctrlWorkOrder.lstDisplay.SelectedIndex = 1
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

    Private Sub lstFolders_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstFolders.MouseUp

    End Sub

    Private Sub lstFolders_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstFolders.MouseDown
        ' A right-click on a node has the main form set up the tree's context menu for that node
        ' at the click point; a right-click on empty space removes the context menu.
        If e.Button = MouseButtons.Right Then
            Dim Node As TreeNode = lstFolders.GetNodeAt(e.X, e.Y)
            If Not Node Is Nothing Then
                Forms.frmMain.EnableTreeViewContext(Node, New Point(e.X, e.Y))
            Else
                lstFolders.ContextMenu = Nothing
            End If
        End If
    End Sub

    Public Delegate Sub del_EditWorkOrder()

End Class
