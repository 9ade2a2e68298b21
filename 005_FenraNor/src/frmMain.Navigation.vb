' Loads the folder tree and the current folder's items on background threads, hands the results
' back to the window's thread through Invoke, and then updates the history, the tree selection,
' the recent-folders menu and the panels. GetInitialSystem, GetItems, GetFolders and GetRefresh
' each start a worker. The items workers end in RenderItems, and RenderPostRetrievalOperations
' runs after the items are shown. The thread fields (GetWorkOrdersThread, GetRenderDetailsThread,
' GetWorkOrderInformationThread) mark a running worker, so a new request aborts the old one before
' it starts. CurrentBackOrForward and CurrentDirectoryCreatedFrom, set before a navigation, decide
' how the history and the tree react to it.
Imports FenraNor.DataTrack.RemoteAccess
Imports FenraNor.DataTrack.RemoteAccess.Service
Imports FenraNor.DataTrack.Application.FolderItems
Imports FenraNor.DataTrack.Application.WorkOrders
Imports FenraNor.DataTrack.Management
Imports FenraNor.DataTrack.Settings
Imports FenraNor.DataTrack.UserInterface.Drawing
Imports FenraNor.ColorScheme
Imports FenraNor.Components
Imports System.ComponentModel
Imports System.Threading
Imports FenraNor.DataTrack.Components
Imports Folder = FenraNor.DataTrack.Components.Folder

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "Global Declarations"
    ''' <summary>
    ''' Runs once a folder's items are on screen. Directories_Back keeps the folder being shown as
    ''' its last entry, which GetBack relies on. A folder is not pushed a second time when it is
    ''' already on top, so a Back step that lands on the previous entry leaves the list as it is.
    ''' </summary>
    Public Sub RenderPostRetrievalOperations()

        If Directories_Back.Count > 0 Then
            If Not (Directories_Back(Directories_Back.Count - 1) = CurrentDirectory) Then
                Directories_Back.Add(CurrentDirectory)
            End If
        Else
            Directories_Back.Add(CurrentDirectory)
        End If

        'clear forward
        If Not (CurrentBackOrForward) Then Directories_Forward.Clear()

        ' The tree follows the folder on screen; its AfterSelect must not open that folder again
        ' (a second load cleared the forward list).
        CurrentDirectoryCreatedFrom = TheCreatedFrom.None
        SelectNode(dtFunctions.FormatPath(CurrentDirectory), pnlFenraNor.lstFolders)

        'Cycle the recent folders objects
        If WindowList_RecentFolders.IndexOf(CurrentDirectory) = -1 Then
            WindowList_RecentFolders.Insert(0, CurrentDirectory)
        Else
            ' An existing entry is removed and put back at index 0, so the list stays ordered from
            ' most to least recently shown, with no duplicates.
            WindowList_RecentFolders.Remove(CurrentDirectory)
            WindowList_RecentFolders.Insert(0, CurrentDirectory)
        End If

        'Render the recent folders menu
        RenderRecentFoldersMenu()
        dtFunctions.RefreshListView(Me.ctrlMain.lstMain)
        CurrentDirectoryCreatedFrom = TheCreatedFrom.Rendered
        DetermineObjectCount()
        RenderDetails()
        CheckFeatures()
        pnlPath.Text = CurrentDirectory

        GetWorkOrdersThread = Nothing

        'Bookmark: Set Back or forward to false (turn off)
        CurrentBackOrForward = False

        ' Order matters here: the flag is reset only after the history logic above has read it.
        ' Otherwise the next ordinary navigation would keep a stale forward list.
        pnlFenraNor.EnablePanels()

        ' Only the five fixed root folders get their own tab icon; any sub-folder falls back to
        ' image 0.
        Select Case CurrentDirectory
            Case "\Work Orders"
                tbWorkOrders.ImageIndex = 29
            Case "\Archives"
                tbWorkOrders.ImageIndex = 30
            Case "\Users"
                tbWorkOrders.ImageIndex = 31
            Case "\Recycle Bin"
                tbWorkOrders.ImageIndex = 32
            Case "\Search Results"
                tbWorkOrders.ImageIndex = 33
                ' On the search results folder, the focus goes to the criteria box of whichever
                ' search mode is active, so the user can type a new search at once.
                Select Case pnlFenraNor.CurrentSearchMode
                    Case TheSearchMode.WorkOrders
                        pnlFenraNor.pnlSearchPanel.txtWoCriteria.Select()
                    Case TheSearchMode.Archives
                        pnlFenraNor.pnlSearchPanel.txtArchiveCriteria.Select()
                    Case TheSearchMode.Users
                        pnlFenraNor.pnlSearchPanel.txtUserCriteria.Select()
                    Case TheSearchMode.RecycleBin
                        pnlFenraNor.pnlSearchPanel.txtRecycleBinCriteria.Select()
                End Select
            Case Else
                tbWorkOrders.ImageIndex = 0
        End Select
        ' The tab caption is the last segment of the path, for example "Open" for "\Work
        ' Orders\Open".
        tbWorkOrders.Text = GetDirectoryName(CurrentDirectory)
        ' A response other than True means the folder could not be read as asked. The status panel
        ' then stays visible and shows the message that ErrorGenerator builds from that response
        ' code.
        If CurrentFolderHeader.Folder_RequestResponse = TheRequestResponse.[True] Then
            pnlStatus.PanelMode = TheStatusRenderMode.None
            pnlStatus.Hide()
        Else
            pnlStatus.PanelErrorMessage = dtFunctions.ErrorGenerator(CurrentFolderHeader.Folder_RequestResponse)
            pnlStatus.PanelMode = TheStatusRenderMode.Error
        End If


        'Set current permission string
        pnlFenraNor.pnlWarning.lblFolderPermissions.Text = pnlFenraNor.pnlWarning.GeneratePermissionString(CurrentFolderHeader)

        'set size of warning panel based on size.
        Select Case pnlFenraNor.pnlWarning.GetPermissionStringCount(CurrentFolderHeader)
            ' Counts 0 and 1 give a height of 198, and 2 to 4 give 208. Any other count leaves the
            ' height as it was.
            Case 0
                pnlFenraNor.pnlWarning.pnlStandard.Height = 198
            Case 1
                pnlFenraNor.pnlWarning.pnlStandard.Height = 198
            Case 2
                pnlFenraNor.pnlWarning.pnlStandard.Height = 208
            Case 3
                pnlFenraNor.pnlWarning.pnlStandard.Height = 208
            Case 4
                pnlFenraNor.pnlWarning.pnlStandard.Height = 208
        End Select

        'Set Security Panel Mode
        Select Case Me.CurrentFolderType
            ' Search and work-order folders hide the warning panel. Archives and Users use their
            ' own modes, and every other folder type uses the standard mode.
            Case TheFolderType.Archives
                pnlFenraNor.pnlWarning.Visible = True
                pnlFenraNor.pnlWarning.SecurityPanelMode = TheSecurityPanelMode.Archives
            Case TheFolderType.Users
                pnlFenraNor.pnlWarning.Visible = True
                pnlFenraNor.pnlWarning.SecurityPanelMode = TheSecurityPanelMode.Users
            Case TheFolderType.Search
                pnlFenraNor.pnlWarning.Visible = False
            Case TheFolderType.WorkOrders
                pnlFenraNor.pnlWarning.Visible = False
            Case Else
                pnlFenraNor.pnlWarning.Visible = True
                pnlFenraNor.pnlWarning.SecurityPanelMode = TheSecurityPanelMode.Standard
        End Select


        ' Refresh and the toolbar were turned off when the load started (GetItems, GetRefresh).
        ' Turning them back on here keeps them off for the whole load.
        mnuRefresh.Enabled = True
        tlbar.Enabled = True

    End Sub
    ''' <summary>
    ''' Returns the text after the last backslash, so "\Work Orders\Open" gives "Open". A path
    ''' ending in a backslash gives an empty string. A null path throws inside the Try, and the
    ''' function returns Nothing.
    ''' </summary>
    Public Function GetDirectoryName(ByVal Directory As String) As String
        Try
            Dim Directories() As String = Directory.Split("\"c)
            Return Directories(Directories.Length - 1)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Any worker the field still refers to is aborted and the field is cleared, so the recursive
    ''' call goes one level deep and starts a fresh worker. Nothing starts while IsOperating is set.
    ''' </summary>
    Public Sub RenderDetails()
        If GetRenderDetailsThread Is Nothing Then
            If Not IsOperating Then
                GetRenderDetailsThread = New Threading.Thread(AddressOf xRenderDetails)
                GetRenderDetailsThread.Priority = Threading.ThreadPriority.Lowest
                GetRenderDetailsThread.Start()
            End If
        Else
            GetRenderDetailsThread.Abort()
            GetRenderDetailsThread = Nothing
            RenderDetails()
        End If
    End Sub
    ''' <summary>
    ''' Totals the Charge and Hours columns (sub-items 10 and 7) of work-order rows, meaning rows
    ''' whose Tag is a String; folder rows carry an Object() tag. The totals cover the selection
    ''' when something is selected, and every row otherwise. For example, two selected rows with
    ''' charges 12.5 and 7.5 and hours 1.5 and 2 show 20 formatted as currency, "3.5 Hr(s)" and "2
    ''' Selected Work Order(s)".
    ''' </summary>
    Private Sub xRenderDetails()
        Try
            If Not IsOperating Then
                Dim Charge As Double
                Dim Hours As Double
                Dim Orders As Integer

                Dim Title As String
                Dim lblOrders As String


                ' The pause gives RenderDetails time to abort this worker when selection changes
                ' come quickly, so only the last change finishes.
                Thread.Sleep(250)
                Select Case DataTrack.Forms.modForms.frmMain.ctrlMain.lstMain.SelectedItems.Count
                    'If the selection count is greater than 0 ( there is selected items )
                    Case Is > 0
                        ' Totals are only summed for work-order folders (sub-folders and \Work Orders).
                        ' Other folder types show zero values under the same titles.
                        If Me.CurrentFolderType = TheFolderType.Folder Or Me.CurrentFolderType = TheFolderType.WorkOrders Then

                            For Each Item As ListViewItem In DataTrack.Forms.modForms.frmMain.ctrlMain.lstMain.SelectedItems
                                Try
                                    ' A row whose columns do not convert with CDbl throws. The
                                    ' empty Catch skips that row, and the totals already added are
                                    ' kept.
                                    If TypeOf Item.Tag Is String Then
                                        Charge += CDbl(Item.SubItems(10).Text)
                                        Hours += CDbl(Item.SubItems(7).Text)
                                        Orders += 1
                                    End If
                                Catch ex As Exception
                                End Try
                            Next
                        End If

                        'Set description for the cycle of columns
                        Title = "Selection Details"
                        lblOrders = " Selected Work Order(s)"

                    ' The two cases cover every possible count, since a selection count is never
                    ' negative, so Title and lblOrders are always assigned.
                    Case Is = 0
                        If Me.CurrentFolderType = TheFolderType.Folder Or Me.CurrentFolderType = TheFolderType.WorkOrders Then

                            For Each Item As ListViewItem In DataTrack.Forms.modForms.frmMain.ctrlMain.lstMain.Items
                                Try
                                    If TypeOf Item.Tag Is String Then
                                        Charge += CDbl(Item.SubItems(10).Text)
                                        Hours += CDbl(Item.SubItems(7).Text)
                                        Orders += 1
                                    End If
                                Catch ex As Exception
                                End Try
                            Next
                        End If

                        'Set description for the cycle of columns
                        Title = "Details for Current View"
                        lblOrders = " Work Order(s)"

                End Select

                ' Currency formatting follows the current culture, so the symbol and decimal
                ' places depend on the machine's settings.
                Me.pnlFenraNor.lblCharge.Text = Format(Charge, "currency")
                Me.pnlFenraNor.lblHours.Text = Hours & " Hr(s)"
                Me.pnlFenraNor.lblDetails.Text = Orders & lblOrders
                pnlFenraNor.ctrlHeaderDetails.Title = Title

                'Set the properties
                Me.pnlFenraNor.lblCharge.Text = Format(Charge, "currency")
                Me.pnlFenraNor.lblHours.Text = Hours & " Hr(s)"
                Me.pnlFenraNor.lblDetails.Text = Orders & lblOrders
                pnlFenraNor.ctrlHeaderDetails.Title = Title

            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Shows a summary only when the summary bar is enabled. The proxy's request under way is
    ''' aborted first, so a new summary request does not wait behind it.
    ''' </summary>
    Public Sub GetItemInformation()
        If Not IsOperating Then
            If ModSettings.EnableSummaryBar Then

                modService.Service.Abort()
                Me.ctrlMain.SummaryMode = TheSummaryMode.RetrievingInformation
                Try
                    If GetWorkOrderInformationThread Is Nothing Then
                        GetWorkOrderInformationThread = New Thread(AddressOf xGetItemInformation)
                        GetWorkOrderInformationThread.Start()
                    Else
                        ' An earlier summary worker still running is aborted, and the recursion
                        ' then starts a new one. xGetItemInformation clears the field when it
                        ' ends, so a finished worker is not aborted.
                        GetWorkOrderInformationThread.Abort()
                        GetWorkOrderInformationThread = Nothing
                        GetItemInformation()
                    End If
                Catch ex As Exception
                    Me.ctrlMain.SummaryMode = TheSummaryMode.ErrorOccurred
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets the form for a first load: the first tab is selected, and the back and forward
    ''' history is emptied. DoEvents lets the disabled controls and the progress panel repaint
    ''' before the long call.
    ''' </summary>
    Public Sub GetInitialSystem()
        Me.DisableFeaturesExtended(True, True)
        pnlStatus.PanelMode = TheStatusRenderMode.Progress

        tbMain.SelectedIndex = 0
        Application.DoEvents()
        Directories_Back.Clear()
        Directories_Forward.Clear()
        CurrentDirectoryCreatedFrom = TheCreatedFrom.None
        Me.mnuRefresh.Enabled = False
        Application.DoEvents()
        Try
            ' The list's sorter is removed before refilling, so RenderItems adds rows without
            ' sorting each one.
            If GetWorkOrdersThread Is Nothing Then
                Me.ctrlMain.lstMain.Items.Clear()
                Me.ctrlMain.lstMain.ListViewItemSorter = Nothing
                ' Emptied here, on the window's thread: Mono's tree view, emptied from another thread, hangs.
                pnlFenraNor.lstFolders.Nodes.Clear()
                GetWorkOrdersThread = New Threading.Thread(AddressOf xGetInitialSystem)
                GetWorkOrdersThread.Start()
            Else
                ' If a load is already running, it is aborted and GetItems takes its place. That
                ' call loads only the current folder's items, not the initial folder collection.
                GetWorkOrdersThread.Abort()
                GetWorkOrdersThread = Nothing
                GetItems()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the list for CurrentDirectory. GetWorkOrdersThread stays set until
    ''' RenderPostRetrievalOperations clears it, so a call made before the earlier load finished
    ''' aborts that load and retries once.
    ''' </summary>
    Public Sub GetItems()
        Me.DisableFeaturesExtended(False, True)
        Application.DoEvents()
        Me.mnuRefresh.Enabled = False
        Try
            modService.Service.Abort()
            If GetWorkOrdersThread Is Nothing Then
                Me.ctrlMain.lstMain.Items.Clear()
                Me.ctrlMain.lstMain.ListViewItemSorter = Nothing
                GetWorkOrdersThread = New Threading.Thread(AddressOf xGetItems)
                GetWorkOrdersThread.Start()
            Else
                GetWorkOrdersThread.Abort()
                GetWorkOrdersThread = Nothing
                GetItems()
            End If
        Catch ex As Exception
            GetWorkOrdersThread.Abort()
            GetWorkOrdersThread = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' The tree is emptied here on the window's thread. The worker is kept in a local variable
    ''' only, so later calls to GetItems or GetRefresh never abort it.
    ''' </summary>
    Public Sub GetFolders()
        pnlFenraNor.lstFolders.Nodes.Clear()
        Dim GetFolderswThread As New Threading.Thread(AddressOf xGetFolders)
        GetFolderswThread.Start()
    End Sub

    ''' <summary>
    ''' Disables the folder panel and the refresh menu while both loads run. Clearing
    ''' CurrentDirectoryCreatedFrom means the reload is not treated as coming from the tree.
    ''' </summary>
    Public Sub GetRefresh()
        Me.pnlFenraNor.pnlMidFolders.Enabled = False
        Me.mnuRefresh.Enabled = False
        modService.Service.Abort()

        CurrentDirectoryCreatedFrom = TheCreatedFrom.None

        ' The list first: GetItems aborts the proxy's request under way, which must not be the folders'.
        GetItems()
        GetFolders()

        CheckFeatures()

    End Sub

    ''' <summary>
    ''' Directories_Back ends with the folder on screen, so going back needs at least two entries.
    ''' For example, with [\Work Orders, \Work Orders\A] on screen at A, A moves to the forward list
    ''' and \Work Orders is opened. After the render, \Work Orders is already on top, so it is not
    ''' pushed again. The forward list survives because the flag is still True.
    ''' </summary>
    Public Sub GetBack()

        'Bookmark: set back or forward to true, so directory can be forced
        CurrentBackOrForward = True

        Try
            If Directories_Back.Count > 1 Then
                Directories_Forward.Add(Directories_Back(Directories_Back.Count - 1))
                Directories_Back.RemoveAt(Directories_Back.Count - 1)
                DataTrack.Forms.modForms.frmMain.SetCurrentDirectory(CStr(Directories_Back(Directories_Back.Count - 1)))
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The last forward entry is opened and then removed. Its render pushes it back onto
    ''' Directories_Back. An empty forward list makes the index lookup throw; the empty Catch
    ''' swallows it, and nothing is opened.
    ''' </summary>
    Public Sub GetForward()

        'Bookmark: set back or forward to true, so directory can be forced
        CurrentBackOrForward = True

        Try
            If Directories_Back.Count > 0 Then
                DataTrack.Forms.modForms.frmMain.SetCurrentDirectory(CStr(Directories_Forward(Directories_Forward.Count - 1)))
                Directories_Forward.RemoveAt(Directories_Forward.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' \Work Orders is the top of the hierarchy, so Up does nothing there. CreatedFrom is cleared
    ''' so that selecting the parent folder in the tree does not load it a second time.
    ''' </summary>
    Public Sub GetUp()
        If CurrentDirectory <> "\Work Orders" Then
            CurrentDirectoryCreatedFrom = TheCreatedFrom.None
            SetCurrentDirectory(CurrentDirectoryParent)
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker. The initial collection is an array whose entry 0 holds the folders and
    ''' entry 1 holds the items for the first view. A Nothing result leaves the cleared tree and
    ''' list empty.
    ''' </summary>
    Private Sub xGetInitialSystem()

        CheckFeatures()
        Dim WorkOrders_Collection As Object() = CType(modService.System_GetInitialCollection(), Object())

        If Not WorkOrders_Collection Is Nothing Then
            CurrentCollection_Folders = CType(WorkOrders_Collection(0), Object())
            ' Invoke runs the renderers on the window's thread and waits for them, so the folders
            ' are in the tree before the items are rendered.
            Invoke(New del_RenderFolders(AddressOf RenderFolders), New Object() {CurrentCollection_Folders, Me.pnlFenraNor.lstFolders.Nodes})
            Invoke(New del_RenderItems(AddressOf RenderItems), New Object() {CType(WorkOrders_Collection(1), Object())})
        End If
    End Sub
    ''' <summary>
    ''' The 100 ms pause lets a quick second call abort this worker before it reaches the service.
    ''' CurrentDirectory is read after the pause, so the newest folder is the one loaded.
    ''' </summary>
    Private Sub xGetItems()

        Thread.Sleep(100)

        Invoke(New del_RenderItems(AddressOf RenderItems), New Object() {CType(modService.Folders_RetrieveFolderItems(CurrentDirectory), Object())})

    End Sub
    Private Sub xGetFolders()
        ' This local hides the form's CurrentCollection_Folders field, so a tree refresh does not
        ' change the folder collection that the initial load stored.
        Dim CurrentCollection_Folders As Object() = CType(modService.Folders_RetrieveTreeView(True), Object())

        ' The tree is emptied again on the window's thread, just before the render, so the render
        ' never adds nodes on top of existing ones.
        Invoke(New del_StandardDelegate(AddressOf ClearFolders))

        Invoke(New del_RenderFolders(AddressOf RenderFolders), New Object() {CurrentCollection_Folders, Me.pnlFenraNor.lstFolders.Nodes})

        Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>Empties the folder tree on the window's thread (see GetInitialSystem).</summary>
    Private Sub ClearFolders()
        Me.pnlFenraNor.lstFolders.Nodes.Clear()
    End Sub
    ''' <summary>
    ''' Runs on the window's thread with the array from WorkOrder_GetSummary. Entry 0 is a kind tag.
    ''' For a work order, entries 1 to 7 fill the summary boxes in order, and the description and
    ''' resolution are passed through DecodeString. An entry that is Nothing leaves its box
    ''' unchanged. For any other tag, the mode stays as it was.
    ''' </summary>
    Public Sub RenderSummaryBar(ByVal objCollection As Object())

        Dim str As String


        Select Case objCollection(0)
            Case "Work Order"
                For Position As Integer = 0 To objCollection.Length - 1
                    str = objCollection(Position)
                    If Not str Is Nothing Then
                        Select Case Position
                            Case 1
                                Me.ctrlMain.txtViewLocation.Text = CType(objCollection(1), String)
                            Case 2
                                Me.ctrlMain.txtViewDepartment.Text = CType(objCollection(2), String)
                            Case 3
                                Me.ctrlMain.txtViewHours.Text = CType(objCollection(3), String)
                            Case 4
                                Me.ctrlMain.txtViewDateCreated.Text = CType(objCollection(4), String)
                            Case 5
                                Me.ctrlMain.txtViewDateCompleted.Text = CType(objCollection(5), String)
                            Case 6
                                Me.ctrlMain.txtViewDescription.Text = dtFunctions.DecodeString(objCollection(6))
                            Case 7
                                Me.ctrlMain.txtViewResolution.Text = dtFunctions.DecodeString(objCollection(7))
                        End Select
                    End If
                Next

                Me.ctrlMain.SummaryMode = TheSummaryMode.Retrieved
            Case "Password Required"
                Me.ctrlMain.SummaryMode = TheSummaryMode.Restricted
        End Select
    End Sub
    Private Sub xGetItemInformation()
        Try
            ' A summary is fetched only for exactly one selected work-order row. Sub-item 1 holds
            ' its numeric ID, so a non-numeric ID throws and the mode is set to ErrorOccurred.
            If ctrlMain.lstMain.SelectedItems.Count = 1 Then
                If TypeOf Me.ctrlMain.lstMain.SelectedItems(0).Tag Is String Then

                    Dim RequestObject As Object = (modService.WorkOrder_GetSummary(CInt(Me.ctrlMain.lstMain.SelectedItems(0).SubItems(1).Text)))

                    ' The service returns an array on success, and a TheRequestResponse code
                    ' otherwise. Read restrictions and password-protected orders both show as
                    ' Restricted.
                    If IsArray(RequestObject) Then

                        Try
                            ' BeginInvoke queues the render on the window's thread and does not
                            ' wait, so the field below is cleared at once.
                            BeginInvoke(New del_RenderSummaryBar(AddressOf RenderSummaryBar), New Object() {RequestObject})
                        Catch ex As Exception
                            Me.ctrlMain.SummaryMode = TheSummaryMode.ErrorOccurred
                        End Try
                    Else
                        Dim RequestResponse As TheRequestResponse = CType(RequestObject, TheRequestResponse)
                        Select Case RequestResponse
                            Case TheRequestResponse.Permissions_ReadRestriction
                                Me.ctrlMain.SummaryMode = TheSummaryMode.Restricted
                            Case TheRequestResponse.WorkOrder_PasswordRequired
                                Me.ctrlMain.SummaryMode = TheSummaryMode.Restricted
                            Case Else
                                Me.ctrlMain.SummaryMode = TheSummaryMode.ErrorOccurred
                        End Select

                    End If

                Else
                    Me.ctrlMain.SummaryMode = TheSummaryMode.NoSelection
                End If
            Else
                Me.ctrlMain.SummaryMode = TheSummaryMode.NoSelection
            End If
        Catch ex As Exception
            Me.ctrlMain.SummaryMode = TheSummaryMode.ErrorOccurred
        End Try
        ' Clearing the field here lets the next GetItemInformation start directly instead of
        ' aborting this worker.
        Me.GetWorkOrderInformationThread = Nothing
    End Sub
    ''' <summary>
    ''' Defaults to the main list. With nothing selected, it opens the current folder's properties.
    ''' If the first selected row is a folder, whose Tag is an Object() with its path at index 2,
    ''' only that folder's dialog opens, even when more rows are selected.
    ''' </summary>
    Public Sub ViewProperties(Optional ByVal ListView As ListView = Nothing)
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        If ListView Is Nothing Then
            ListView = Me.ctrlMain.lstMain
        End If

        Select Case ListView.SelectedItems.Count
            Case 0
                Cursor.Current = Cursors.WaitCursor
                Dim frmFolder As frmFolderProperties = New frmFolderProperties(DataTrack.Forms.modForms.frmMain.CurrentDirectory)
                frmFolder.ShowDialog()
                Cursor.Current = Cursors.Default
            Case Else
                If Not TypeOf ListView.SelectedItems(0).Tag Is String Then
                    Dim tmpList As Object() = CType(ListView.SelectedItems(0).Tag, Object())
                    Cursor.Current = Cursors.WaitCursor
                    Dim frmFolder As frmFolderProperties = New frmFolderProperties(CStr(tmpList(2)))
                    frmFolder.ShowDialog()
                    Cursor.Current = Cursors.Default
                    Exit Sub
                End If
        End Select


        For Each Item As ListViewItem In ListView.SelectedItems
            Try
                If TypeOf Item.Tag Is String Then
                    For Each PropertiesForm As frmProperties In WindowList_Properties
                        If Not PropertiesForm Is Nothing Then
                            ' One properties window per work order: WindowList_Properties is
                            ' searched by ID, and a window already open is brought forward and
                            ' restored instead of opening a second one.
                            If PropertiesForm.WorkOrderID = Item.SubItems(1).Text Then
                                PropertiesForm.BringToFront()
                                PropertiesForm.WindowState = System.Windows.Forms.FormWindowState.Normal
                                GoTo NextItem
                            End If
                        End If
                    Next

                    ' The new window is added to WindowList_Properties so later calls find it.
                    ' OnFrmPropertiesClose is attached to its Closed event.
                    Dim frmProperties As New frmProperties(CInt(Item.SubItems(1).Text))
                    AddHandler frmProperties.Closed, AddressOf OnFrmPropertiesClose
                    frmProperties.Show()
                    WindowList_Properties.Add(frmProperties)
                End If
            Catch ex As Exception
            End Try
' Any error on one row is swallowed, so the remaining selected rows are still handled.
NextItem:
        Next
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' A user without the add-work-orders permission gets the security dialog instead of a new tab.
    ''' </summary>
    Public Sub WorkOrder_Add()
        Dim PageCount As Integer = 0

        If CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions.Allow_addWorkOrders Then
            'Create tab page
            Dim newPage As New System.Windows.Forms.TabPage
            newPage.BackColor = modColorScheme.Color_FormBackColor

            'Create and add control
            Dim wo As ctrlWorkOrder = New ctrlWorkOrder(newPage)
            newPage.Controls.Add(wo)
            wo.Dock = DockStyle.Fill

            'Check for other new pages
            While True
                ' Finds a free caption for the new tab. Each time a tab already uses the candidate
                ' caption, PageCount goes up and the scan restarts. For example, with "New Work
                ' Order" and "New Work Order (1)" open, the scans find a clash at 0, then at 1,
                ' and the third scan gives "New Work Order (2)".
                For Each tp As System.Windows.Forms.TabPage In Me.tbMain.TabPages
                    Select Case PageCount
                        Case 0
                            If tp.Text = "New Work Order" Then
                                PageCount += 1
                                GoTo CheckAgain
                            Else
                                newPage.Text = "New Work Order"
                            End If
                        Case Else
                            If tp.Text = "New Work Order (" & PageCount & ")" Then
                                PageCount += 1
                                GoTo CheckAgain
                            Else
                                newPage.Text = "New Work Order (" & PageCount & ")"
                            End If
                    End Select
                Next
                Exit While
CheckAgain:
            End While

            'Add the new page
            Me.tbMain.TabPages.Add(newPage)
            Me.tbMain.SelectedTab = newPage

            ' DoEvents lets the new tab be shown before the focus moves to its summary box.
            Application.DoEvents()
            wo.txtSummary.Select()
        Else
            Dim frm As New frmSecurityDialog
            frm.ShowDialog()
        End If
    End Sub

#End Region

End Class
