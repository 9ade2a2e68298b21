' Drives the main side panel of the work-order window: it restores a saved search into the search
' fields, starts searches, locks and unlocks the side panels, colours them, and passes edits from
' the detail fields to the work order open in the selected tab. Most actions go through
' modForms.frmMain, which owns the tab control, the item list and the work-order commands.
' lblSearch switches between a Cancel state and a Search state: GetSearch sets the Cancel state
' before it starts a search, and EnablePanels sets the Search state again. CurrentSearchMode is
' kept in step with pnlSearchPanel, so the fields shown always match the active search mode.
Imports FenraNor.DataTrack
Imports FenraNor.DataTrack.Forms
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Forms.Serialization
Imports FenraNor.ColorScheme
Imports FenraNor.DataTrack.Settings

Imports FenraNor.DataTrack.Management
Imports FenraNor.DataTrack.Management.CurrentSession

Partial Public Class pnlMain
    Inherits System.Windows.Forms.UserControl

#Region " Search Properties "
    ''' <summary>
    ''' Besides storing the mode, the setter pushes it into pnlSearchPanel so the matching set of
    ''' criteria fields is shown. SetCurrentSearch depends on this before it fills those fields.
    ''' </summary>
    Public Property CurrentSearchMode() As TheSearchMode
        Get
            Return xCurrentSearchMode
        End Get
        Set(ByVal Value As TheSearchMode)
            xCurrentSearchMode = value
            pnlSearchPanel.CurrentSearchMode = value
        End Set
    End Property

    ''' <summary>
    ''' Captured from txtDirectory each time GetSearch runs, so it records the folder of the most
    ''' recent search rather than what the box holds now.
    ''' </summary>
    Public Property CurrentSearchPath() As String
        Get
            Return xCurrentSearchPath
        End Get
        Set(ByVal Value As String)
            xCurrentSearchPath = value
        End Set
    End Property

    ''' <summary>
    ''' Plain storage. Nothing in this part reads it or sets it from the fields.
    ''' </summary>
    Public Property CurrentSearch() As FenraNor.DataTrack.Components.Search
        Get
            Return xCurrentSearch
        End Get
        Set(ByVal Value As FenraNor.DataTrack.Components.Search)
            xCurrentSearch = value
        End Set
    End Property

    ''' <summary>
    ''' Copies a stored Search back into the search controls. If Search is Nothing, it does nothing.
    ''' Any exception is caught and dropped, so fields set before a failure keep their new values
    ''' and later fields keep their old ones.
    ''' </summary>
    Public Sub SetCurrentSearch(ByVal Search As FenraNor.DataTrack.Components.Search)
        Try
            If Not (Search Is Nothing) Then
                With Search
                    ' The mode is set first, and DoEvents lets the panel switch its layout before
                    ' the mode-specific fields below are filled.
                    Me.CurrentSearchMode = .Search_Mode
                    Application.DoEvents()

                    Select Case .Search_Mode
                        Case TheSearchMode.WorkOrders
                            With Me.pnlSearchPanel
                                .txtWoCriteria.Text = Search.Search_Criteria
                                ' The stored status and priority are used directly as list
                                ' indexes, so they must fall within each list's range or the
                                ' assignment throws and the rest of the restore is skipped.
                                Me.pnlSearchPanel.lstWoStatus.SelectedIndex = Search.Search_WorkOrderStatus
                                Me.pnlSearchPanel.lstWoPriority.SelectedIndex = Search.Search_WorkOrderPriority

                                ' Maps the stored text to a list position: "Yes" is 0, "No" is 1
                                ' and "All" is 2. Any other string leaves the current selection
                                ' unchanged.
                                Select Case Search.Search_WorkOrderApproved
                                    Case "Yes" : Me.pnlSearchPanel.lstWoApproved.SelectedIndex = 0
                                    Case "No" : Me.pnlSearchPanel.lstWoApproved.SelectedIndex = 1
                                    Case "All" : Me.pnlSearchPanel.lstWoApproved.SelectedIndex = 2
                                End Select

                                Me.pnlSearchPanel.txtWoHours.Text = Search.Search_WorkOrderHours
                                ' Format with "Currency" uses the current culture, so under en-US
                                ' a stored charge of 12.5 appears as "$12.50".
                                Me.pnlSearchPanel.txtWoCharge.Text = Format(Search.Search_WorkOrderCharge, "Currency")
                                Me.pnlSearchPanel.lstWoDate.SelectedIndex = Search.Search_DateSearchType

                                ' Only the check box for the stored choice is ticked, and the
                                ' others are not cleared here. Specify fills in the date text
                                ' instead of ticking a box.
                                Select Case Search.Search_DateSearch
                                    Case TheDateSearch.DontRemember : Me.pnlSearchPanel.chkDontRemember.Checked = True
                                    Case TheDateSearch.PastWeek : Me.pnlSearchPanel.chkPastWeek.Checked = True
                                    Case TheDateSearch.PastMonth : Me.pnlSearchPanel.chkPastMonth.Checked = True
                                    Case TheDateSearch.PastYear : Me.pnlSearchPanel.chkPastYear.Checked = True
                                    Case TheDateSearch.Specify : Me.pnlSearchPanel.txtWoDates.Text = Search.Search_Date
                                End Select

                                ' Each extra criteria section is collapsed when its part of the
                                ' search was off, so a restored search shows only the sections it
                                ' used.
                                Me.pnlSearchPanel.pnlWoSearch2.Minimized = Not Search.Search_DoAdvancedSearch
                                Me.pnlSearchPanel.pnlWoSearch3.Minimized = Not Search.Search_DoDateSearch
                            End With

                        Case TheSearchMode.Archives
                            Me.pnlSearchPanel.txtArchiveCriteria.Text = .Search_Criteria

                        Case TheSearchMode.Users
                            Me.pnlSearchPanel.txtUserCriteria.Text = .Search_Criteria
                            Me.pnlSearchPanel.lstUserType.SelectedIndex = .Search_UserSearchType

                        Case TheSearchMode.RecycleBin
                            Me.pnlSearchPanel.txtRecycleBinCriteria.Text = .Search_Criteria
                    End Select

                    ' The subfolder flag and folder apply to every mode, so they are restored
                    ' after the mode-specific block.
                    Me.chkSearchSubFolders.Checked = .Search_SubFolders
                    Me.txtDirectory.Text = .Search_Folder
                End With
            End If
        Catch Err As Exception
        End Try
    End Sub
#End Region

#Region " Control Procedures "
    ''' <summary>
    ''' Attached in pnlMain_Load to the criteria text boxes. Enter is marked handled so the box does
    ''' not act on it itself, and then the search starts as if the Search label had been used.
    ''' </summary>
    Public Sub OnKeyPressed(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            Me.GetSearch()
        End If
    End Sub

    ''' <summary>
    ''' With DisableCancelSearch False, the criteria and folder panels are locked but pnlMidSearch
    ''' stays enabled, so the Search label, now showing Cancel, can still be clicked. With True,
    ''' pnlMidSearch is locked as well. In both cases every other middle panel is locked, except
    ''' that pnlMidFolders is enabled unless DisableFoldersPanel is True.
    ''' </summary>
    Public Sub DisablePanels(ByVal DisableFoldersPanel As Boolean, ByVal DisableCancelSearch As Boolean)
        Dim PanelOnly As Boolean = True
        If DisableCancelSearch = False Then
            Me.pnlSearchPanel.Enabled = False
            Me.pnlFolderBrowse.Enabled = False
            Me.pnlMidSearch.Enabled = True
        ElseIf DisableCancelSearch = PanelOnly Then
            Me.pnlMidSearch.Enabled = False
        End If

        Me.pnlMidFenraNor.Enabled = False
        Me.pnlMidDetails.Enabled = False
        Me.pnlMidFolders.Enabled = Not DisableFoldersPanel
        Me.pnlMidRequester.Enabled = False
        Me.pnlMidTechnician.Enabled = False
        Me.pnlMidApproved.Enabled = False
        Me.pnlMidUsers.Enabled = False
        Me.pnlMidDetails.Enabled = False
        Me.pnlMidFenraNor2.Enabled = False
        Me.pnlMidFenraNor3.Enabled = False
        Me.pnlMidPermissionsRestrictions.Enabled = False
        Me.pnlMidUserInformation.Enabled = False
        Me.pnlMidDetails2.Enabled = False
    End Sub

    ''' <summary>
    ''' Turns on every panel that DisablePanels can turn off, then puts the label back to its Search
    ''' image and text so the next click starts a search instead of cancelling one.
    ''' </summary>
    Public Sub EnablePanels()
        Me.pnlMidSearch.Enabled = True
        Me.pnlMidFenraNor.Enabled = True
        Me.pnlMidDetails.Enabled = True
        Me.pnlMidFolders.Enabled = True
        Me.pnlMidRequester.Enabled = True
        Me.pnlMidTechnician.Enabled = True
        Me.pnlMidApproved.Enabled = True
        Me.pnlMidSearch.Enabled = True
        Me.pnlMidUsers.Enabled = True
        Me.pnlMidDetails.Enabled = True
        Me.pnlMidFenraNor2.Enabled = True
        Me.pnlMidFenraNor3.Enabled = True
        Me.pnlMidPermissionsRestrictions.Enabled = True
        Me.pnlMidUserInformation.Enabled = True
        Me.pnlMidDetails2.Enabled = True
        Me.pnlFolderBrowse.Enabled = True
        Me.pnlSearchPanel.Enabled = True

        Me.lblSearch.Image = Me.imgSearch.Image
        Me.lblSearch.Text = "       Search"
    End Sub

    ''' <summary>
    ''' Runs on Load and on every Paint, so a change to modColorScheme shows on the next repaint
    ''' without extra calls.
    ''' </summary>
    Public Sub PaintForm()
        Me.pnlMidSearch.BackColor = modColorScheme.Color_MiddlePanel
        Me.pnlMidFenraNor.BackColor = modColorScheme.Color_MiddlePanel
        Me.pnlMidDetails.BackColor = modColorScheme.Color_MiddlePanel
        Me.pnlMidFolders.BackColor = modColorScheme.Color_MiddlePanel
        Me.pnlMidRequester.BackColor = modColorScheme.Color_MiddlePanel
        Me.pnlMidTechnician.BackColor = modColorScheme.Color_MiddlePanel
        Me.pnlMidApproved.BackColor = modColorScheme.Color_MiddlePanel
        Me.pnlMidSearch.BackColor = modColorScheme.Color_MiddlePanel
        Me.pnlMidUsers.BackColor = modColorScheme.Color_MiddlePanel
        Me.pnlMidDetails.BackColor = modColorScheme.Color_MiddlePanel
        Me.pnlMidFenraNor2.BackColor = modColorScheme.Color_MiddlePanel
        Me.pnlMidFenraNor3.BackColor = modColorScheme.Color_MiddlePanel
        Me.pnlMidPermissionsRestrictions.BackColor = modColorScheme.Color_MiddlePanel
        Me.pnlMidUserInformation.BackColor = modColorScheme.Color_MiddlePanel
        Me.pnlMidDetails2.BackColor = modColorScheme.Color_MiddlePanel
        Me.pnlMidWorkOrderTasks.BackColor = modColorScheme.Color_MiddlePanel
        Me.lblDirectoryDescription.BackColor = modColorScheme.Color_MiddlePanel
        Me.BackColor = modColorScheme.Color_MainColor
    End Sub

    ''' <summary>
    ''' Clicking the main header animates pnlFenraNor. Its PanelResizing event is handled below to
    ''' restack the panels under it.
    ''' </summary>
    Private Sub ctrlHeaderMain_Load() Handles ctrlHeaderMain.TitleClicked
        Me.pnlFenraNor.Animate()
    End Sub

    ''' <summary>
    ''' Stacks pnlDetails under pnlFenraNor, with a 10-pixel gap unless pnlDetails is minimized.
    ''' pnlWarning is placed after that because its position depends on pnlDetails.Top.
    ''' </summary>
    Private Sub pnlMain_inner_PanelResizing() Handles pnlFenraNor.PanelResizing
        If Me.pnlDetails.MinimizationMode = TheMinimizationMode.Minimized Then
            ' Worked example: if pnlFenraNor has Top 0 and Height 120, pnlDetails goes to 120 when
            ' minimized and to 130 otherwise.
            Me.pnlDetails.Top = pnlFenraNor.Top + pnlFenraNor.Height
        Else
            Me.pnlDetails.Top = pnlFenraNor.Top + pnlFenraNor.Height + 10
        End If

        Me.pnlWarning.Top = Me.pnlDetails.Top + Me.pnlDetails.Height
    End Sub

    ''' <summary>
    ''' Shows the given panel and brings it to the front, and DoEvents lets it paint before anything
    ''' else is hidden, which avoids a blank frame. Every other direct child of this control is then
    ''' hidden. If Panel is not one of those children, all of them are hidden.
    ''' </summary>
    Public Sub RenderPanel(ByVal Panel As System.Windows.Forms.Panel)
        Panel.Visible = True
        Panel.BringToFront()
        Application.DoEvents()

        For Each item As Control In Me.Controls
            If item IsNot Panel Then
                item.Hide()
            End If
        Next
    End Sub
#End Region


#Region " DataTrackPanels "
    ''' <summary>
    ''' Shows the wait cursor only while LogOff runs on the main form.
    ''' </summary>
    Private Sub lblLogOff_Click()
        With modForms.frmMain
            Cursor.Current = Cursors.WaitCursor

            'Do logoff
            .LogOff()

            Cursor.Current = Cursors.Default
        End With
    End Sub

    Private Sub lblNewWorkOrder_Click(ByVal sender As Object) Handles lblNewWorkOrder.LinkClicked
        With modForms.frmMain
            Cursor.Current = Cursors.WaitCursor

            .WorkOrder_Add()

            Cursor.Current = Cursors.Default
        End With
    End Sub

    Private Sub lblOpenWorkOrder_Click(ByVal sender As Object) Handles lblOpenWorkOrder.LinkClicked
        With modForms.frmMain
            Cursor.Current = Cursors.WaitCursor

            modForms.frmMain.Item_Open()

            Cursor.Current = Cursors.Default
        End With
    End Sub

    ''' <summary>
    ''' Delete is sent to the main form only when at least one list item is selected. With nothing
    ''' selected, the click does nothing.
    ''' </summary>
    Private Sub lblDeleteWorkOrder_Click(ByVal sender As Object) Handles lblDeleteWorkOrder.LinkClicked
        With modForms.frmMain
            If .ctrlMain.lstMain.SelectedItems.Count > 0 Then
                .Item_Delete()
            End If
        End With
    End Sub

    Private Sub lblWorkOrderProperties_Click(ByVal sender As Object) Handles lblWorkOrderProperties.LinkClicked
        ' Passes Nothing, which leaves it to the main form to decide which item's properties to
        ' show.
        modForms.frmMain.ViewProperties(Nothing)
    End Sub

    Private Sub pnlMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Me.PaintForm()
    End Sub

    ''' <summary>
    ''' Swallows Enter without starting a search, unlike OnKeyPressed.
    ''' </summary>
    Private Sub txtQuickFilter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The Enter-to-search handlers are attached here once per Load. The subfolder box starts from
    ''' the SearchSubFolders setting and can later be overwritten by SetCurrentSearch.
    ''' </summary>
    Private Sub pnlMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.PaintForm()
        AddHandler Me.pnlSearchPanel.txtWoCriteria.KeyPress, AddressOf Me.OnKeyPressed
        AddHandler Me.pnlSearchPanel.txtArchiveCriteria.KeyPress, AddressOf Me.OnKeyPressed
        AddHandler Me.pnlSearchPanel.txtUserCriteria.KeyPress, AddressOf Me.OnKeyPressed
        AddHandler Me.pnlSearchPanel.txtRecycleBinCriteria.KeyPress, AddressOf Me.OnKeyPressed
        AddHandler Me.pnlSearchPanel.txtWoCharge.KeyPress, AddressOf Me.OnKeyPressed
        AddHandler Me.pnlSearchPanel.txtWoHours.KeyPress, AddressOf Me.OnKeyPressed
        AddHandler Me.pnlSearchPanel.txtWoDates.KeyPress, AddressOf Me.OnKeyPressed
        Me.chkSearchSubFolders.Checked = SearchSubFolders
    End Sub

    ''' <summary>
    ''' Opens the restrictions dialog modally. The cursor goes back to default only after the dialog
    ''' closes.
    ''' </summary>
    Private Sub lblSecurityRestrictions_LinkClicked(ByVal sender As Object)
        Cursor.Current = Cursors.WaitCursor

        Dim Frm As New frmRestrictions
        Frm.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub
#End Region


#Region " Form Panels "
    Private Sub ctrlHeaderDetails_TitleClicked() Handles ctrlHeaderDetails.TitleClicked
        Me.pnlDetails.Animate()
    End Sub

    ''' <summary>
    ''' Acts only when CurrentDirectoryCreatedFrom is not None. It is set to TreeView before
    ''' SetCurrentDirectory so the main form knows the change came from the tree. The node's
    ''' FullPath gets a leading backslash, so a node path "Jobs\Open" becomes "\Jobs\Open".
    ''' </summary>
    Private Sub lstFolders_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles lstFolders.AfterSelect
        Try
            With modForms.frmMain
                If .CurrentDirectoryCreatedFrom <> TheCreatedFrom.None Then
                    .CurrentDirectoryCreatedFrom = TheCreatedFrom.TreeView
                    .SetCurrentDirectory("\" & e.Node.FullPath)
                End If
            End With
        Catch Err As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only accepts dragged ListViewItems. Drop coordinates arrive in screen space and are
    ''' converted to the tree's client space before the target node is looked up. Dropping on empty
    ''' space gives no node, and the resulting exception is caught, so nothing moves.
    ''' </summary>
    Private Sub lstFolders_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstFolders.DragDrop
        Try
            If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem", True) Then
                Dim p As New System.Drawing.Point(e.X, e.Y)
                Dim p2 As Point = modForms.frmMain.pnlFenraNor.lstFolders.PointToClient(p)

                Dim SourceNode As TreeNode = modForms.frmMain.pnlFenraNor.lstFolders.GetNodeAt(p2.X, p2.Y)
                Dim itm As ListViewItem
                itm = CType(e.Data.GetData(GetType(ListViewItem)), ListViewItem)

                If SourceNode.Equals(itm) = False Then
                    ' Moving needs Allow_modifyDirectories. Without it, the security dialog is
                    ' shown instead of moving anything.
                    If modCurrentSession.CurrentUser.User_SecurityRestrictions.Allow_modifyDirectories = True Then
                        Cursor.Current = Cursors.WaitCursor
                        Dim Path As String = "\" & SourceNode.FullPath

                        ' Both paths go through FormatPath before comparing, so dropping onto the
                        ' folder already shown is not treated as a move.
                        If FormatPath(Path) <> FormatPath(modForms.frmMain.CurrentDirectory) Then
                            ' Cut must run before Paste, because Paste with True completes the
                            ' move of the items cut here.
                            modForms.frmMain.WorkOrder_Cut()
                            modForms.frmMain.WorkOrder_Paste(Path, True)
                        End If

                        Cursor.Current = Cursors.Default
                    Else
                        Dim Frm As New frmSecurityDialog
                        Frm.ShowDialog()
                    End If
                End If
            End If
        Catch Err As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The Move effect is granted only to users who may modify directories. Otherwise the effect
    ''' keeps its default, and the cursor shows that the drop is not allowed.
    ''' </summary>
    Private Sub lstFolders_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstFolders.DragEnter
        Try
            If modCurrentSession.CurrentUser.User_SecurityRestrictions.Allow_modifyDirectories = True Then
                e.Effect = DragDropEffects.Move
            End If
        Catch Err As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The user browser opens only when the selected tab's first control is a ctrlWorkOrder and its
    ''' user may edit technicians. The work order's current technicians are preloaded as checked.
    ''' The cursor is reset after the Try block, so it goes back to default even if something inside
    ''' throws.
    ''' </summary>
    Private Sub btnGetTechnicians_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetTechnicians.Click
        Cursor.Current = Cursors.WaitCursor
        Try
            With modForms.frmMain
                If .tbMain.SelectedTab.Controls.Count > 0 Then
                    Dim Frm As New frmBrowseForUsers(TheUserType.Technician)
                    If TypeOf (.tbMain.SelectedTab.Controls(0)) Is ctrlWorkOrder Then
                        With CType(.tbMain.SelectedTab.Controls(0), ctrlWorkOrder)
                            If .CurrentUser.User_SecurityRestrictions.Allow_editTechnician = True Then
                                Frm.CheckedUsers = .CurrentWorkOrder.WoTechnician
                                Frm.ShowDialog()
                            End If
                        End With
                    End If
                End If
            End With
        Catch Err As Exception
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same checks as the technician button, but it needs Allow_editRequester, lists staff users
    ''' and preloads no selection.
    ''' </summary>
    Private Sub btnGetRequester_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetRequester.Click
        Cursor.Current = Cursors.WaitCursor
        Try
            With modForms.frmMain
                If .tbMain.SelectedTab.Controls.Count > 0 Then
                    If TypeOf (.tbMain.SelectedTab.Controls(0)) Is ctrlWorkOrder Then
                        With CType(.tbMain.SelectedTab.Controls(0), ctrlWorkOrder)
                            If .CurrentUser.User_SecurityRestrictions.Allow_editRequester = True Then
                                Dim Frm As New frmBrowseForUsers(TheUserType.Staff)
                                Frm.ShowDialog()
                            End If
                        End With
                    End If
                End If
            End With
        Catch Err As Exception
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' The KeyDown handlers chain Enter through technician, requester, department and location,
    ''' then into the work order's summary. KeyData equals Keys.Enter only with no modifier held.
    ''' </summary>
    Private Sub txtTechnicianName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyData = Keys.Enter Then
            Me.txtRequesterName.Select()
        End If
    End Sub

    Private Sub txtRequesterName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyData = Keys.Enter Then
            Me.txtDepartment.Select()
        End If
    End Sub

    Private Sub txtDepartment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyData = Keys.Enter Then
            Me.txtLocation.Select()
        End If
    End Sub

    Private Sub txtLocation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyData = Keys.Enter Then
            Try
                ' The implicit cast fails if there is no tab or its first control is not a
                ' ctrlWorkOrder. The exception is caught, and focus stays in the location box.
                Dim WorkOrderPanel As ctrlWorkOrder = modForms.frmMain.tbMain.SelectedTab.Controls(0)
                WorkOrderPanel.txtSummary.Select()
            Catch Err As Exception
            End Try
        End If
    End Sub

    Private Sub txtLocation_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocation.TextChanged
        Try
            If TypeOf (modForms.frmMain.tbMain.SelectedTab.Controls(0)) Is ctrlWorkOrder Then
                With CType(modForms.frmMain.tbMain.SelectedTab.Controls(0), ctrlWorkOrder)
                    ' Changes are copied only when the box's Tag is the very work-order control on
                    ' the selected tab, so text loaded while the box belongs to another or no work
                    ' order is not written into this one.
                    If txtLocation.Tag Is CType(modForms.frmMain.tbMain.SelectedTab.Controls(0), ctrlWorkOrder) Then
                        ' Permission controls only the write to the work order. The filled-fields
                        ' check and the unsaved flag below run for every change that passes the
                        ' Tag test.
                        If .CurrentUser.User_SecurityRestrictions.Allow_editLocation = True Then .CurrentWorkOrder.WoLocation = txtLocation.Text
                        .CheckIfFilled()

                        .CurrentChangesSaved = False
                    End If
                End With
            End If
        Catch Err As Exception
        End Try
    End Sub

    Private Sub txtRequesterName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRequesterName.TextChanged
        Try
            If TypeOf (modForms.frmMain.tbMain.SelectedTab.Controls(0)) Is ctrlWorkOrder Then
                With CType(modForms.frmMain.tbMain.SelectedTab.Controls(0), ctrlWorkOrder)
                    ' Same Tag test as the location box, so the requester value goes only to the
                    ' work order this box was filled from.
                    If txtRequesterName.Tag Is CType(modForms.frmMain.tbMain.SelectedTab.Controls(0), ctrlWorkOrder) Then
                        If .CurrentUser.User_SecurityRestrictions.Allow_editRequester = True Then .CurrentWorkOrder.WoRequester = txtRequesterName.Text
                        .CheckIfFilled()

                        .CurrentChangesSaved = False
                    End If
                End With
            End If
        Catch Err As Exception
        End Try
    End Sub

    Private Sub chkApproved_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkApproved.CheckedChanged
        Try
            If TypeOf (modForms.frmMain.tbMain.SelectedTab.Controls(0)) Is ctrlWorkOrder Then
                With CType(modForms.frmMain.tbMain.SelectedTab.Controls(0), ctrlWorkOrder)
                    ' Same Tag test, so ticking the box changes approval only on the work order it
                    ' belongs to. Without Allow_approveWorkOrder the tab is still marked unsaved.
                    If chkApproved.Tag Is CType(modForms.frmMain.tbMain.SelectedTab.Controls(0), ctrlWorkOrder) Then
                        If .CurrentUser.User_SecurityRestrictions.Allow_approveWorkOrder = True Then .CurrentWorkOrder.WoApproved = chkApproved.Checked
                        .CheckIfFilled()

                        .CurrentChangesSaved = False
                    End If
                End With
            End If
        Catch Err As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A second overload with no parameters does the same as the one taking sender, so it can be
    ''' called without an event source.
    ''' </summary>
    Private Sub lblSecurityRestrictions_LinkClicked()
        Cursor.Current = Cursors.WaitCursor

        Dim Frm As New frmRestrictions
        Frm.ShowDialog()

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Records the search folder, switches the label to Cancel, puts the status bar into search
    ''' mode, locks features through the main form and clears the result list before any work
    ''' begins. DoEvents lets those changes paint before the search starts.
    ''' </summary>
    Public Sub GetSearch()
        Me.CurrentSearchPath = Me.txtDirectory.Text
        Me.lblSearch.Image = Me.imgDelete.Image
        Me.lblSearch.Text = "       Cancel"

        modForms.frmMain.pnlStatus.PanelMode = TheStatusRenderMode.Search
        modForms.frmMain.DisableFeaturesExtended(True, False)
        modForms.frmMain.ctrlMain.lstMain.Items.Clear()

        Application.DoEvents()

        ' Each mode runs its own search on a new thread kept in GetSearchThread, so the UI stays
        ' responsive. A mode outside these four starts no thread, which leaves the list empty and
        ' the label showing Cancel.
        Select Case Me.CurrentSearchMode
            Case TheSearchMode.WorkOrders
                GetSearchThread = New Threading.Thread(AddressOf xGetWorkOrderSearch)
                GetSearchThread.Start()
            Case TheSearchMode.Archives
                GetSearchThread = New Threading.Thread(AddressOf xGetArchivesSearch)
                GetSearchThread.Start()
            Case TheSearchMode.Users
                GetSearchThread = New Threading.Thread(AddressOf xGetUsersSearch)
                GetSearchThread.Start()
            Case TheSearchMode.RecycleBin
                GetSearchThread = New Threading.Thread(AddressOf xGetRecycleBinSearch)
                GetSearchThread.Start()
        End Select
    End Sub

#End Region


End Class
