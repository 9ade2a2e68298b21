' Handles the main window's events: startup, tab selection, the toolbar, the menus and the tray
' icon's context menu. Most handlers check that their menu item is enabled and that the list has a
' selection, then hand off to shared routines such as WorkOrder_Cut, Item_Delete or GetRefresh.
' Search mode and folder mode exclude each other, and every handler that changes the mode sets the
' toolbar buttons and the menu check marks together. When a document tab is selected, the shared
' pnlFenraNor panel is filled from the tab's first child control, which is where the handlers here
' expect a ctrlWorkOrder or a ctrlUser.
Imports FenraNor.DataTrack.Management.CurrentSession
Imports FenraNor.ColorScheme.modColorScheme
Imports FenraNor.Components.Domains
Imports FenraNor.Components.Toolbar
Imports FenraNor.StringFunctions.ModStringFunctions
Imports Microsoft.Win32
Imports FenraNor.DataTrack.Forms.modForms
Imports FenraNor.DataTrack.Domains
Imports FenraNor.DataTrack.Forms
Imports FenraNor.DataTrack.Management.Favorites
Imports FenraNor.DataTrack.Management.RecentItems
Imports FenraNor.DataTrack.Management.WorkOrder_Functions
Imports FenraNor.DataTrack.Settings.ModSettings

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Form Functions"

#Region "Form Initiation"

    ''' <summary>
    ''' Applies the current color scheme's colors to the main panels. The Paint handler below calls
    ''' this, so the colors are applied again on every repaint of the form.
    ''' </summary>
    Sub PaintForm()
        pnlMain.BackColor = Color_MainColor
        tbWorkOrders.BackColor = Color_BackColor
        Me.pnlFenraNor.BackColor = Color_MainColor
        Me.pnlFenraNor.BackColor = Color_MainColor
        Me.pnlFenraNor.BackColor = Color_MainColor
        Me.pnlFenraNor.BackColor = Color_MainColor
        Me.pnlFenraNor.BackColor = Color_MainColor
        pnlMain.BackColor = Color_MainColor
        pnlBack.BackColor = Color_LabelText
    End Sub

#End Region

#Region "Managment Panel Functions"

#Region "Cursor.Current = Cursors.Default"


    ''' <summary>
    ''' Startup sequence. It puts the form in standard mode, creates the tray icon, builds the
    ''' menus, runs the first-run import and the registration check, and can open the tip window.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim frmImportServerSettings As frmImportServerSettings


        ' Sets the initial mode before anything else runs, so later steps see standard mode.
        Me.CurrentManagementMode = TheCurrentManagementMode.Mode_Standard
        ' The tray icon is added to the form's components container, so it is disposed along with
        ' the form's other components.
        notificationIcon = New NotifyIcon(components)
        notificationIcon.Icon = Icon
        notificationIcon.Visible = True
        ' The tray icon shares cntxtMain, whose items include the show/hide and exit handlers
        ' further down.
        notificationIcon.ContextMenu = cntxtMain
        notificationIcon.Text = Application.ProductName

        DataTrack.Forms.modForms.frmMain.InitializeMenus()
        ' The Favorites and Recent menus are filled from stored data after InitializeMenus has
        ' run.
        Favorites_Populate(DataTrack.Forms.modForms.frmMain.mnuFavorites)
        RecentItems_Populate(DataTrack.Forms.modForms.frmMain.mnuRecentWorkOrders)
        RenderSendToMenu()
        ' The icons on the three status panels are kept only when the OS version is at least 5.1.
        ' On older versions they are cleared.
        If Environment.OSVersion.Version.CompareTo(New Version(5, 1)) >= 0 Then

        Else
            pnlConnected.Icon = Nothing
            pnlSecurity.Icon = Nothing
            pnlUser.Icon = Nothing
        End If


        ' The flag is cleared before the dialog opens, so the import prompt is not shown on a
        ' later start even if the dialog is cancelled.
        If FirstRun Then
            FirstRun = False
            frmImportServerSettings = New frmImportServerSettings
            frmImportServerSettings.ShowDialog()
        End If
        ' ShowDialog is modal, so the registration check waits until any first-run import dialog
        ' has closed.
        DataTrack.Registration.Registration.CheckRegistration()

        If EnableTips Then
            ' The tip form is kept in a module-level field rather than a local. Show is modeless,
            ' so loading continues while it stays open.
            DataTrack.Forms.modForms.frmTipOfTheDay = NewTipOfTheDay() 'Tip Of The Day
            DataTrack.Forms.modForms.frmTipOfTheDay.Show()
        End If

    End Sub


#End Region

#End Region

#Region "Technician Panel Buttons"

    Private Sub btnEdit_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' The wait cursor is shown only while Item_Open runs, and the default cursor is set back
        ' afterwards.
        Cursor.Current = Cursors.WaitCursor
        DataTrack.Forms.modForms.frmMain.Item_Open()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnAdd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        WorkOrder_Add()
    End Sub

#End Region

#Region "Tab Control Functions"

    ''' <summary>
    ''' Runs on every tab change. Tab 0 is the folder listing. Any other tab hosts a work order or a
    ''' user control as its first child, and that control drives which panel, menu and restrictions
    ''' are shown.
    ''' </summary>
    Private Sub tbMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMain.SelectedIndexChanged
        Dim ctrlWorkOrder As ctrlWorkOrder
        Dim blnApproved As Boolean
        Dim ctrlUser As ctrlUser

        ' Feature availability is checked again before the panel for the new tab is built.
        CheckFeatures()
        Select Case tbMain.SelectedIndex
            Case 0
                ' Assigning the property to itself runs its setter again without changing the
                ' mode, so the listing view is rebuilt for the current mode.
                Me.CurrentManagementMode = Me.CurrentManagementMode
            Case Else
                If TypeOf tbMain.SelectedTab.Controls(0) Is ctrlWorkOrder Then 'Type is a Work Order
                    ' The work order information panel is shown before its fields are filled
                    ' below.
                    Call pnlFenraNor.RenderPanel(pnlFenraNor.pnlManagement_WorkOrderInformation)

                    ctrlWorkOrder = tbMain.SelectedTab.Controls(0)

                    ' Each panel field keeps the active work order control in its Tag, so the
                    ' field stays linked to whichever tab is selected.
                    pnlFenraNor.txtTechnicianName.Tag = ctrlWorkOrder
                    pnlFenraNor.txtRequesterName.Tag = ctrlWorkOrder
                    pnlFenraNor.txtLocation.Tag = ctrlWorkOrder
                    pnlFenraNor.txtDepartment.Tag = ctrlWorkOrder
                    pnlFenraNor.chkApproved.Tag = ctrlWorkOrder
                    RenderWorkOrderRestrictions(ctrlWorkOrder)
                    ' DoEvents lets the panel and menu changes process pending messages before the
                    ' fields are filled.
                    RenderMenu(TheFolderType.ShortcutFolder)
                    Application.DoEvents()
                    ' The saved flag is captured before the panel fields are written and restored
                    ' at the end. Setting their Text or Checked can run change handlers, and
                    ' restoring the flag undoes any change those writes made to it.
                    blnApproved = ctrlWorkOrder.CurrentChangesSaved
                    If Not ctrlWorkOrder.CurrentWorkOrder Is Nothing Then
                        If Not ctrlWorkOrder.CurrentWorkOrder.WoTechnician Is Nothing Then
                            ' Each field is set to an empty string when the work order value is
                            ' Nothing, so no value is left over from a previously selected tab.
                            pnlFenraNor.txtTechnicianName.Text = ctrlWorkOrder.CurrentWorkOrder.GenerateTechnicianString(True)
                        Else
                            pnlFenraNor.txtTechnicianName.Text = ""
                        End If
                        If Not ctrlWorkOrder.CurrentWorkOrder.WoRequester Is Nothing Then
                            pnlFenraNor.txtRequesterName.Text = ctrlWorkOrder.CurrentWorkOrder.WoRequester
                        Else
                            pnlFenraNor.txtRequesterName.Text = ""
                        End If
                        If Not ctrlWorkOrder.CurrentWorkOrder.WoDepartment Is Nothing Then
                            pnlFenraNor.txtDepartment.Text = ctrlWorkOrder.CurrentWorkOrder.WoDepartment
                        Else
                            pnlFenraNor.txtDepartment.Text = ""
                        End If
                        If Not ctrlWorkOrder.CurrentWorkOrder.WoLocation Is Nothing Then
                            pnlFenraNor.txtLocation.Text = ctrlWorkOrder.CurrentWorkOrder.WoLocation
                        Else
                            pnlFenraNor.txtLocation.Text = ""
                        End If
                        pnlFenraNor.chkApproved.Checked = ctrlWorkOrder.CurrentWorkOrder.WoApproved
                        ctrlWorkOrder.CurrentChangesSaved = blnApproved

                        ' CheckIfFilled and RenderMode run only after the saved flag has been
                        ' restored, so they see the control's real state.
                        ctrlWorkOrder.CheckIfFilled()
                        ctrlWorkOrder.RenderMode()
                    End If
                ElseIf TypeOf tbMain.SelectedTab.Controls(0) Is ctrlUser Then
                    ' The user tab takes the same path: show the panel, switch the menu, pump
                    ' messages, then fill the fields.
                    Call pnlFenraNor.RenderPanel(pnlFenraNor.pnlManagement_UserInformation)
                    Call RenderMenu(TheFolderType.UserFolder)
                    Application.DoEvents()
                    ctrlUser = tbMain.SelectedTab.Controls(0)

                    If Not ctrlUser Is Nothing Then
                        ' Only the check box that matches the user type is ticked. The others are
                        ' not cleared here, and any other type leaves all three unchanged.
                        Select Case ctrlUser.CurrentUser.User_Type
                            Case TheUserType.Staff
                                pnlFenraNor.chkUserRequester.Checked = True
                            Case TheUserType.Administrator
                                pnlFenraNor.chkUserAdministrator.Checked = True
                            Case TheUserType.Technician
                                pnlFenraNor.chkUserTechnician.Checked = True
                        End Select
                        ' Save is enabled only while the user has unsaved changes. Save As is
                        ' disabled in both cases.
                        Select Case ctrlUser.CurrentChangesSaved
                            Case False
                                mnuSaveUser.Enabled = True
                                mnuSaveUserAs.Enabled = False
                            Case True
                                mnuSaveUser.Enabled = False
                                mnuSaveUserAs.Enabled = False
                        End Select
                        ctrlUser.RenderSecurityRestrictions()
                        ctrlUser.RenderMode()
                    End If
                End If

                ' The help balloon appears the first time a document tab is selected. After that
                ' the flag is cleared so it does not appear again.
                If ShowHelpBalloon_TabularInformation Then
                    DraderelBalloon.Show("To switch back to the folder listing, click this tab.", "Switch Between Tabs", BalloonTooltipIcon.Info, tbMain.SelectedTab, BalloonAlignment.BottomLeft, False, False, 15)
                    ShowHelpBalloon_TabularInformation = False
                End If
        End Select
    End Sub

#End Region

#Region "Window Functions"

    ''' <summary>
    ''' sender must be a DraderelBarItem (or Nothing, which does nothing). Its Tag holds the TabPage
    ''' to select.
    ''' </summary>
    Public Sub WindowListItem_Clicked(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tb As DraderelBarItem

        ' The sender is assigned with an implicit conversion. A sender of another type raises an
        ' InvalidCastException here.
        tb = sender
        If Not tb Is Nothing Then
            ' Selecting the tab raises tbMain_SelectedIndexChanged, which rebuilds the panel for
            ' that tab.
            tbMain.SelectedTab = tb.Tag
        End If
    End Sub

#End Region

#Region "ToolBar Functions"


    ''' <summary>
    ''' Dispatches on the button's Tag string. A Tag that matches no Case is ignored.
    ''' </summary>
    Private Sub tlbar_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbar.ButtonClick
        Select Case e.Button.Tag
            Case "Log Off"
                LogOff()
            Case "Search"
                ' Pushed is read as the toggle state after the click. Turning search on pushes
                ' folders off and clears its menu check, which matches mnuSearch_Click.
                Select Case e.Button.Pushed
                    Case False
                        mnuSearch.Checked = False
                        Me.CurrentManagementMode = TheCurrentManagementMode.Mode_Standard
                    Case True
                        Me.CurrentManagementMode = TheCurrentManagementMode.Mode_Search
                        mnuSearch.Checked = True
                        btnFolders.Pushed = False
                        mnuFolders.Checked = False
                End Select
                Application.DoEvents()
            Case "Folders"
                ' The origin is reset to None before the mode changes and set to
                ' ToolbarFolderButton only afterwards. The mode change therefore runs with no
                ' origin, and only later code sees the toolbar as the source.
                Me.CurrentDirectoryCreatedFrom = TheCreatedFrom.None
                Select Case e.Button.Pushed
                    Case False
                        mnuFolders.Checked = False
                        Me.CurrentManagementMode = TheCurrentManagementMode.Mode_Standard
                    Case True
                        Me.CurrentManagementMode = TheCurrentManagementMode.Mode_Folders
                        mnuFolders.Checked = True
                        btnSearch.Pushed = False
                        mnuSearch.Checked = False
                End Select
                Me.CurrentDirectoryCreatedFrom = TheCreatedFrom.ToolbarFolderButton
                Application.DoEvents()
            Case "Back"
                GetBack()
            Case "Forward"
                GetForward()
            Case "Up"
                GetUp()
            Case "Remove"
                ' Remove, Cut and Copy do nothing when no list item is selected.
                If ctrlMain.lstMain.SelectedItems.Count > 0 Then
                    Item_Delete()
                End If
            Case "Cut"
                If ctrlMain.lstMain.SelectedItems.Count > 0 Then
                    WorkOrder_Cut()
                End If
            Case "Copy"
                If ctrlMain.lstMain.SelectedItems.Count > 0 Then
                    WorkOrder_Copy()
                End If
            Case "Paste"
                ' Paste runs only when something has been cut or copied and a current directory is
                ' set. The True argument is passed through to WorkOrder_Paste.
                If Not ClipBoard Is Nothing Then
                    If CurrentDirectory <> Nothing Then
                        WorkOrder_Paste(CurrentDirectory, True)
                    End If
                End If
            Case "Refresh"
                GetRefresh()
        End Select
    End Sub

    Private Sub lblRefresh_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' This link reloads the folder tree through GetFolders, not through the GetRefresh used by
        ' the toolbar and menu.
        GetFolders()
    End Sub

    Private Sub btnDelete_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Uses the same selection guard as the toolbar's Remove button.
        If ctrlMain.lstMain.SelectedItems.Count > 0 Then
            Item_Delete()
        End If
    End Sub

#End Region

#Region "Menu Functions"

#Region "File"

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ' Closing the main form ends the session. The tray menu's exit item takes the same path.
        Me.Close()
    End Sub

#End Region

#Region "Help"

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click

        Cursor.Current = Cursors.WaitCursor
        Dim frmAbout As New frmAbout
        ' The About dialog is modal, so the wait cursor is reset only after the dialog closes.
        frmAbout.ShowDialog()
        Cursor.Current = Cursors.Default

    End Sub

#End Region

#Region "View"

    ''' <summary>
    ''' Toggles the toolbar and saves the choice in EnableToolbar. The band is removed after the
    ''' toolbar is hidden and added before it is shown again.
    ''' </summary>
    Private Sub mnuEnableToolbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEnableToolbar.Click
        Try
            If tlbar.Visible Then
                tlbar.Visible = False
                EnableToolbar = False
                mnuEnableToolbar.Checked = False
                SystemBar.Bands.Remove(tlbar)
            Else
                SystemBar.Bands.Add(tlbar)
                tlbar.Visible = True
                EnableToolbar = True
                mnuEnableToolbar.Checked = True
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "WorkOrder"

#Region "Tweaks"

    Private Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewWorkOrder.Click
        WorkOrder_Add()
    End Sub

    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        Dim frmOpen As New frmOpen
        ' Opens the open dialog modally. Everything about what to open is handled inside that
        ' dialog.
        frmOpen.ShowDialog()
    End Sub

    Private Sub mnuLogOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLogOff.Click
        ' Logs off through the same routine as the toolbar's Log Off button.
        LogOff()
    End Sub


#End Region

#End Region

#Region "Edit"

    Private Sub mnuCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCut.Click
        ' DoEvents runs first so pending messages are handled before the wait cursor is set.
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        ' Checking Enabled inside the handler also guards against the handler being called
        ' directly while the item is disabled.
        If mnuCut.Enabled Then
            If ctrlMain.lstMain.SelectedItems.Count > 0 Then
                WorkOrder_Cut()
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        If mnuCopy.Enabled Then
            If ctrlMain.lstMain.SelectedItems.Count > 0 Then
                WorkOrder_Copy()
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPaste.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        If mnuPaste.Enabled Then
            ' Uses the same ClipBoard and CurrentDirectory guards as the toolbar's Paste button.
            If Not ClipBoard Is Nothing Then
                If CurrentDirectory <> Nothing Then
                    WorkOrder_Paste(CurrentDirectory, True)
                End If
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        If mnuDelete.Enabled Then
            If ctrlMain.lstMain.SelectedItems.Count > 0 Then
                Item_Delete()
            End If
        End If
    End Sub

    Private Sub mnuSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectAll.Click
        SelectAll()
    End Sub

    Private Sub mnuDeSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeSelectAll.Click
        DeSelectAll()
    End Sub

#Region "Favorites"

    ''' <summary>
    ''' Adds a favorite. On a document tab it stores that work order. On the folder listing it
    ''' stores the current search, but only when not in standard mode.
    ''' </summary>
    Private Sub mnuAddFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddFavorite.Click
        Dim ctrlWorkOrder As ctrlWorkOrder
        Dim frmFavoriteAddEdit As frmFavoriteAddEdit
        Dim frmFavoriteSearchAddEdit As frmFavoriteSearchAddEdit
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        If mnuAddFavorite.Enabled Then
            ' Index 0 is the folder listing. Any higher index is a document tab.
            If tbMain.SelectedIndex > 0 Then
                Try

                    ' The first child is assigned to a ctrlWorkOrder. On a user tab the cast
                    ' fails, the exception is caught, and no favorite is added.
                    ctrlWorkOrder = tbMain.SelectedTab.Controls(0)
                    ' The ID is tested as a Boolean, so under VB conversion an ID of zero skips
                    ' the dialog.
                    If ctrlWorkOrder.CurrentWorkOrderID Then
                        frmFavoriteAddEdit = New frmFavoriteAddEdit

                        frmFavoriteAddEdit.txtWoID.Text = ctrlWorkOrder.CurrentWorkOrderID

                        frmFavoriteAddEdit.txtWoCaption.Text = ctrlWorkOrder.txtSummary.Text
                        ' The caption is prefilled from the work order summary and selected, so
                        ' typing replaces it.
                        frmFavoriteAddEdit.txtWoCaption.SelectAll()
                        frmFavoriteAddEdit.ShowDialog()
                        ' The Favorites menu is rebuilt after the dialog closes, whether or not a
                        ' favorite was saved.
                        Favorites_Populate(mnuFavorites)
                    End If
                Catch ex As Exception

                End Try
            Else
                Select Case Me.CurrentManagementMode
                    ' Standard mode has no search to store, so this branch does nothing.
                    Case TheCurrentManagementMode.Mode_Standard
                    Case Else

                        Try
                            frmFavoriteSearchAddEdit = New frmFavoriteSearchAddEdit
                            frmFavoriteSearchAddEdit.txtSearchName.Text = "New Search Favorite"
                            ' The search is built from the panel's current criteria at the moment
                            ' the menu item is clicked.
                            frmFavoriteSearchAddEdit.CurrentSearch = pnlFenraNor.GenerateSearch()
                            frmFavoriteSearchAddEdit.ShowDialog()
                            Favorites_Populate(mnuFavorites)
                        Catch ex As Exception

                        End Try

                End Select
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSettings.Click
        Dim frmSettings As frmSettings

        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        ' The settings dialog opens only when the current user's restrictions allow access to
        ' client settings. Otherwise a security dialog is shown instead.
        If CurrentUser.User_SecurityRestrictions.Allow_accessClientSettings Then
            frmSettings = New frmSettings
            frmSettings.ShowDialog()
        Else
            Dim frmSecurityDialog As New frmSecurityDialog
            frmSecurityDialog.ShowDialog()
        End If


        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuOrganizeFavorites_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOrganizeFavorites.Click
        Dim frmSettings As frmSettings
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        frmSettings = New frmSettings
        ' The tab index is set before ShowDialog, so the dialog opens on that page.
        frmSettings.tbMain.SelectedIndex = 2
        frmSettings.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub

#End Region

    Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
        GetRefresh()
    End Sub

#End Region

    Private Sub mnuEnableStatusbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEnableStatusbar.Click
        ' Toggles the status bar and saves the choice in EnableStatusBar. The ElseIf covers
        ' exactly the remaining case.
        If Not pnlStat.Visible Then
            pnlStat.Visible = True
            mnuEnableStatusbar.Checked = True
            EnableStatusBar = True
        ElseIf pnlStat.Visible Then
            pnlStat.Visible = False
            mnuEnableStatusbar.Checked = False
            EnableStatusBar = False
        End If
    End Sub


    Private Sub mnuUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUp.Click
        ' The Up, Back and Forward items call the same navigation routines as the toolbar, but
        ' only while the item is enabled.
        If mnuUp.Enabled Then
            GetUp()
        End If
    End Sub

    Private Sub mnuBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBack.Click
        If mnuBack.Enabled Then
            GetBack()
        End If
    End Sub

    Private Sub mnuForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuForward.Click
        If mnuForward.Enabled Then
            GetForward()
        End If
    End Sub

    Private Sub mnuOpenSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenSelected.Click
        ' Opens the selected list item through the module's main form reference, with the wait
        ' cursor shown meanwhile.
        If mnuOpenSelected.Enabled = True Then
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
            DataTrack.Forms.modForms.frmMain.Item_Open()
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub mnuOpenSelectedAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenSelectedAs.Click
        If mnuOpenSelectedAs.Enabled Then
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()
            ' Item_OpenAs is the alternative open path, behind its own Enabled guard.
            Item_OpenAs()
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub mnuCopyToFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopyToFolder.Click
        ' Copy to folder and move to folder both require the item to be enabled and at least one
        ' list item to be selected.
        If Not mnuCopyToFolder.Enabled Then Exit Sub
        Application.DoEvents()
        If ctrlMain.lstMain.SelectedItems.Count > 0 Then
            WorkOrder_CopyToFolder()
        End If
    End Sub

    Private Sub mnuMoveToFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMoveToFolder.Click
        If mnuMoveToFolder.Enabled Then
            Application.DoEvents()
            If ctrlMain.lstMain.SelectedItems.Count > 0 Then
                WorkOrder_MoveToFolder()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saving applies only when the selected tab hosts a work order. The True argument is passed
    ''' through to Edit.
    ''' </summary>
    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        If mnuSave.Enabled Then
            If TypeOf tbMain.SelectedTab.Controls(0) Is ctrlWorkOrder Then
                Dim scrlCurrent As ctrlWorkOrder
                scrlCurrent = tbMain.SelectedTab.Controls(0)
                scrlCurrent.Edit(True)
            End If
        End If
    End Sub

    Private Sub mnuSessionInformation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSessionInformation.Click
        Dim frmSettings As frmSettings
        Cursor.Current = Cursors.WaitCursor
        frmSettings = New frmSettings
        ' The tab index is set before ShowDialog, so the settings dialog opens on that page.
        frmSettings.tbMain.SelectedIndex = 3
        frmSettings.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub


    ''' <summary>
    ''' Shared handler for the Send To entries. Each entry's Tag carries the target passed to
    ''' WorkOrder_SendTo.
    ''' </summary>
    Private Sub mnuSendToItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim mnuG As DraderelBarItem

        ' Assumes the sender is a DraderelBarItem. A disabled entry, or an empty selection, does
        ' nothing.
        mnuG = sender
        If Not mnuG.Enabled Then Exit Sub
        If ctrlMain.lstMain.SelectedItems.Count > 0 Then
            WorkOrder_SendTo(mnuG.Tag)
        End If
    End Sub


    Private Sub frmMain_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        PaintForm()

    End Sub

    Private Sub mnuEnableSummaryBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEnableSummaryBar.Click
        ' The saved setting is flipped first, and the list control is then set from the new value,
        ' so the two stay in step.
        EnableSummaryBar = Not EnableSummaryBar
        ctrlMain.SummaryBarEnabled = EnableSummaryBar
    End Sub

    Private Sub btnBack_Disposed(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

#Region "Check For Updates Datatrack"


    Private Sub mnuServerInformation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuServerInformation.Click
        Dim frmServerProperties As frmServerProperties
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        frmServerProperties = New frmServerProperties
        frmServerProperties.ShowDialog()

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Disables its own menu item before opening the update window, so further clicks do nothing.
    ''' Nothing in this handler enables it again.
    ''' </summary>
    Private Sub mnuCheckForUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCheckForUpdates.Click
        Dim frmUpdate As frmUpdate
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        If mnuCheckForUpdates.Enabled Then
            mnuCheckForUpdates.Enabled = False
            Cursor.Current = Cursors.WaitCursor

            frmUpdate = New frmUpdate
            ' The update window is modeless and kept on top, so the main form stays usable while
            ' it runs.
            frmUpdate.TopMost = True
            frmUpdate.Show()
        End If
        Cursor.Current = Cursors.Default
    End Sub

#End Region


#Region "Menu Managment Mode"


    ''' <summary>
    ''' Checked holds the state from before the click. A checked item turns search off, and an
    ''' unchecked one turns search on and clears folders, which mirrors the toolbar.
    ''' </summary>
    Private Sub mnuSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSearch.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        If mnuSearch.Enabled Then
            Select Case mnuSearch.Checked
                Case True
                    Me.CurrentManagementMode = TheCurrentManagementMode.Mode_Standard
                    mnuSearch.Checked = False
                    btnSearch.Pushed = False
                Case False
                    Me.CurrentManagementMode = TheCurrentManagementMode.Mode_Search
                    mnuSearch.Checked = True
                    btnSearch.Pushed = True
                    btnFolders.Pushed = False
                    mnuFolders.Checked = False
            End Select
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same toggle as mnuSearch_Click, with folders and search swapped.
    ''' </summary>
    Private Sub mnuFolders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFolders.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        If mnuFolders.Enabled Then
            Select Case mnuFolders.Checked
                Case True
                    Me.CurrentManagementMode = TheCurrentManagementMode.Mode_Standard
                    mnuFolders.Checked = False
                    btnFolders.Pushed = False
                Case False
                    Me.CurrentManagementMode = TheCurrentManagementMode.Mode_Folders
                    mnuFolders.Checked = True
                    btnFolders.Pushed = True
                    btnSearch.Pushed = False
                    mnuSearch.Checked = False
            End Select
        End If
        Cursor.Current = Cursors.Default
    End Sub

#End Region

#Region "Exit Context Menu"

    Private Sub mnuCtxtExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCtxtExit.Click
        ' The exit item closes the form only while the item is visible.
        If mnuCtxtExit.Visible = True Then
            Me.Close()
        End If
    End Sub

#End Region

#Region "Hide/Show Function"

    ''' <summary>
    ''' Keeps the tray menu's show/hide text in step with the form's visibility, whatever caused the
    ''' change.
    ''' </summary>
    Private Sub frmMain_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Select Case Me.Visible
            Case False
                mnuCtxtShowHideDT.Text = "Show the DataTrack"
            Case True
                mnuCtxtShowHideDT.Text = "Hide the DataTrack"
        End Select
    End Sub

    Private Sub mnuCtxtShowHideDT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCtxtShowHideDT.Click
        If mnuCtxtShowHideDT.Enabled Then
            ' Flips visibility. This raises VisibleChanged, which updates the item's text.
            Select Case Me.Visible
                Case False
                    Me.Visible = True
                Case True
                    Me.Visible = False
            End Select
        End If
    End Sub

#End Region

    Private Sub mnuWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWindows.Click
        Dim frmWindowManager As frmWindowManager
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        frmWindowManager = New frmWindowManager
        frmWindowManager.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuWindow_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWindow.DropDown
        ' The window list is built again each time the menu drops down, so it shows the tabs open
        ' at that moment.
        RenderWindowList()
    End Sub

    ''' <summary>
    ''' Closes document tabs that are in Edit mode. The folder listing tab is always skipped.
    ''' </summary>
    Private Sub mnuCloseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseAll.Click
        Dim MyTabPage As TabPage
        Dim MyWorkOrder As ctrlWorkOrder
        Dim MyUser As ctrlUser
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        Try
            ' A copy of the list: closing a tab removes it from tbMain.TabPages, whose own
            ' enumerator (Mono's) would then skip the next tab.
            For Each MyTabPage In New ArrayList(tbMain.TabPages)
                If MyTabPage Is tbWorkOrders Then
                Else
                    ' Each tab is assumed to host its work order or user control as its first
                    ' child.
                    If TypeOf MyTabPage.Controls(0) Is ctrlWorkOrder Then
                        MyWorkOrder = MyTabPage.Controls(0)
                        ' Only tabs in Edit mode (saved work orders and users) are closed; new ones
                        ' in Add mode stay open.
                        Select Case MyWorkOrder.CurrentMode
                            Case TheCurrentMode.Edit
                                MyWorkOrder.Close()
                        End Select

                    ElseIf TypeOf MyTabPage.Controls(0) Is ctrlUser Then
                        MyUser = MyTabPage.Controls(0)
                        Select Case MyUser.CurrentMode
                            Case TheCurrentMode.Edit
                                MyUser.Close()
                        End Select

                    End If

                End If
            Next
        Catch ex As Exception
        End Try
        Cursor.Current = Cursors.Default
    End Sub


    Private Sub mnuProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProperties.Click
        ' Passing Nothing lets ViewProperties decide the target itself.
        ViewProperties(Nothing)
    End Sub

    ''' <summary>
    ''' Attached as a close handler for property windows, so a closed window is removed from
    ''' WindowList_Properties.
    ''' </summary>
    Public Sub OnFrmPropertiesClose(ByVal sender As System.Object, ByVal e As System.EventArgs)
        WindowList_Properties.Remove(sender)
    End Sub

    ''' <summary>
    ''' Same role as OnFrmPropertiesClose, for the WindowList_WorkOrderDetails list.
    ''' </summary>
    Public Sub OnFrmDetailsClose(ByVal sender As System.Object, ByVal e As System.EventArgs)
        WindowList_WorkOrderDetails.Remove(sender)
    End Sub

#End Region

#End Region

End Class
