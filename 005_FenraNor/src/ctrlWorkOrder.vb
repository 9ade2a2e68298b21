' Hosts one work order inside a tab of the main window, used both for entering a new order (Add
' mode) and for viewing and changing an existing one (Edit mode). For an existing order,
' GetWorkOrder fetches it on a worker thread and marshals back to the UI thread to RenderWorkOrder
' or RenderError. Add and Edit copy the fields the current user may change into CurrentWorkOrder
' and send it to the remote service. The CurrentIsLoading and CurrentChangesSaved flags decide
' when field edits count as unsaved changes and when the OK button and the main window's Save
' menus are enabled. The control also writes into panels, menus and the list view that belong to
' modForms.frmMain.
Option Explicit On

Imports FenraNor.ColorScheme
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Forms
Imports FenraNor.DataTrack.Management.CurrentSession
Imports FenraNor.DataTrack.Management.RecentItems
Imports FenraNor.DataTrack.RemoteAccess.Service
Imports FenraNor.DataTrack.Settings

Public Class ctrlWorkOrder
    Inherits System.Windows.Forms.UserControl

#Region " Declarations / Enumerations "

    Dim xCurrentMode As TheCurrentMode
    Dim xCurrentTabPage As System.Windows.Forms.TabPage
    Dim xCurrentWorkOrderID As Integer
    Dim xCurrentWorkOrder As WorkOrder
    Dim xCurrentUser As User
    ''' <summary>
    ''' Starts True, so a freshly built control reports nothing unsaved until a user edit is
    ''' accepted by the CurrentChangesSaved setter.
    ''' </summary>
    Dim xCurrentCurrentChangesSaved As Boolean = True
    ''' <summary>
    ''' Starts True and stays True until RenderWorkOrder finishes or Add succeeds. Until then the
    ''' CurrentChangesSaved setter ignores every write, including the ones made by the TextChanged
    ''' handlers when controls are filled in code.
    ''' </summary>
    Dim xCurrentIsLoading As Boolean = True

#End Region

#Region " Constructors / Destructors "

    ''' <summary>
    ''' Builds the control for a new order in Add mode. It starts with an empty WorkOrder and an ID
    ''' of 0, uses the session's current user, and picks a starting directory from the folder the
    ''' main window is showing.
    ''' </summary>
    Public Sub New(ByVal TabPage As System.Windows.Forms.TabPage)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Double buffering, together with painting everything in WM_PAINT and user painting,
        ' reduces flicker when PaintForm recolours panels on every Paint event.
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.PaintForm()

        ' Gives the embedded information control a reference back to this control before any field
        ' is filled.
        Me.ctrlWorkOrderInformation.WorkOrderParent = Me

        Me.CurrentTabPage = TabPage
        Me.CurrentTabPage.ImageIndex = 26

        Me.CurrentWorkOrder = New WorkOrder
        Me.CurrentWorkOrderID = 0
        Me.CurrentMode = TheCurrentMode.Add
        Me.CurrentUser = modCurrentSession.CurrentUser()

        ' The inbox, outbox, archives and recycle bin folder types all start the new order in
        ' "\Work Orders". Any other folder type uses the main window's current directory.
        ' CurrentIsLoading is still True here, so the TextChanged event this raises cannot mark
        ' the order unsaved.
        Select Case modForms.frmMain.CurrentFolderType
            Case TheFolderType.UserInbox
                Me.txtDirectory.Text = "\Work Orders"

            Case TheFolderType.UserOutbox
                Me.txtDirectory.Text = "\Work Orders"

            Case TheFolderType.UserArchives
                Me.txtDirectory.Text = "\Work Orders"

            Case TheFolderType.UserRecycleBin
                Me.txtDirectory.Text = "\Work Orders"

            Case Else
                Me.txtDirectory.Text = modForms.frmMain.CurrentDirectory

        End Select

        Me.pnlStat.Visible = False
        ' The message loop is pumped only when frmMain.IsOperating returns False.
        If Not modForms.frmMain.IsOperating() Then
            Application.DoEvents()
        End If

    End Sub

    ''' <summary>
    ''' Builds the control for an existing order in Edit mode using the session user.
    ''' CurrentWorkOrder stays Nothing until GetWorkOrder fills it, and RenderWorkOrder does nothing
    ''' while it is Nothing. This constructor does not set the directory or hide pnlStat.
    ''' </summary>
    Public Sub New(ByVal TabPage As System.Windows.Forms.TabPage, ByVal WorkOrderID As Integer)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.PaintForm()
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.ctrlWorkOrderInformation.WorkOrderParent = Me

        Me.CurrentMode = TheCurrentMode.Edit
        Me.CurrentTabPage = TabPage
        Me.CurrentTabPage.ImageIndex = 26
        Me.CurrentUser = modCurrentSession.CurrentUser()
        Me.CurrentWorkOrderID = WorkOrderID
        If Not modForms.frmMain.IsOperating() Then
            Application.DoEvents()
        End If

    End Sub

    ''' <summary>
    ''' Same as the Edit-mode constructor above, except that the caller supplies the user whose
    ''' restrictions and identity are used for retrieval and saving.
    ''' </summary>
    Public Sub New(ByVal TabPage As System.Windows.Forms.TabPage, ByVal WorkOrderID As Integer, ByVal User As User)
        MyBase.New()

        InitializeComponent()
        Me.PaintForm()
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

        Me.ctrlWorkOrderInformation.WorkOrderParent = Me

        Me.CurrentMode = TheCurrentMode.Edit
        Me.CurrentTabPage = TabPage
        Me.CurrentTabPage.ImageIndex = 26
        Me.CurrentUser = User
        Me.CurrentWorkOrderID = WorkOrderID
        If Not modForms.frmMain.IsOperating() Then
            Application.DoEvents()
        End If

    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Setting the mode also sets the OK button caption: "&amp;Add" for Add and "&amp;Save" for
    ''' Edit. Any other value leaves the caption as it was.
    ''' </summary>
    Public Property CurrentMode() As TheCurrentMode
        Get
            Return Me.xCurrentMode
        End Get
        Set(ByVal Value As TheCurrentMode)
            Me.xCurrentMode = Value
            Select Case Value
                Case TheCurrentMode.Add
                    Me.btnOK.Text = "&Add"
                Case TheCurrentMode.Edit
                    Me.btnOK.Text = "&Save"
            End Select
        End Set
    End Property

    Public Property CurrentChangesSaved() As Boolean
        Get
            Return Me.xCurrentCurrentChangesSaved
        End Get
        Set(ByVal Value As Boolean)
            ' Writes are dropped while CurrentIsLoading is True. This stops the TextChanged and
            ' SelectedIndexChanged events raised by programmatic filling from marking the order as
            ' changed. RenderWorkOrder and a successful Add clear the flag, so a control created
            ' for a new order keeps the initial value of True until it is added.
            If Not Me.CurrentIsLoading Then
                Me.xCurrentCurrentChangesSaved = Value
                ' Buttons and menus are changed only in Edit mode, and only when the summary is
                ' non-blank and both a priority and a status are selected. In every case the flag
                ' is set to False for Save As.
                If (Me.txtSummary.Text.Trim.Length > 0 And Me.lstPriority.SelectedIndex > -1 And Me.lstStatus.SelectedIndex > -1) AndAlso Me.CurrentMode = TheCurrentMode.Edit Then
                    Select Case Value
                        Case True
                            modForms.frmMain.mnuSave.Enabled = False
                            modForms.frmMain.mnuSaveAs.Enabled = False
                            Me.btnOK.Enabled = False
                        Case False
                            Me.btnOK.Enabled = True
                            modForms.frmMain.mnuSave.Enabled = True
                            modForms.frmMain.mnuSaveAs.Enabled = False

                    End Select
                End If
            End If
        End Set
    End Property

    Public Property CurrentWorkOrder() As WorkOrder
        Get
            Return Me.xCurrentWorkOrder
        End Get
        Set(ByVal Value As WorkOrder)
            Me.xCurrentWorkOrder = Value
        End Set
    End Property

    Public Property CurrentWorkOrderID() As Integer
        Get
            Return Me.xCurrentWorkOrderID
        End Get
        Set(ByVal Value As Integer)
            Me.xCurrentWorkOrderID = Value
        End Set
    End Property

    Public Property CurrentTabPage() As System.Windows.Forms.TabPage
        Get
            Return Me.xCurrentTabPage
        End Get
        Set(ByVal Value As System.Windows.Forms.TabPage)
            Me.xCurrentTabPage = Value
        End Set
    End Property

    Public Property CurrentUser() As User
        Get
            Return Me.xCurrentUser
        End Get
        Set(ByVal Value As User)
            Me.xCurrentUser = Value
        End Set
    End Property

    ''' <summary>
    ''' Cleared by RenderWorkOrder and by a successful Add. No code here sets it back to True.
    ''' </summary>
    Public Property CurrentIsLoading() As Boolean
        Get
            Return Me.xCurrentIsLoading
        End Get
        Set(ByVal Value As Boolean)
            Me.xCurrentIsLoading = Value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Fills every field from CurrentWorkOrder on the UI thread, and is called through Invoke from
    ''' xGetWorkOrder. CurrentIsLoading is still True while the controls are written, so their
    ''' change events cannot mark the order as unsaved. Only at the end is loading cleared and the
    ''' order marked saved.
    ''' </summary>
    Public Sub RenderWorkOrder()
        If Not Me.CurrentWorkOrder Is Nothing Then
            With Me.CurrentWorkOrder
                Me.txtSummary.Text = .WoSummary
                Me.lstStatus.SelectedIndex = .WoStatus
                Me.txtDate.Text = .WoDateAssigned
                Me.txtProblemDescription.Text = DecodeString(.WoProblemDescription)
                Me.ctrlWorkOrderInformation.txtDate2.Text = .WoDateCompleted
                Me.ctrlWorkOrderInformation.txtHours.Text = .WoHours
                ' The stored charge is passed through FormatDataBaseText and then formatted as
                ' currency using the current culture's currency format.
                Me.ctrlWorkOrderInformation.txtCharge.Text = Format$(FormatDataBaseText(.WoCharge, False), "currency")
                Me.ctrlWorkOrderInformation.txtResolutionDescription.Text = DecodeString(.WoProblemResolution)
                Me.pnlJobInformation.Enabled = True
                Me.ctrlWorkOrderInformation.Enabled = True
                Me.lstPriority.SelectedIndex = .WoPriority

                Me.txtDirectory.Text = .WoPath

                ' The shared details panel in the main window is written only when its Tag points
                ' at this control. A tab loading in the background therefore cannot overwrite the
                ' panel while another tab owns it.
                If Not modForms.frmMain.pnlFenraNor.txtTechnicianName.Tag Is Nothing Then
                    If modForms.frmMain.pnlFenraNor.txtTechnicianName.Tag Is Me Then
                        modForms.frmMain.pnlFenraNor.txtTechnicianName.Text = Me.CurrentWorkOrder.GenerateTechnicianString(True)
                        modForms.frmMain.pnlFenraNor.txtRequesterName.Text = Me.CurrentWorkOrder.WoRequester
                        modForms.frmMain.pnlFenraNor.txtDepartment.Text = Me.CurrentWorkOrder.WoDepartment
                        modForms.frmMain.pnlFenraNor.txtLocation.Text = Me.CurrentWorkOrder.WoLocation
                        modForms.frmMain.pnlFenraNor.chkApproved.Checked = Me.CurrentWorkOrder.WoApproved
                    End If
                End If

                Dim WorkOrderItem As WorkOrderItem
                ' Items are appended to the information control's list. The list is not cleared
                ' first.
                For Each WorkOrderItem In .WoItems
                    Me.ctrlWorkOrderInformation.AddItemToListView(WorkOrderItem)
                Next

                ' Records the order under its ID and summary in the recent-items list, then
                ' rebuilds the main window's recent work orders menu from that list.
                Dim FavoriteWorkOrder As New WorkOrderFavorite
                FavoriteWorkOrder.WorkOrderID = CurrentWorkOrderID
                FavoriteWorkOrder.WorkOrderCaption = CurrentWorkOrder.WoSummary
                ModRecentItems.RecentItems_Add(FavoriteWorkOrder)

                ModRecentItems.RecentItems_Populate(modForms.frmMain.mnuRecentWorkOrders)

                ' Loading must be cleared before the saved flag is set, or the setter would drop
                ' the write. In Edit mode with the required fields filled, setting True disables
                ' OK, Save and Save As.
                Me.CurrentIsLoading = False
                Me.CurrentChangesSaved = True
                Me.btnPrint.Enabled = True
                Application.DoEvents()
            End With

            Me.btnClose.Enabled = True

            Me.pnlMain.Enabled = True
            Me.pnlStat.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Applies the current user's restrictions to the editing controls. Text boxes become
    ''' read-only, while lists and buttons are disabled. The completed-date permission governs both
    ''' the completed-date browse button and its text box. CurrentUser must already be set, which
    ''' every constructor does.
    ''' </summary>
    Public Sub RenderRestrictionSettings()
        With Me.CurrentUser.User_SecurityRestrictions
            Me.txtSummary.ReadOnly = Not .Allow_editSummary
            Me.lstStatus.Enabled = .Allow_editStatus
            Me.lstPriority.Enabled = .Allow_editPriority
            Me.txtProblemDescription.ReadOnly = Not .Allow_editProblemDescription
            Me.ctrlWorkOrderInformation.btnBrowseDate1.Enabled = .Allow_editDateCompleted
            Me.ctrlWorkOrderInformation.txtHours.Enabled = .Allow_editHours
            Me.ctrlWorkOrderInformation.txtResolutionDescription.ReadOnly = Not .Allow_editProblemResolution
            Me.btnDirectory.Enabled = .Allow_modifyDirectories
            Me.ctrlWorkOrderInformation.txtCharge.ReadOnly = Not .Allow_editCharge
            Me.txtDate.ReadOnly = Not .Allow_editDateAssigned
            Me.ctrlWorkOrderInformation.txtDate2.ReadOnly = Not .Allow_editDateCompleted

            ' These fields belong to the main window's shared panel, so the restrictions also
            ' apply there while this tab is active.
            modForms.frmMain.pnlFenraNor.txtRequesterName.Enabled = .Allow_editRequester
            modForms.frmMain.pnlFenraNor.txtLocation.ReadOnly = Not .Allow_editLocation
            modForms.frmMain.pnlFenraNor.txtDepartment.Enabled = .Allow_editDepartment
            modForms.frmMain.pnlFenraNor.pnlMidApproved.Enabled = .Allow_approveWorkOrder

            Me.btnBrowseDate.Enabled = .Allow_editDateAssigned
        End With

    End Sub

    ''' <summary>
    ''' Disables the main panel, Print and OK before the fetch starts, so nothing can be edited,
    ''' printed or saved while the order is still loading. The retrieval then runs on a new thread.
    ''' </summary>
    Public Sub GetWorkOrder()
        Me.pnlMain.Enabled = False
        Me.btnPrint.Enabled = False
        Me.btnOK.Enabled = False
        Dim NewThread As New System.Threading.Thread(AddressOf xGetWorkOrder)
        NewThread.Start()
    End Sub

    ' Called within the new thread.  It calls RenderError and RenderWorkOrder.
    Public Sub xGetWorkOrder()
        ' CurrentWorkOrder is assigned on the worker thread, and every UI update goes through
        ' Invoke. A retrieval that returns Nothing passes its response code to RenderError.
        Try
            Dim RequestResponse As TheRequestResponse
            Me.CurrentWorkOrder = WorkOrder_Retrieve(Me.CurrentWorkOrderID, RequestResponse, Me.CurrentUser)


            If Me.CurrentWorkOrder Is Nothing Then
                Me.Invoke(New del_RenderError(AddressOf RenderError), New Object() {RequestResponse})
            Else
                ' An order whose path is exactly "\Recycle Bin", "\Archives" or "\Users" is
                ' reported as not found instead of being shown.
                If Me.CurrentWorkOrder.WoPath = "\Recycle Bin" Or Me.CurrentWorkOrder.WoPath = "\Archives" Or Me.CurrentWorkOrder.WoPath = "\Users" Then
                    Me.Invoke(New del_RenderError(AddressOf RenderError), New Object() {TheRequestResponse.WorkOrder_NotFound})
                Else
                    Me.Invoke(New MethodInvoker(AddressOf RenderWorkOrder))
                End If
            End If

        Catch Ex As InvalidOperationException When Not IsHandleCreated OrElse IsDisposed OrElse Disposing
            ' The tab was closed while the work order loaded.
        Catch Ex As Exception
            Me.Invoke(New del_RenderError(AddressOf RenderError), New Object() {TheRequestResponse.WorkOrder_NotFound})
        End Try

    End Sub

    ''' <summary>
    ''' Delegate matching RenderError, so the worker thread can pass the response code through
    ''' Invoke.
    ''' </summary>
    Delegate Sub del_RenderError(ByVal RequestResponse As TheRequestResponse)
    ''' <summary>
    ''' Clears the main window's details panel and replaces CurrentWorkOrder with an empty
    ''' WorkOrder. It then shows the message built by ErrorGenerator next to a warning icon and
    ''' enables Close so the tab can be dismissed.
    ''' </summary>
    Public Sub RenderError(ByVal RequestResponse As TheRequestResponse)
        modForms.frmMain.pnlFenraNor.txtTechnicianName.Text = ""
        modForms.frmMain.pnlFenraNor.txtRequesterName.Text = ""
        modForms.frmMain.pnlFenraNor.txtDepartment.Text = ""
        modForms.frmMain.pnlFenraNor.txtLocation.Text = ""
        Me.CurrentWorkOrder = New WorkOrder

        Me.btnClose.Enabled = True
        Me.lblStat.Text = ErrorGenerator(RequestResponse)
        Me.imgWarning.Visible = True
        ' On the retrieval path CurrentIsLoading is still True, so the setter ignores this write.
        ' The main panel and OK remain disabled, as GetWorkOrder left them.
        Me.CurrentChangesSaved = True
    End Sub

    ''' <summary>
    ''' Bolds the main window label that matches the information control's current mode (Comments or
    ''' Items) and sets the other label back to a regular font.
    ''' </summary>
    Public Sub RenderMode()
        Select Case Me.ctrlWorkOrderInformation.WorkOrderInformationMode
            Case TheWorkOrderInformationMode.Comments
                modForms.frmMain.pnlFenraNor.lblViewJobResolution.Font = New Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, GraphicsUnit.Point)
                modForms.frmMain.pnlFenraNor.lblViewItemizedTaskList.Font = New Font("Microsoft Sans Serif", 8.25!)
            Case TheWorkOrderInformationMode.Items
                modForms.frmMain.pnlFenraNor.lblViewItemizedTaskList.Font = New Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, GraphicsUnit.Point)
                modForms.frmMain.pnlFenraNor.lblViewJobResolution.Font = New Font("Microsoft Sans Serif", 8.25!)
        End Select
    End Sub

    ''' <summary>
    ''' Disposes the control and removes its tab. In Edit mode, when the required fields are filled
    ''' and there are unsaved changes, it asks first. Add mode, and Edit mode with a required field
    ''' empty, close without asking. Afterwards the main window's details are refreshed and the ID
    ''' is added to CurrentClosedWorkOrders. A new order that was never added records ID 0.
    ''' </summary>
    Public Sub Close()
        If Me.CurrentMode = TheCurrentMode.Edit Then 'A user is editing.
            If (Me.txtSummary.Text.Trim.Length > 0 And Me.lstPriority.SelectedIndex > -1 And Me.lstStatus.SelectedIndex > -1) Then ' The required fields are filled in.
                Select Case Me.CurrentChangesSaved 'Check to see if the work order has been saved
                    Case True
                        Me.Dispose()
                        modForms.frmMain.tbMain.TabPages.Remove(Me.xCurrentTabPage)
                        Application.DoEvents()
                    Case False
                        ' Yes saves through Edit and then closes. No marks the order saved and
                        ' closes. Cancel matches neither case, so the tab stays open.
                        Select Case MessageBox.Show("Would you like to save changes made to work order #" & Me.CurrentWorkOrderID & "?", Application.ProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                            Case DialogResult.Yes
                                Me.Edit()
                                Me.Dispose()
                                modForms.frmMain.tbMain.TabPages.Remove(Me.xCurrentTabPage)
                                Application.DoEvents()
                            Case DialogResult.No
                                CurrentChangesSaved = True
                                Me.Dispose()
                                modForms.frmMain.tbMain.TabPages.Remove(Me.xCurrentTabPage)
                                Application.DoEvents()
                        End Select
                End Select
            Else
                Me.Dispose()
                modForms.frmMain.tbMain.TabPages.Remove(Me.xCurrentTabPage)
                Application.DoEvents()
            End If
        Else
            Me.Dispose()
            modForms.frmMain.tbMain.TabPages.Remove(Me.xCurrentTabPage)
            Application.DoEvents()
        End If

        ' Update
        modForms.frmMain.RenderDetails()
        ' Add the current work order's ID to the list
        modForms.frmMain.CurrentClosedWorkOrders.Add(Me.CurrentWorkOrderID)

    End Sub

    ''' <summary>
    ''' Saves a new order through WorkOrder_Add. If it succeeds, the control switches to Edit mode
    ''' under the ID the service returned. Validation failure, a service error or an exception
    ''' leaves the control in Add mode with ID 0.
    ''' </summary>
    Public Function Add()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.AppStarting
        ' The required fields are the summary, priority and status. And evaluates all three
        ' checks, and AndAlso runs the date and charge checks only when they pass. Those checks
        ' show balloon messages.
        If (Me.txtSummary.Text.Trim.Length > 0 And Me.lstPriority.SelectedIndex > -1 And Me.lstStatus.SelectedIndex > -1) AndAlso CheckDatesAndCurrency(True) Then
            ' Each field is copied only when the user may edit it. Otherwise the order keeps the
            ' value it already holds.
            Try
                ' Assign the properties to the work order
                ' First check to see if the user has permission to edit a particular property before assigning
                If Me.CurrentUser.User_SecurityRestrictions.Allow_editSummary Then
                    Me.CurrentWorkOrder.WoSummary = Me.txtSummary.Text
                End If
                If Me.CurrentUser.User_SecurityRestrictions.Allow_editPriority Then
                    Me.CurrentWorkOrder.WoPriority = CType(Me.lstPriority.SelectedIndex, TheWorkOrderPriority)
                End If
                If Me.CurrentUser.User_SecurityRestrictions.Allow_editStatus Then
                    Me.CurrentWorkOrder.WoStatus = CType(Me.lstStatus.SelectedIndex, TheWorkOrderStatus)
                End If
                If Me.CurrentUser.User_SecurityRestrictions.Allow_editDateAssigned Then
                    Me.CurrentWorkOrder.WoDateAssigned = Me.txtDate.Text
                End If
                If Me.CurrentUser.User_SecurityRestrictions.Allow_editProblemDescription Then
                    Me.CurrentWorkOrder.WoProblemDescription = EncodeString(Me.txtProblemDescription.Text)
                End If
                If Me.CurrentUser.User_SecurityRestrictions.Allow_editDateCompleted Then
                    Me.CurrentWorkOrder.WoDateCompleted = Me.ctrlWorkOrderInformation.txtDate2.Text
                End If
                If Me.CurrentUser.User_SecurityRestrictions.Allow_editHours Then
                    Me.CurrentWorkOrder.WoHours = Me.ctrlWorkOrderInformation.txtHours.Text
                End If
                If Me.CurrentUser.User_SecurityRestrictions.Allow_editProblemResolution Then
                    Me.CurrentWorkOrder.WoProblemResolution = EncodeString(Me.ctrlWorkOrderInformation.txtResolutionDescription.Text)
                End If
                If Me.CurrentUser.User_SecurityRestrictions.Allow_modifyDirectories Then
                    Me.CurrentWorkOrder.WoPath = Me.txtDirectory.Text
                End If
                If Me.CurrentUser.User_SecurityRestrictions.Allow_editCharge Then
                    Me.CurrentWorkOrder.WoCharge = Me.ctrlWorkOrderInformation.txtCharge.Text
                End If

                ' When the order is being saved as Completed and the default completion folder is
                ' enabled, a dialog asks whether to move it there. Yes moves it. No shows a
                ' balloon and leaves without saving. Any other result continues with the current
                ' path.
                Select Case Me.CurrentWorkOrder.WoStatus
                    Case TheWorkOrderStatus.Completed
                        If EnableDefaultCompletionFolder Then
                            Dim frmDefaultCompletion As New FenraNor.frmDefaultCompletion
                            Select Case frmDefaultCompletion.ShowDialog()
                                Case Windows.Forms.DialogResult.Yes
                                    Me.CurrentWorkOrder.WoPath = DefaultCompletionFolder
                                    Me.txtDirectory.Text = DefaultCompletionFolder
                                Case Windows.Forms.DialogResult.No
                                    Me.DraderelBalloon.Show("You chose not to place the work order in the Default Completion Folder." & vbCrLf & vbCrLf & _
                                    "The work order was not saved.", "Work Order Not Saved", Me.btnOK, BalloonTooltipIcon.Info, True)

                                    Exit Function
                            End Select
                        End If
                End Select

                ' The item list is rebuilt from the Tag of each row in the information control's
                ' list box, so rows removed there are also removed from the saved order.
                Me.CurrentWorkOrder.WoItems.Clear()

                ' Add work order items
                Dim Item As DraderelListBoxItem
                Dim WoItem As WorkOrderItem
                For Each Item In Me.ctrlWorkOrderInformation.lstItems.Items()
                    WoItem = CType(Item.Tag, WorkOrderItem)
                    Me.CurrentWorkOrder.WoItems.Add(Item.Tag)
                Next

                Dim RequestResponse
                ' On success the response holds the new order's ID. Otherwise it is an error that
                ' ErrorGenerator can describe.
                RequestResponse = WorkOrder_Add(Me.CurrentWorkOrder, Me.CurrentWorkOrder.WoPath)
                If IsError(RequestResponse) Then
                    MessageBox.Show(ErrorGenerator(RequestResponse), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    Exit Try
                End If

                Me.CurrentWorkOrder.WoId = RequestResponse
                ' Stamped as Edit does after a save, so the next save from this tab is not taken for a change made elsewhere.
                Me.CurrentWorkOrder.WoProperties.Wo_DateModified = Now

                ' Update
                If FormatPath(modForms.frmMain.CurrentDirectory) = FormatPath(Me.CurrentWorkOrder.WoPath) Then
                    ' Only when the main window shows the order's folder: any existing selection
                    ' is cleared, and the new order is then added to the list view.
                    Dim SelectedItem As System.Windows.Forms.ListViewItem
                    For Each SelectedItem In modForms.frmMain.ctrlMain.lstMain.SelectedItems
                        SelectedItem.Selected = False
                    Next

                    modForms.frmMain.AddWorkOrderToListView(Me.CurrentWorkOrder.GenerateCollectionArray(), True, True, True)
                End If

                ' The order matters. Edit mode must be set and loading cleared before the saved
                ' flag is written. Otherwise the setter would ignore the write or leave OK and
                ' Save enabled. The tab caption then shows the new ID, for example "Work Order
                ' #42".
                Me.CurrentMode = TheCurrentMode.Edit
                Me.CurrentIsLoading = False
                Me.CurrentChangesSaved = True
                Me.CurrentWorkOrderID = Me.CurrentWorkOrder.WoId
                Me.CurrentTabPage.Text = "Work Order #" & Me.CurrentWorkOrderID
                Me.btnPrint.Enabled = True

                'Update
                modForms.frmMain.RenderDetails()
            Catch ex As Exception
                MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End Try
        End If
        ' Runs after both a successful and a failed save. It does not run when the
        ' completion-folder dialog returns No.
        AddDepartmentFieldToHistory()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Function

    ''' <summary>
    ''' Saves changes to an existing order through WorkOrder_Edit and returns the service's
    ''' response. When validation fails, nothing is sent and Nothing is returned. Passing False
    ''' hides the validation balloons and the error message box, but not the completion-folder or
    ''' conflict dialogs.
    ''' </summary>
    Public Function Edit(Optional ByVal DisplayErrorMessage As Boolean = True) As TheRequestResponse
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' The required-field and date/charge rules are the same as in Add.
        If (Me.txtSummary.Text.Trim.Length > 0 And Me.lstPriority.SelectedIndex > -1 And Me.lstStatus.SelectedIndex > -1) AndAlso CheckDatesAndCurrency(DisplayErrorMessage) Then

            ' Assign the properties to the work order
            With Me.CurrentWorkOrder
                ' Assign the properties to the work order
                ' First check to see if the user has permission to edit a particular property before assigning
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor()

                If Me.CurrentUser.User_SecurityRestrictions.Allow_editSummary Then
                    .WoSummary = Me.txtSummary.Text
                End If
                If Me.CurrentUser.User_SecurityRestrictions.Allow_editPriority Then
                    .WoPriority = CType(Me.lstPriority.SelectedIndex, TheWorkOrderPriority)
                End If
                If Me.CurrentUser.User_SecurityRestrictions.Allow_editStatus Then
                    .WoStatus = CType(Me.lstStatus.SelectedIndex, TheWorkOrderStatus)
                End If
                If Me.CurrentUser.User_SecurityRestrictions.Allow_editDateAssigned Then
                    .WoDateAssigned = Me.txtDate.Text
                End If
                If Me.CurrentUser.User_SecurityRestrictions.Allow_editProblemDescription Then
                    .WoProblemDescription = EncodeString(Me.txtProblemDescription.Text)
                End If
                If Me.CurrentUser.User_SecurityRestrictions.Allow_editDateCompleted Then
                    .WoDateCompleted = Me.ctrlWorkOrderInformation.txtDate2.Text
                End If
                If Me.CurrentUser.User_SecurityRestrictions.Allow_editHours Then
                    .WoHours = Me.ctrlWorkOrderInformation.txtHours.Text
                End If
                If Me.CurrentUser.User_SecurityRestrictions.Allow_editProblemResolution Then
                    .WoProblemResolution = EncodeString(Me.ctrlWorkOrderInformation.txtResolutionDescription.Text)
                End If
                If Me.CurrentUser.User_SecurityRestrictions.Allow_modifyDirectories Then
                    .WoPath = Me.txtDirectory.Text
                End If

                ' Unlike Add, Edit also copies the approval check box from the main window's
                ' panel.
                If Me.CurrentUser.User_SecurityRestrictions.Allow_approveWorkOrder Then
                    .WoApproved = modForms.frmMain.pnlFenraNor.chkApproved.Checked
                End If

                If Me.CurrentUser.User_SecurityRestrictions.Allow_editCharge Then
                    .WoCharge = Me.ctrlWorkOrderInformation.txtCharge.Text
                End If

                Select Case Me.CurrentWorkOrder.WoStatus
                    Case TheWorkOrderStatus.Completed
                        If EnableDefaultCompletionFolder Then
                            Dim frmDefaultCompletion As New FenraNor.frmDefaultCompletion
                            Select Case frmDefaultCompletion.ShowDialog()
                                Case Windows.Forms.DialogResult.Yes
                                    Me.CurrentWorkOrder.WoPath = DefaultCompletionFolder
                                    Me.txtDirectory.Text = DefaultCompletionFolder
                                Case Windows.Forms.DialogResult.No
                                    Me.DraderelBalloon.Show("You chose not to place the work order in the Default Completion Folder." & vbCrLf & vbCrLf & _
                                    "The work order was not saved.", "Work Order Not Saved", Me.btnOK, BalloonTooltipIcon.Info, True)

                                    Exit Function
                            End Select
                        End If
                End Select

                ' Clear the arraylist of work order items
                Me.CurrentWorkOrder.WoItems.Clear()

                ' Add work order items
                Dim Item As DraderelListBoxItem
                Dim WoItem As WorkOrderItem
                For Each Item In Me.ctrlWorkOrderInformation.lstItems.Items()
                    WoItem = CType(Item.Tag, WorkOrderItem)
                    Me.CurrentWorkOrder.WoItems.Add(Item.Tag)
                Next

                ' Execute the work order
                Dim RequestResponse As TheRequestResponse = WorkOrder_Edit(Me.CurrentWorkOrder, Me.CurrentUser)
                ' TheRequestResponse.[True] means the save succeeded. WorkOrder_Modified opens a
                ' dialog with the order's last-write details. Any other value is an error.
                Select Case RequestResponse
                    Case TheRequestResponse.[True]
                        ' Update
                        Dim Array() As Object = Me.CurrentWorkOrder.GenerateCollectionArray()
                        ' If the main window shows the order's folder, the row is updated in
                        ' place, or added when EditWorkOrderToListView returns False. Otherwise
                        ' the row data goes to DeleteWorkOrderToListView, which covers an order
                        ' that has just moved to another folder.
                        If FormatPath(modForms.frmMain.CurrentDirectory) = FormatPath(.WoPath) Then
                            Dim Result As Boolean = modForms.frmMain.EditWorkOrderToListView(Array)
                            If Result = False Then
                                modForms.frmMain.AddWorkOrderToListView(Array, True, True, True)
                            ElseIf Result = True Then
                                ' Do nothing
                            End If
                        Else
                            modForms.frmMain.DeleteWorkOrderToListView(Array)
                        End If

                        'Update
                        modForms.frmMain.RenderDetails()

                        Me.CurrentChangesSaved = True
                        Me.CurrentWorkOrder.WoProperties.Wo_DateModified = Now
                    ' Yes stamps the order as modified now and calls Edit again, so the retry goes
                    ' through validation and the save once more. This call still returns
                    ' WorkOrder_Modified, not the retry's result.
                    Case TheRequestResponse.WorkOrder_Modified
                        Dim frmDialogLastWriteInfo As New frmDialogLastWriteInfo
                        frmDialogLastWriteInfo.CurrentWorkOrderID = Me.CurrentWorkOrderID
                        Dim Result As DialogResult = frmDialogLastWriteInfo.ShowDialog()

                        If Result = DialogResult.Yes Then
                            Me.CurrentWorkOrder.WoProperties.Wo_DateModified = Now
                            Me.Edit()
                        End If
                    Case Else
                        If DisplayErrorMessage = True Then
                            System.Windows.Forms.MessageBox.Show(ErrorGenerator(RequestResponse), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                        End If
                End Select
                Return RequestResponse
            End With
        End If
        AddDepartmentFieldToHistory()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Function

    ''' <summary>
    ''' Adds the department from the main window's panel to DepartmentHistory when it is not blank
    ''' and IndexOf does not find it already. The text is stored as typed, including any surrounding
    ''' spaces.
    ''' </summary>
    Public Sub AddDepartmentFieldToHistory()
        Dim Department As String = modForms.frmMain.pnlFenraNor.txtDepartment.Text
        If Department.Trim.Length > 0 Then
            If DepartmentHistory.IndexOf(Department) = -1 Then DepartmentHistory.Add(Department)
        End If
    End Sub

    ''' <summary>
    ''' Checks, in order, the assigned date, the completed date and the charge. An empty field
    ''' passes. The first field that is not empty and cannot be parsed disables the save controls,
    ''' optionally shows a balloon on that field, and returns False. For example, an empty date with
    ''' a charge of "abc" fails on the charge.
    ''' </summary>
    Public Function CheckDatesAndCurrency(ByVal DisplayErrorMessage As Boolean) As Boolean
        If Me.txtDate.Text.Trim.Length > 0 AndAlso Not IsDate(Me.txtDate.Text) Then
            DisableFeatures()
            If DisplayErrorMessage Then
                Me.DraderelBalloon.Show("Please specify a valid date/time.", "Invalid Date/Time", Me.txtDate, BalloonTooltipIcon.Error, True)
            End If
            Return False
        ElseIf Me.ctrlWorkOrderInformation.txtDate2.Text.Trim.Length > 0 AndAlso Not IsDate(Me.ctrlWorkOrderInformation.txtDate2.Text) Then
            DisableFeatures()
            If DisplayErrorMessage Then
                Me.DraderelBalloon.Show("Please specify a valid date/time.", "Invalid Date/Time", Me.ctrlWorkOrderInformation.txtDate2, BalloonTooltipIcon.Error, True)
            End If
            Return False
        ElseIf Me.ctrlWorkOrderInformation.txtCharge.Text.Trim.Length > 0 AndAlso Not IsNumeric(Me.ctrlWorkOrderInformation.txtCharge.Text) Then
            DisableFeatures()
            If DisplayErrorMessage Then
                Me.DraderelBalloon.Show("Please specify a valid currency value.", "Invalid Charge", Me.ctrlWorkOrderInformation.txtCharge, BalloonTooltipIcon.Error, True)
            End If
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Re-evaluates the save controls after an edit. When a required field is missing, they are
    ''' disabled. In Add mode with all required fields present, only OK is enabled. In Edit mode, OK
    ''' and Save follow CurrentChangesSaved. Any exception leaves them disabled.
    ''' </summary>
    Public Sub CheckIfFilled()
        Try
            If (Me.txtSummary.Text.Trim.Length > 0 And Me.lstPriority.SelectedIndex > -1 And Me.lstStatus.SelectedIndex > -1) Then
                If Me.CurrentMode = TheCurrentMode.Edit Then
                    Select Case Me.CurrentChangesSaved
                        Case True
                            DisableFeatures()
                        Case False
                            Me.btnOK.Enabled = True
                            modForms.frmMain.mnuSave.Enabled = True
                            modForms.frmMain.mnuSaveAs.Enabled = False
                    End Select
                Else
                    Me.btnOK.Enabled = True
                End If
            Else
                DisableFeatures()
            End If
        Catch Ex As Exception
            DisableFeatures()
        End Try
    End Sub

    ''' <summary>
    ''' Called from every constructor and on each Paint event, so a change to the colour scheme
    ''' shows at the next repaint.
    ''' </summary>
    Public Sub PaintForm()
        Me.pnlSide.BackColor = modColorScheme.Color_SubColor
        Me.pnlSep.BackColor = modColorScheme.Color_SubColor
        Me.BackColor = modColorScheme.Color_FormBackColor
    End Sub

    ''' <summary>
    ''' Disables OK and both of the main window's save menu items.
    ''' </summary>
    Public Sub DisableFeatures()
        modForms.frmMain.mnuSave.Enabled = False
        modForms.frmMain.mnuSaveAs.Enabled = False
        Me.btnOK.Enabled = False
    End Sub

#End Region

#Region " Events "

    ''' <summary>
    ''' OK is disabled and the message loop pumped before saving, so the disabled state is drawn and
    ''' the save cannot be started twice. Afterwards OK is enabled only if changes remain unsaved.
    ''' After a successful Add or Edit it therefore stays disabled.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.btnOK.Enabled = False
        Application.DoEvents()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Select Case Me.CurrentMode
            Case TheCurrentMode.Add
                Me.Add()

            Case TheCurrentMode.Edit
                Me.Edit()
        End Select
        Me.btnOK.Enabled = Not Me.CurrentChangesSaved

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Close is enabled only by a constructor-free path: Load, RenderWorkOrder or RenderError. The
    ''' Enabled check therefore stops a click from closing a tab that is part-way through loading.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Application.DoEvents()
        If Me.btnClose.Enabled = True Then
            Me.Close()
        End If
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Opens the date picker, pre-selected with the current assigned date when that text parses as
    ''' a date. The text is replaced only when the picker returns a date.
    ''' </summary>
    Private Sub btnBrowseDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseDate.Click
        If Me.CurrentUser.User_SecurityRestrictions.Allow_editDateAssigned Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            Dim frmDatePicker As New frmDatePicker
            If Me.txtDate.Text.Trim.Length <> 0 AndAlso IsDate(Me.txtDate.Text) Then
                frmDatePicker.monthCalendar.SelectionStart = Me.txtDate.Text
                frmDatePicker.monthCalendar.SelectionEnd = Me.txtDate.Text
            End If
            frmDatePicker.ShowDialog()

            If frmDatePicker.ReturnDate <> Nothing Then
                Me.txtDate.Text = frmDatePicker.ReturnDate
            End If

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Opens the folder browser starting at the current directory. OK writes the chosen folder,
    ''' which through TextChanged marks the order unsaved. Cancel leaves it unchanged.
    ''' </summary>
    Private Sub btnDirectory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDirectory.Click
        If Me.CurrentUser.User_SecurityRestrictions.Allow_modifyDirectories Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            Dim frmBrowseForFolder As New frmBrowseForFolder(TheFolderRetrievalMode.AllFolders)
            frmBrowseForFolder.ReturnDirectory = Me.txtDirectory.Text
            Select Case frmBrowseForFolder.ShowDialog()
                Case DialogResult.OK
                    Me.txtDirectory.Text = frmBrowseForFolder.ReturnDirectory
                Case DialogResult.Cancel
                    'Do nothing
            End Select

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Prints the order as it is held in memory, together with the rows currently in the item list,
    ''' so edits that have not been saved to the order are not included.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Me.btnPrint.Enabled = True Then
            PrintExport.print_WorkOrder(Me.CurrentWorkOrder, Me.ctrlWorkOrderInformation.lstItems)
        End If
    End Sub

    ''' <summary>
    ''' This and the other field handlers mark the order unsaved and re-evaluate the save controls.
    ''' While CurrentIsLoading is True, the unsaved mark is ignored.
    ''' </summary>
    Private Sub txtSummary_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSummary.TextChanged
        Me.CurrentChangesSaved = False
        CheckIfFilled()
    End Sub

    Private Sub txtDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDate.TextChanged
        Me.CurrentChangesSaved = False
        CheckIfFilled()
    End Sub

    Private Sub txtProblemDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProblemDescription.TextChanged
        Me.CurrentChangesSaved = False
        CheckIfFilled()
    End Sub

    ''' <summary>
    ''' Only marks the change. In Edit mode with the required fields filled, the setter alone
    ''' enables OK and Save.
    ''' </summary>
    Private Sub txtDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDirectory.TextChanged
        Me.CurrentChangesSaved = False
    End Sub

    Private Sub txtCharge_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    ''' <summary>
    ''' The list index is compared directly with TheWorkOrderStatus values. Choosing Completed fills
    ''' the completed date with today's short date when ChangeWorkOrderStatusToCompleteDateCompleted
    ''' is set.
    ''' </summary>
    Private Sub lstStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstStatus.SelectedIndexChanged
        Select Case Me.lstStatus.SelectedIndex
            Case TheWorkOrderStatus.Completed
                If ChangeWorkOrderStatusToCompleteDateCompleted Then
                    Me.ctrlWorkOrderInformation.txtDate2.Text = FormatDateTime(Now, DateFormat.ShortDate)
                End If
            Case TheWorkOrderStatus.Started
        End Select
        Me.CurrentChangesSaved = False
        CheckIfFilled()
    End Sub

    Private Sub lstPriority_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPriority.SelectedIndexChanged
        Me.CurrentChangesSaved = False
        CheckIfFilled()
    End Sub

    ''' <summary>
    ''' The list index is cast to the information control's mode, and the main window's labels are
    ''' then updated to match.
    ''' </summary>
    Private Sub lstDisplay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDisplay.SelectedIndexChanged
        Me.ctrlWorkOrderInformation.WorkOrderInformationMode = CType(Me.lstDisplay.SelectedIndex, TheWorkOrderInformationMode)
        RenderMode()
    End Sub

    ''' <summary>
    ''' Sets new-order defaults: today's date, Medium priority, Started status and the first display
    ''' mode. It then applies the user's restrictions. In Edit mode RenderWorkOrder writes the same
    ''' controls from the retrieved order, and the main panel is left for RenderWorkOrder to enable.
    ''' </summary>
    Private Sub ctrlWorkOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Assign the current date to the date text box

        Me.txtDate.Text = FormatDateTime(Now, DateFormat.ShortDate)
        Me.pnlJobInformation.Enabled = True
        Me.lstPriority.SelectedIndex = TheWorkOrderPriority.Medium
        Me.lstStatus.SelectedIndex = TheWorkOrderStatus.Started
        Me.btnClose.Enabled = True
        Me.lstDisplay.SelectedIndex = 0
        RenderRestrictionSettings()
        Select Case Me.CurrentMode
            Case TheCurrentMode.Edit
            Case TheCurrentMode.Add
                Me.pnlMain.Enabled = True
        End Select

        ' Lets the balloon helper work with the main window's tab control.
        Me.DraderelBalloon.TabControl = modForms.frmMain.tbMain

        Me.txtSummary.Focus()
    End Sub

    Private Sub ctrlWorkOrder_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Me.PaintForm()
    End Sub

    Private Sub ctrlHeaderJobResolution_TitleClicked() Handles ctrlHeaderJobResolution.TitleClicked

    End Sub

    ' Handles AutoSizing
    Private Sub ctrlWorkOrder_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The top panel takes half the height left after a 10-pixel margin. The result of the
        ' division is a Double, which is rounded when assigned to Height. A height of 411 gives
        ' 401 / 2 = 200.5, which rounds to the even value 200. A height of 413 gives 201.5, which
        ' becomes 202.
        Dim NewValue As Integer = Me.Height - 10
        Me.pnlTop.Height = NewValue / 2
    End Sub

#End Region

End Class
