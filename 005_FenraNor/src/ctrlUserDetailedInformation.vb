' Shows one user's work-order history and notes inside a user tab. Choosing job-history mode
' starts a background thread that builds search criteria from the filter controls and the parent
' user's type, calls the remote folder search, and then marshals back to the UI thread to fill the
' list. Totals for the selected rows, or for all rows, are computed after a short delay and
' written to labels on the main form's job history panel. UserHistoryRetrieved caches a finished
' load, so a repeat request only reveals that panel; DisableItems clears the cache before any
' refresh or filter change reloads. Notes are edited through a modal dialog, and each change marks
' the active tab's ctrlUser as unsaved.
Imports System.Threading
Imports FenraNor.DataTrack
Imports FenraNor.DataTrack.Forms
Imports FenraNor.DataTrack.Settings

Public Class ctrlUserDetailedInformation
    Inherits System.Windows.Forms.UserControl
#Region " Private Variables and Properties "
    ''' <summary>
    ''' Parameterless delegate used for every no-argument UI-thread callback here:
    ''' ShowJobDetailsPanel, RenderDetails and xRenderTotals.
    ''' </summary>
    Public Delegate Sub del_ShowJobDetailsPanel()
    ''' <summary>
    ''' Carries the raw search result array from the worker thread into RenderWorkOrders on the UI
    ''' thread.
    ''' </summary>
    Private Delegate Sub del_RenderWorkOrders(ByVal objCollection() As Object)
    Private xUserName As String
    Private xUserInformationMode
    ''' <summary>
    ''' Stays False until RenderWorkOrders finishes; DisableItems resets it so the next
    ''' GetJobHistory fetches again.
    ''' </summary>
    Private xUserHistoryRetrieved As Boolean = False
    ''' <summary>
    ''' Must hold a ctrlUser before a history load, because xGetJobHistory casts it to read
    ''' CurrentUser.User_Type.
    ''' </summary>
    Private xControlParent As Control
#End Region

#Region " Constructor - Destructor "

    Public Sub New()
        MyBase.New()

        'Required by the Windows Form Designer
        InitializeComponent()
        ' Gives lstWoDate a selection at once; Load later replaces it with the saved filter type
        ' when the main form exists.
        lstWoDate.SelectedIndex = 0
    End Sub

#End Region

#Region " Public Properties "
    Public Property ControlParent() As Control
        Get
            ControlParent = xControlParent
        End Get

        Set(ByVal value As Control)
            xControlParent = value
        End Set
    End Property

    ''' <summary>
    ''' Either starts a load or, when history is already retrieved, queues ShowJobDetailsPanel. A
    ''' non-null GetJobHistoryThread means a load is in flight, so a second call made during loading
    ''' does nothing; RenderWorkOrders clears the field when it finishes.
    ''' </summary>
    Public Sub GetJobHistory()
        If UserHistoryRetrieved = False Then

            'First clear the listview
            If GetJobHistoryThread Is Nothing Then
                ' The clearing and disabling run on the UI thread before the worker starts;
                ' pnlHide and the animated progress cover the list until RenderWorkOrders hides
                ' them.
                Me.lstWorkOrders.Items.Clear()
                Me.btnWorkOrderOpen.Enabled = False
                Me.btnWorkOrderProperties.Enabled = False
                Me.btnRefresh.Enabled = False
                Me.pnlHide.Visible = True
                Me.ctrlProgress.Animated = True
                GetJobHistoryThread = New Thread(AddressOf xGetJobHistory)
                GetJobHistoryThread.Start()
            End If
        Else
            BeginInvoke(New del_ShowJobDetailsPanel(AddressOf ShowJobDetailsPanel))
        End If
    End Sub
    Public GetJobHistoryThread As Thread
    Private Sub xGetJobHistory()
        Dim tmpSearch As New DataTrack.Components.Search
        ' The combo index is cast straight to TheDateSearchType, so the order of lstWoDate's items
        ' must match the enum's order.
        tmpSearch.Search_DateSearchType = CType(Me.lstWoDate.SelectedIndex, TheDateSearchType)
        tmpSearch.Search_DoDateSearch = CBool(Me.chkFilter.Checked)
        tmpSearch.Search_DateSearch = 4
        tmpSearch.Search_Date = Me.txtWoDates.Text
        ' The criteria prefix depends on the parent user's type. For example, UserName "abc" with
        ' type 0 gives "Requester:abc". Type 1 uses "User:" and type 2 uses "Technician:"; any
        ' other type leaves Search_Criteria unassigned here.
        Select Case CType(ControlParent, ctrlUser).CurrentUser.User_Type
            Case 1 'Technician
                tmpSearch.Search_Criteria = "User:" & Me.UserName
            Case 0 'Requester
                tmpSearch.Search_Criteria = "Requester:" & Me.UserName
            Case 2 'Admin
                tmpSearch.Search_Criteria = "Technician:" & Me.UserName
        End Select
        Dim objResult As Object() = Nothing
        ' A failing remote call is swallowed and leaves objResult as Nothing, so RenderWorkOrders
        ' still runs and re-enables the controls around an empty list.
        Try
            objResult = RemoteAccess.Service.Folders_Search(tmpSearch, 0)
        Catch ex As Exception
        End Try
        ' Invoke blocks the worker until each call has run on the UI thread, so the list is filled
        ' before RenderDetails starts the totals pass. Only an InvalidOperationException raised
        ' while the control has no handle or is being disposed is ignored; any other exception
        ' propagates.
        Try
            Me.Invoke(New del_RenderWorkOrders(AddressOf RenderWorkOrders), New Object() {objResult})
            Me.Invoke(New del_ShowJobDetailsPanel(AddressOf RenderDetails))
        Catch ex As InvalidOperationException When Not IsHandleCreated OrElse IsDisposed OrElse Disposing
            ' The tab was closed before the search ended.
        End Try
    End Sub

    ''' <summary>
    ''' Each element is itself an object array for one row. Index 1 becomes the item text; indexes
    ''' 2–8, 10 and 11 become subitems 1–9; index 12 becomes subitem 10 as currency; index 9 picks
    ''' the icon. xRenderTotals reads subitem 7 (index 8) as hours and subitem 10 as charge, so this
    ''' column order must stay in step with it.
    ''' </summary>
    Public Sub RenderWorkOrders(ByVal objCollection() As Object)
        If Not objCollection Is Nothing Then
            Try
                For Each oResult As Object() In objCollection
                    ' A row that fails to convert is skipped without stopping the remaining rows.
                    Try
                        If Not oResult Is Nothing Then
                            Dim lstItem As New ListViewItem
                            lstItem.Text = oResult(1)
                            ' The String tag is what xRenderTotals tests before it counts an item.
                            lstItem.Tag = "Work Order"
                            lstItem.SubItems.Add(FormatDataBaseText(oResult(2), False))
                            lstItem.SubItems.Add(FormatDataBaseText(oResult(3), False))
                            lstItem.SubItems.Add(FormatDataBaseText(oResult(4), False))
                            lstItem.SubItems.Add(FormatDataBaseText(oResult(5), False))
                            lstItem.SubItems.Add(FormatDataBaseText(oResult(6), False))
                            lstItem.SubItems.Add(FormatDataBaseText(oResult(7), False))
                            lstItem.SubItems.Add(FormatDataBaseText(oResult(8), False))
                            lstItem.SubItems.Add(FormatDataBaseText(oResult(10), False))
                            lstItem.SubItems.Add(FormatDataBaseText(oResult(11), False))
                            lstItem.SubItems.Add(Format(FormatDataBaseText(oResult(12), True), "currency"))
                            ' The image index is the value at row index 9 plus one, so a 0 there
                            ' shows image 1 of frmMain.lstImages16, which Load assigns.
                            lstItem.ImageIndex = 1 + oResult(9)
                            Me.lstWorkOrders.Items.Add(lstItem)
                        End If
                    Catch ex As Exception
                    End Try
                Next
            Catch ex As Exception
            End Try
            ' The list is refreshed only when a result came back.
            RefreshListView(Me.lstWorkOrders)
        End If
        ' The resets below run even when objCollection is Nothing, so the control does not stay
        ' locked after a failed search.
        Me.chkFilter.Enabled = True
        Me.pnlFilter.Enabled = chkFilter.Checked

        Me.btnRefresh.Enabled = True
        ' Clearing the thread field lets a later GetJobHistory start a new load, and setting
        ' UserHistoryRetrieved makes later calls only show the panel.
        Me.GetJobHistoryThread = Nothing
        UserHistoryRetrieved = True
        Me.pnlHide.Visible = False
        Me.ctrlProgress.Animated = False
        Application.DoEvents()
        ' BeginInvoke queues the panel reveal to run after the current message has been handled.
        Me.BeginInvoke(New del_ShowJobDetailsPanel(AddressOf ShowJobDetailsPanel))
    End Sub
    ''' <summary>
    ''' Reveals the totals panel on the main form; switching the mode to Notes hides it again.
    ''' </summary>
    Public Sub ShowJobDetailsPanel()
        modForms.frmMain.pnlFenraNor.pnlJobHistoryDetails.Visible = True
    End Sub
    Public GetRenderDetailsThread As Thread
    ''' <summary>
    ''' Starts a delayed totals pass. If an earlier pass is still pending, it is aborted and the
    ''' method recurses once with the field cleared, so only the latest request goes on to
    ''' xRenderTotals. The field is not cleared when a pass ends, so later calls go through the
    ''' abort branch.
    ''' </summary>
    Public Sub RenderDetails()
        If GetRenderDetailsThread Is Nothing Then
            GetRenderDetailsThread = New Thread(AddressOf xRenderDetails)
            GetRenderDetailsThread.Priority = ThreadPriority.Lowest
            GetRenderDetailsThread.Start()
        Else
            GetRenderDetailsThread.Abort()
            GetRenderDetailsThread = Nothing
            RenderDetails()
        End If
    End Sub
    Private Sub xRenderDetails()
        Try
            ' The 250 ms wait lets a burst of selection changes abort earlier passes before any
            ' totals are computed; only the pass that survives the wait does the work.
            Thread.Sleep(250)
            ' Invoke runs the totals on the UI thread, because they read the list and write
            ' main-form labels. An abort or disposal during the wait or the call is swallowed.
            Me.Invoke(New del_ShowJobDetailsPanel(AddressOf xRenderTotals))
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sums the charge (subitem 10) and hours (subitem 7) over the selected items, or over all
    ''' items when none are selected. Example: two selected rows whose charges convert to 10 and 5
    ''' and whose hours convert to 1.5 and 2 give a currency 15, "3.5 Hr(s)" and "2 Selected Work
    ''' Order(s)".
    ''' </summary>
    Private Sub xRenderTotals()
        Try
            Dim sTitle, sDetail As String
            Dim dCharge As Double
            Dim iCount As Integer
            Dim dHours As Double
            Select Case lstWorkOrders.SelectedItems.Count
                Case Is > 0 'Selection has been made
                    For Each lstItem As ListViewItem In lstWorkOrders.SelectedItems
                        Try
                            If TypeOf (lstItem.Tag) Is String Then
                                ' Charge is added before hours. A row whose charge text fails CDbl
                                ' is skipped entirely. A row whose hours text fails keeps its
                                ' charge but adds no hours and is not counted.
                                dCharge += CDbl(lstItem.SubItems(10).Text)
                                dHours += CDbl(lstItem.SubItems(7).Text)
                                iCount += 1
                            End If
                        Catch ex As Exception

                        End Try
                    Next
                    sTitle = "Selection Details"
                    sDetail = " Selected Work Order(s)"
                ' With an empty list this branch yields zero charge, "0 Hr(s)" and "0 Work
                ' Order(s)".
                Case 0 'No selection has been made
                    For Each lstItem As ListViewItem In lstWorkOrders.Items
                        Try
                            If TypeOf (lstItem.Tag) Is String Then
                                dCharge += CDbl(lstItem.SubItems(10).Text)
                                dHours += CDbl(lstItem.SubItems(7).Text)
                                iCount += 1
                            End If
                        Catch ex As Exception

                        End Try
                    Next
                    sTitle = "Details for Current View"
                    sDetail = " Work Order(s)"
            End Select
            ' The results go to labels on frmMain's panel, not to controls in this user control.
            modForms.frmMain.pnlFenraNor.lblJobHistoryCharge.Text = Format(dCharge, "currency")
            modForms.frmMain.pnlFenraNor.lblJobHistoryHours.Text = CStr(dHours) & " Hr(s)"
            modForms.frmMain.pnlFenraNor.lblJobHistoryDetails.Text = CStr(iCount) & sDetail
            modForms.frmMain.pnlFenraNor.ctrlJobHistoryDetails.Title = sTitle
        Catch ex As Exception
        End Try
        Application.DoEvents()
    End Sub
    Public Property UserHistoryRetrieved() As Boolean
        Get
            Return xUserHistoryRetrieved
        End Get

        Set(ByVal Value As Boolean)
            xUserHistoryRetrieved = Value
        End Set
    End Property
    Public Property UserInformationMode() As TheUserInformationMode
        Get
            ' xUserInformationMode is declared without a type, so the getter converts it back to
            ' the enum.
            UserInformationMode = CType(xUserInformationMode, TheUserInformationMode)
        End Get
        Set(ByVal Value As TheUserInformationMode)
            ' The mode is stored first, and the panels change only once the main form exists.
            ' JobHistory brings the list forward and, outside the designer, loads the history or
            ' just reveals the panel. Notes brings the notes forward and hides the totals panel.
            xUserInformationMode = Value
            If Not modForms.frmMain Is Nothing Then
                Select Case Value
                    Case TheUserInformationMode.JobHistory
                        pnlWorkOrders.BringToFront()
                        ' This check comes after BringToFront, so the designer still shows the
                        ' list panel but never starts a remote search.
                        If Me.DesignMode = True Then Exit Property
                        GetJobHistory()
                    Case TheUserInformationMode.Notes
                        pnlNotes.BringToFront()
                        modForms.frmMain.pnlFenraNor.pnlJobHistoryDetails.Visible = False
                End Select
            End If
        End Set
    End Property

    Public Property UserName() As String
        Get
            UserName = xUserName
        End Get

        Set(ByVal Value As String)
            xUserName = Value
        End Set
    End Property

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Shows the note dialog modally. On OK, the returned note is appended and the ctrlUser in the
    ''' active tab is flagged unsaved. The dialog is disposed whatever the result.
    ''' </summary>
    Public Sub Note_Add()
        Cursor.Current = Cursors.WaitCursor

        Dim frmNoteAddEdit1 As New frmNoteAddEdit
        frmNoteAddEdit1.lblheader.Text = "Create a New Note for " & Me.UserName
        frmNoteAddEdit1.Text = "Create a New Note for " & Me.UserName
        Dim tmpUser As ctrlUser
        Dim OK As Windows.Forms.DialogResult = frmNoteAddEdit1.ShowDialog()
        If OK = Windows.Forms.DialogResult.OK Then
            Me.lstNotes.Items.Add(frmNoteAddEdit1.ReturnNote)
            ' Only the first control of the selected tab is checked; if it is not a ctrlUser,
            ' nothing is flagged.
            If TypeOf (modForms.frmMain.tbMain.SelectedTab.Controls(0)) Is ctrlUser Then
                tmpUser = modForms.frmMain.tbMain.SelectedTab.Controls(0)
                tmpUser.CurrentChangesSaved = False
            End If
        End If
        frmNoteAddEdit1.Dispose()
        Me.lstNotes.Refresh()
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub Note_Edit()
        Cursor.Current = Cursors.WaitCursor


        ' Editing needs exactly one selected note, and the dialog is seeded with that note's text.
        If Me.lstNotes.SelectedItems.Count = 1 Then
            Dim frmNoteAddEdit1 As New frmNoteAddEdit
            With frmNoteAddEdit1
                frmNoteAddEdit1.lblheader.Text = "Edit Note for " & Me.UserName
                frmNoteAddEdit1.Text = "Edit Note for " & Me.UserName
                .ReturnNote = Me.lstNotes.SelectedItem.ToString()
                Dim OK As Windows.Forms.DialogResult = frmNoteAddEdit1.ShowDialog()
                If OK = Windows.Forms.DialogResult.OK Then
                    ' Removing and then inserting at the same index keeps the edited note in its
                    ' position in the list.
                    Dim lItem As Integer = Me.lstNotes.SelectedIndices(0)
                    Me.lstNotes.Items.RemoveAt(lItem)
                    Me.lstNotes.Items.Insert(lItem, frmNoteAddEdit1.ReturnNote)
                    Me.lstNotes.SelectedItem = .ReturnNote
                    If TypeOf (modForms.frmMain.tbMain.SelectedTab.Controls(0)) Is ctrlUser Then
                        Dim tmpUser As ctrlUser = modForms.frmMain.tbMain.SelectedTab.Controls(0)
                        tmpUser.CurrentChangesSaved = False
                    End If
                End If
            End With
        End If
        Me.lstNotes.Refresh()
        Cursor.Current = Cursors.Default

    End Sub
    Public Sub Note_Remove()
        Cursor.Current = Cursors.WaitCursor

        ' Removal needs exactly one selected note and a Yes answer to the confirmation before
        ' anything changes or is flagged unsaved.
        If Me.lstNotes.SelectedItems.Count = 1 Then
            Select Case MessageBox.Show("Are you sure you'd like to remove the selected note?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Case Windows.Forms.DialogResult.Yes
                    Me.lstNotes.Items.Remove(Me.lstNotes.SelectedItem)
                    If TypeOf (modForms.frmMain.tbMain.SelectedTab.Controls(0)) Is ctrlUser Then
                        Dim tmpUser As ctrlUser = modForms.frmMain.tbMain.SelectedTab.Controls(0)
                        tmpUser.CurrentChangesSaved = False
                    End If
            End Select
        End If
        Me.lstNotes.Refresh()
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Empties the list, disables the work-order and filter controls, and clears
    ''' UserHistoryRetrieved so the next GetJobHistory fetches again. GetJobHistoryThread is left
    ''' alone, so a load already running still finishes and re-enables the controls.
    ''' </summary>
    Public Sub DisableItems()
        lstWorkOrders.Items.Clear()
        Me.btnWorkOrderOpen.Enabled = False
        Me.btnWorkOrderProperties.Enabled = False
        Me.btnRefresh.Enabled = False
        Me.chkFilter.Enabled = False
        Me.pnlFilter.Enabled = False
        UserHistoryRetrieved = False

        Application.DoEvents()

    End Sub


#End Region
#Region " Form Events "
    ''' <summary>
    ''' Edit and Remove are enabled only with exactly one note selected, which matches the checks in
    ''' Note_Edit and Note_Remove.
    ''' </summary>
    Private Sub lstNotes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstNotes.SelectedIndexChanged
        If Me.lstNotes.SelectedItems.Count = 1 Then
            Me.btnNoteEdit.Enabled = True
            Me.btnNoteRemove.Enabled = True
        Else
            Me.btnNoteEdit.Enabled = False
            Me.btnNoteRemove.Enabled = False
        End If
    End Sub

    Private Sub btnNoteAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoteAdd.Click
        Me.Note_Add()
    End Sub

    Private Sub btnNoteEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoteEdit.Click
        Note_Edit()
    End Sub

    Private Sub btnNoteRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoteRemove.Click
        Note_Remove()
    End Sub

    Private Sub btnWorkOrderOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWorkOrderOpen.Click
        ' The Enabled check keeps the click from acting while a load has disabled the button or
        ' when nothing is selected.
        If Me.btnWorkOrderOpen.Enabled = True Then
            If Me.lstWorkOrders.SelectedItems.Count > 0 Then
                modForms.frmMain.Open_WorkOrderItem(Me.lstWorkOrders)
            End If
        End If
    End Sub

    ''' <summary>
    ''' DisableItems runs first to reset the retrieved flag; otherwise GetJobHistory would only
    ''' reveal the panel.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If Me.btnRefresh.Enabled = True Then
            DisableItems()
            GetJobHistory()
        End If
    End Sub

    Private Sub btnWorkOrderProperties_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWorkOrderProperties.Click
        If Me.btnWorkOrderProperties.Enabled = True Then
            If Me.lstWorkOrders.SelectedItems.Count > 0 Then
                Cursor.Current = Cursors.WaitCursor
                modForms.frmMain.ViewProperties(Me.lstWorkOrders)
                Cursor.Current = Cursors.Default
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the columns, the image list and the saved filter settings. Setting the filter
    ''' controls raises their change handlers, which reload only when their guards hold: the filter
    ''' is enabled and the control is in job-history mode.
    ''' </summary>
    Private Sub ctrlUserDetailedInformation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.DesignMode = True Then Exit Sub
        If Not modForms.frmMain Is Nothing Then
            DataTrack.Forms.modForms.frmMain.RenderColumns(TheFolderType.UserWorkOrders, lstWorkOrders)
            lstWorkOrders.SmallImageList = modForms.frmMain.lstImages16
            chkFilter.Checked = ModSettings.EnableUserDateFilter
            txtWoDates.Text = ModSettings.UserDateFilter
            lstWoDate.SelectedIndex = ModSettings.UserDateFilterType
        End If
    End Sub

    ''' <summary>
    ''' Button state follows the selection, and every selection change restarts the delayed totals
    ''' pass, so the totals switch between the selection and the whole view.
    ''' </summary>
    Private Sub lstWorkOrders_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstWorkOrders.SelectedIndexChanged

        Select Case Me.lstWorkOrders.SelectedItems.Count
            Case 0
                Me.btnWorkOrderProperties.Enabled = False
                Me.btnWorkOrderOpen.Enabled = False
            Case Else
                Me.btnWorkOrderProperties.Enabled = True
                Me.btnWorkOrderOpen.Enabled = True
        End Select
        RenderDetails()

    End Sub

    Private Sub lstWorkOrders_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstWorkOrders.DoubleClick
        If Me.btnWorkOrderOpen.Enabled = True Then
            If Me.lstWorkOrders.SelectedItems.Count > 0 Then
                modForms.frmMain.Open_WorkOrderItem(Me.lstWorkOrders)
            End If
        End If
    End Sub
    Private Sub lstNotes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstNotes.DoubleClick
        Note_Edit()
    End Sub

    Private Sub chkShowAdvanced_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowAdvanced.CheckedChanged
        lstNotes.EnableSubText = chkShowAdvanced.Checked
    End Sub

    ''' <summary>
    ''' Pre-fills the date dialog from the current filter text and writes the chosen range back. Any
    ''' casing of "Today" sets Date1 to now. "yesterday" sets it one day back. Text containing "to",
    ''' "TO" or "To" is split into Date1 and Date2. A single parseable date sets Date1 alone.
    ''' </summary>
    Private Sub btnDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDates.Click
        If Me.btnDates.Enabled = True Then
            'Render the search date screen
            Dim frmSearchDate1 As New frmSearchDate


            ' The casings of "Today" are tested one by one, because IndexOf is case-sensitive
            ' here.
            If Me.txtWoDates.Text.IndexOf("Today") > -1 Then
                frmSearchDate1.Date1 = Now
            ElseIf Me.txtWoDates.Text.IndexOf("today") > -1 Then
                frmSearchDate1.Date1 = Now
            ElseIf Me.txtWoDates.Text.IndexOf("TODAY") > -1 Then
                frmSearchDate1.Date1 = Now
            Else
                If IsInString(Me.txtWoDates.Text, "yesterday") = True Then
                    frmSearchDate1.Date1 = Now.Subtract(New TimeSpan(1, 0, 0, 0, 0))
                    frmSearchDate1.chkDate1.Checked = True
                ElseIf Me.txtWoDates.Text.IndexOf("to") > -1 Then
                    Dim sDate() As String
                    ' Every "to" is replaced with ";", so "A to B" splits into "A " and " B". Text
                    ' with no second part throws on sDate(1) after Date1 is set and chkDate1
                    ' checked, and the Try swallows it.
                    Dim sDateTextNew As String = Me.txtWoDates.Text.Replace("to", ";")
                    sDate = sDateTextNew.Split(New Char() {CChar(";")})
                    If Not sDate Is Nothing Then
                        Try
                            frmSearchDate1.Date1 = sDate(0)
                            frmSearchDate1.chkDate1.Checked = True
                            frmSearchDate1.Date2 = sDate(1)
                            frmSearchDate1.chkDate2.Checked = True
                        Catch ex As Exception
                        End Try
                    End If
                ElseIf Me.txtWoDates.Text.IndexOf("TO") > -1 Then
                    Dim sDate() As String
                    Dim sDateTextNew As String = Me.txtWoDates.Text.Replace("TO", ";")
                    sDate = sDateTextNew.Split(New Char() {CChar(";")})
                    If Not sDate Is Nothing Then
                        Try
                            frmSearchDate1.Date1 = sDate(0)
                            frmSearchDate1.Date2 = sDate(1)
                        Catch ex As Exception
                        End Try
                    End If
                ElseIf Me.txtWoDates.Text.IndexOf("To") > -1 Then
                    Dim sDate() As String
                    Dim sDateTextNew As String = Me.txtWoDates.Text.Replace("To", ";")
                    sDate = sDateTextNew.Split(New Char() {CChar(";")})
                    If Not sDate Is Nothing Then
                        Try
                            frmSearchDate1.Date1 = sDate(0)
                            frmSearchDate1.Date2 = sDate(1)
                        Catch ex As Exception
                        End Try
                    End If
                ElseIf IsDate(Me.txtWoDates.Text) Then
                    frmSearchDate1.Date1 = CStr(Me.txtWoDates.Text)
                End If
            End If
            Dim OK As Windows.Forms.DialogResult = frmSearchDate1.ShowDialog()
            If OK = Windows.Forms.DialogResult.OK Then
                Dim sDateTo As String = frmSearchDate1.Date1
                Dim sDateF As String = frmSearchDate1.Date2
                ' Two dates give "A to B" in short-date form. A single date equal to today or
                ' yesterday becomes the word "Today" or "Yesterday"; any other single date becomes
                ' its short date; no date clears the text. Setting Text raises
                ' txtWoDates_TextChanged, which saves the filter and reloads when its guard holds.
                If sDateTo <> Nothing And sDateF <> Nothing Then
                    Me.txtWoDates.Text = FormatDateTime(CDate(frmSearchDate1.Date1), DateFormat.ShortDate) & " to " & FormatDateTime(CDate(frmSearchDate1.Date2), DateFormat.ShortDate)
                ElseIf sDateTo <> Nothing Then
                    If FormatDateTime(CDate(sDateTo), DateFormat.ShortDate) = FormatDateTime(Now, DateFormat.ShortDate) Then
                        Me.txtWoDates.Text = "Today"
                    ElseIf FormatDateTime(CDate(sDateTo), DateFormat.ShortDate) = FormatDateTime(Now.Subtract(New TimeSpan(1, 0, 0, 0, 0)), DateFormat.ShortDate) Then
                        Me.txtWoDates.Text = "Yesterday"
                    Else
                        Me.txtWoDates.Text = FormatDateTime(CDate(frmSearchDate1.Date1), DateFormat.ShortDate)
                    End If

                ElseIf sDateF <> Nothing Then
                    If FormatDateTime(CDate(sDateF), DateFormat.ShortDate) = FormatDateTime(Now, DateFormat.ShortDate) Then
                        Me.txtWoDates.Text = "Today"
                    ElseIf FormatDateTime(CDate(sDateF), DateFormat.ShortDate) = FormatDateTime(Now.Subtract(New TimeSpan(1, 0, 0, 0, 0)), DateFormat.ShortDate) Then
                        Me.txtWoDates.Text = "Yesterday"
                    Else
                        Me.txtWoDates.Text = FormatDateTime(CDate(frmSearchDate1.Date2), DateFormat.ShortDate)
                    End If
                Else
                    Me.txtWoDates.Text = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The toggle is ignored while chkFilter is disabled, as DisableItems leaves it during a load,
    ''' or in Notes mode; otherwise it saves the setting and reloads.
    ''' </summary>
    Private Sub chkFilter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFilter.CheckedChanged
        If Me.chkFilter.Enabled = True And UserInformationMode = TheUserInformationMode.JobHistory Then
            Me.pnlFilter.Enabled = Me.chkFilter.Checked
            ModSettings.EnableUserDateFilter = Me.chkFilter.Checked
            DisableItems()
            GetJobHistory()
        End If
    End Sub

    ''' <summary>
    ''' The guard uses pnlFilter.Enabled, so a change made while the filter is off or a load is
    ''' running is neither saved nor reloaded.
    ''' </summary>
    Private Sub lstWoDate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstWoDate.SelectedIndexChanged
        If Me.pnlFilter.Enabled = True And UserInformationMode = TheUserInformationMode.JobHistory Then
            ModSettings.UserDateFilterType = Me.lstWoDate.SelectedIndex
            DisableItems()
            GetJobHistory()
        End If
    End Sub

    ''' <summary>
    ''' The first qualifying edit saves the text and reloads. DisableItems then disables pnlFilter,
    ''' so further edits are ignored until RenderWorkOrders re-enables it.
    ''' </summary>
    Private Sub txtWoDates_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWoDates.TextChanged
        If Me.pnlFilter.Enabled = True And UserInformationMode = TheUserInformationMode.JobHistory Then
            ModSettings.UserDateFilter = Me.txtWoDates.Text
            DisableItems()
            GetJobHistory()
        End If
    End Sub
#End Region
End Class
