' A user control that shows the main list of items and, beneath it, an information bar and a
' summary panel with the fields of the selected work order. Setting ListViewCollectionMode picks
' the information bar's caption and text, decides whether the summary bar shows, and keeps the
' main window's summary-bar menu item in step. SummaryMode switches the summary panel between a
' message with an optional icon and the filled fields, and it always applies the change on the
' window's thread. A selection change starts a short worker thread that queues CheckFeatures,
' RenderDetails and GetItemInformation on the main window. Dragging a work order onto a folder
' item moves it through the main window's cut and paste, provided the user may modify directories.
Imports FenraNor.DataTrack.Management
Imports FenraNor.DataTrack.Management.CurrentSession
Imports System.IO
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Windows.Forms
Imports FenraNor.ToolBoxS
Imports FenraNor.ColorScheme
Imports FenraNor.DataTrack.Forms.modForms
Imports FenraNor.DataTrack.Settings.ModSettings

Partial Public Class ctrlMain
    Inherits System.Windows.Forms.UserControl

#Region "   Declarations"

    ''' <summary>
    ''' Descriptions that the ListViewCollectionMode setter shows in the information bar for each
    ''' collection.
    ''' </summary>
    Public Const strRecycle As String = "Manage your deleted and unwanted work orders by using the Recycle Bin."
    Public Const strArchive As String = "Manage your organization's work order archives from this central location. "
    Public Const strWorkOrders As String = "Manage your organization's work orders from this central location."
    Public Const strUsers As String = "Manage your organization's staff from this central location."
    Public Const strSearch As String = "Your search is complete"
    ''' <summary>
    ''' Holds the worker started by RetrieveSelection; Nothing means none has been started, and each
    ''' new call replaces the previous worker.
    ''' </summary>
    Public GetRetrieveSelectionThread As System.Threading.Thread

    Public Delegate Sub del_StandardDelegate()
    ''' <summary>
    ''' Lets the SummaryMode setter re-enter itself on the window's thread through Invoke.
    ''' </summary>
    Private Delegate Sub del_SummaryMode(ByVal Value As TheSummaryMode)

#End Region

#Region "   Constructor"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

#Region "   Properties"

    ''' <summary>
    ''' This starts True, so the first time the summary bar is enabled it does not call
    ''' GetItemInformation, because only a False-to-True change triggers that fetch.
    ''' </summary>
    Private xSummaryBarEnabled As Boolean = True
    Private xListViewCollectionMode As TheListViewCollectionMode = TheListViewCollectionMode.Management_WorkOrders
    Private xSummaryMode As TheSummaryMode = TheSummaryMode.NoSelection
    ''' <summary>
    ''' This starts False, but the information panel's height changes only when the InfoBarEnabled
    ''' setter runs.
    ''' </summary>
    Private xInfoBarEnabled As Boolean = False
    Public Overloads Property SummaryMode() As TheSummaryMode
        Get
            Return xSummaryMode
        End Get
        Set(ByVal Value As TheSummaryMode)
            ' The summary and retrieval threads set it too: the change and the DoEvents below run on
            ' the window's thread (Mono's X11 driver hangs when another thread takes the window's events).
            If InvokeRequired Then
                ' Invoke blocks the calling thread until SetSummaryMode has finished; there
                ' InvokeRequired is False, so the setter body runs normally.
                Invoke(New del_SummaryMode(AddressOf SetSummaryMode), Value)
                Exit Property
            End If
            ' The field is stored before the UI changes, so code run during the DoEvents below
            ' already sees the new mode through the getter.
            xSummaryMode = Value
            ' Every mode except Retrieved shows pnlMain with a message and empties the detail
            ' boxes through ClearForm. Retrieved only hides pnlMain and leaves the fields as they
            ' were filled.
            Select Case Value
                Case TheSummaryMode.NoSelection
                    Me.pnlMain.Visible = True
                    Me.imgMain.Dock = DockStyle.None
                    Me.lblInformation.Text = "Please make a valid selection from the list above."
                    Me.imgMain.Image = Nothing
                    ClearForm()
                Case TheSummaryMode.RetrievingInformation
                    Me.pnlMain.Visible = True
                    Me.imgMain.Dock = DockStyle.None
                    Me.lblInformation.Text = "Retrieving Information..."
                    Me.imgMain.Image = Nothing
                    ClearForm()
                Case TheSummaryMode.ErrorOccurred
                    Me.pnlMain.Visible = True
                    ' Modes with an icon dock the image to the left beside the message. The icon
                    ' is copied from the imgError or imgLock picture box.
                    Me.imgMain.Dock = DockStyle.Left
                    Me.imgMain.Image = imgError.Image
                    Me.lblInformation.Text = "An error occurred while processing the request."
                    ClearForm()
                Case TheSummaryMode.Restricted
                    Me.pnlMain.Visible = True
                    Me.imgMain.Dock = DockStyle.Left
                    Me.imgMain.Image = imgLock.Image
                    Me.lblInformation.Text = "Work Order Restricted."
                    ClearForm()
                Case TheSummaryMode.Retrieved
                    Me.pnlMain.Visible = False
                Case TheSummaryMode.MultipleSelection
                    Me.pnlMain.Visible = True
                    Me.imgMain.Dock = DockStyle.None
                    Me.lblInformation.Text = "Multiple Work Orders selected..."
                    Me.imgMain.Image = Nothing
                    ClearForm()
            End Select
            ' Processes pending window messages so the new state paints before the caller
            ' continues. Other event handlers can run at this point too.
            Application.DoEvents()
        End Set
    End Property

    Private Sub SetSummaryMode(ByVal Value As TheSummaryMode)
        SummaryMode = Value
    End Sub

    Public Overloads Property ListViewCollectionMode() As TheListViewCollectionMode
        Get
            Return xListViewCollectionMode
        End Get
        Set(ByVal Value As TheListViewCollectionMode)
            xListViewCollectionMode = Value
            ' Archive and Users always turn the summary bar off, while RecycleBin and WorkOrders
            ' set it from EnableSummaryBar.
            Select Case Value
                Case TheListViewCollectionMode.Management_Archive
                    Me.lblInfoCaption.Text = "Archive Information"
                    Me.lblInfoText.Text = strArchive.Replace("||<Organization>||", ClientProperties.Client_CompanyName)
                    Me.SummaryBarEnabled = False
                Case TheListViewCollectionMode.Management_RecycleBin
                    Me.lblInfoCaption.Text = "Recycle Bin Information"
                    Me.lblInfoText.Text = strRecycle
                    Me.SummaryBarEnabled = EnableSummaryBar
                Case TheListViewCollectionMode.Management_Users
                    Me.lblInfoCaption.Text = "Users Information"
                    Me.lblInfoText.Text = strUsers
                    Me.SummaryBarEnabled = False
                Case TheListViewCollectionMode.Management_WorkOrders
                    Me.lblInfoCaption.Text = "Work Order Information"
                    Me.lblInfoText.Text = strWorkOrders
                    Me.SummaryBarEnabled = EnableSummaryBar
                Case TheListViewCollectionMode.Management_Search
                    ' Search is resolved by assigning the matching concrete mode, which re-enters
                    ' this setter and overwrites xListViewCollectionMode. For example, with
                    ' CurrentSearchMode = WorkOrders, the getter afterwards returns
                    ' Management_WorkOrders, not Management_Search. If no case matches, the field
                    ' stays Management_Search and the captions are left unchanged.
                    Select Case DataTrack.Forms.modForms.frmMain.pnlFenraNor.CurrentSearchMode
                        Case TheSearchMode.WorkOrders
                            Me.ListViewCollectionMode = TheListViewCollectionMode.Management_WorkOrders
                        Case TheSearchMode.Archives
                            Me.ListViewCollectionMode = TheListViewCollectionMode.Management_Archive
                        Case TheSearchMode.Users
                            Me.ListViewCollectionMode = TheListViewCollectionMode.Management_Users
                        Case TheSearchMode.RecycleBin
                            Me.ListViewCollectionMode = TheListViewCollectionMode.Management_RecycleBin
                    End Select
                Case TheListViewCollectionMode.Management_None
                    ' Collapses the information bar directly without updating xInfoBarEnabled, so
                    ' the InfoBarEnabled getter can still report True.
                    Me.pnlInformation.Height = 0

            End Select
            ' Runs after any recursion above, so it reads the resolved mode. The menu toggle is
            ' hidden exactly for the two modes that force the summary bar off.
            If Not DataTrack.Forms.modForms.frmMain Is Nothing Then
                If xListViewCollectionMode = TheListViewCollectionMode.Management_Archive Or xListViewCollectionMode = TheListViewCollectionMode.Management_Users Then
                    DataTrack.Forms.modForms.frmMain.mnuEnableSummaryBar.Visible = False
                Else
                    DataTrack.Forms.modForms.frmMain.mnuEnableSummaryBar.Visible = True
                End If
            End If
            Application.DoEvents()
        End Set
    End Property

    Public Overloads Property SummaryBarEnabled() As Boolean
        Get
            Return xSummaryBarEnabled
        End Get
        Set(ByVal Value As Boolean)
            Const CONST_ENABLE As Boolean = True
            If Value = False Then
                Me.pnlSummary.Height = 0
            ElseIf Value = CONST_ENABLE Then
                ' Shows the summary panel at a fixed height of 160 pixels.
                Me.pnlSummary.Height = 160
                ' Lets the resized panel lay out and paint before the information fetch below
                ' starts.
                Application.DoEvents()
                If Not DataTrack.Forms.modForms.frmMain Is Nothing Then
                    If xSummaryBarEnabled = False Then
                        DataTrack.Forms.modForms.frmMain.GetItemInformation()
                    End If
                End If
            End If
            ' Keeps the menu check mark matching the bar, including when the change came from a
            ' collection mode switch rather than from the menu.
            If Not DataTrack.Forms.modForms.frmMain Is Nothing Then DataTrack.Forms.modForms.frmMain.mnuEnableSummaryBar.Checked = Value
            xSummaryBarEnabled = Value
        End Set
    End Property

    Public Overloads Property InfoBarEnabled() As Boolean
        Get
            Return xInfoBarEnabled
        End Get
        Set(ByVal Value As Boolean)
            Const CONST_ENABLE As Boolean = True
            xInfoBarEnabled = Value
            If Value = False Then
                Me.pnlInformation.Height = 0
            ElseIf Value = CONST_ENABLE Then
                ' Shows the information panel at a fixed height of 60 pixels.
                Me.pnlInformation.Height = 60
            End If
        End Set
    End Property

#End Region

#Region "   Methods"

    ''' <summary>
    ''' Empties only the detail text boxes; their captions stay. SummaryMode calls this for every
    ''' mode except Retrieved.
    ''' </summary>
    Public Sub ClearForm()
        Me.txtViewDepartment.Text = Nothing
        Me.txtViewDescription.Text = Nothing
        Me.txtViewHours.Text = Nothing
        Me.txtViewLocation.Text = Nothing
        Me.txtViewResolution.Text = Nothing
        Me.txtViewDateCreated.Text = Nothing
        Me.txtViewDateCompleted.Text = Nothing
    End Sub

    ''' <summary>
    ''' Runs on Load and on every Paint, so the current colour scheme is reapplied at each repaint.
    ''' Captions take the scheme's label colour, and captions and text boxes both take the control's
    ''' background.
    ''' </summary>
    Public Sub PaintForm()
        Me.lblDateAssigned.ForeColor = modColorScheme.Color_LabelText
        Me.lblDateCompleted.ForeColor = modColorScheme.Color_LabelText
        Me.lbldept.ForeColor = modColorScheme.Color_LabelText
        Me.lblHours.ForeColor = modColorScheme.Color_LabelText
        Me.lblLocation.ForeColor = modColorScheme.Color_LabelText
        Me.lblResolution.ForeColor = modColorScheme.Color_LabelText
        Me.lblTaskDescription.ForeColor = modColorScheme.Color_LabelText

        Me.lblDateAssigned.BackColor = Me.BackColor
        Me.lblDateCompleted.BackColor = Me.BackColor
        Me.lbldept.BackColor = Me.BackColor
        Me.lblHours.BackColor = Me.BackColor
        Me.lblLocation.BackColor = Me.BackColor
        Me.lblResolution.BackColor = Me.BackColor
        Me.lblTaskDescription.BackColor = Me.BackColor

        Me.txtViewDateCompleted.BackColor = Me.BackColor
        Me.txtViewDateCreated.BackColor = Me.BackColor
        Me.txtViewDescription.BackColor = Me.BackColor
        Me.txtViewHours.BackColor = Me.BackColor
        Me.txtViewLocation.BackColor = Me.BackColor
        Me.txtViewResolution.BackColor = Me.BackColor

        Me.txtViewDepartment.BackColor = Me.BackColor
        Me.txtViewResolution.BackColor = Me.BackColor
        Me.txtViewDescription.BackColor = Me.BackColor
    End Sub

    Public Sub RetrieveSelection()
        Try
            ' The field is never reset when a worker ends, so every call after the first goes
            ' through the Abort branch. There the field is cleared and the method calls itself
            ' once, which then starts a fresh worker. Any exception is swallowed.
            If (GetRetrieveSelectionThread Is Nothing) Then
                GetRetrieveSelectionThread = New Threading.Thread(AddressOf xRetrieveSelection)
                GetRetrieveSelectionThread.Start()
            Else
                GetRetrieveSelectionThread.Abort()
                GetRetrieveSelectionThread = Nothing
                RetrieveSelection()
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "   Control Events"

    Private Sub lstMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMain.SelectedIndexChanged
        ' Selection changes made while the main window reports IsOperating start no retrieval.
        If DataTrack.Forms.modForms.frmMain.IsOperating = False Then RetrieveSelection()
    End Sub

    Private Sub lstMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMain.DoubleClick
        ' Dispatches on the first selected item's Tag. A String tag opens the item through
        ' Item_Open. Any other non-Nothing tag is treated as an Object array whose first element
        ' names the kind. A tag that cannot be cast is caught and ignored.
        If lstMain.SelectedItems.Count > 0 Then
            If TypeOf lstMain.SelectedItems(0).Tag Is String Then
                Cursor.Current = Cursors.WaitCursor
                DataTrack.Forms.modForms.frmMain.Item_Open()
                Cursor.Current = Cursors.Default
            ElseIf TypeOf lstMain.SelectedItems(0).Tag Is Object Then
                Try
                    Dim lstInfo() As Object = CType(lstMain.SelectedItems(0).Tag, Object())
                    Select Case lstInfo(0)
                        Case "File Folder"
                            ' Tells the main window that the navigation came from the list before
                            ' it changes directory to the path stored in element 2 of the tag.
                            DataTrack.Forms.modForms.frmMain.CurrentDirectoryCreatedFrom = TheCreatedFrom.ListView
                            Dim lstFolder() As Object = CType(lstMain.SelectedItems(0).Tag, Object())
                            DataTrack.Forms.modForms.frmMain.SetCurrentDirectory(CType(lstFolder(2), String))
                        Case "Archive"
                            Cursor.Current = Cursors.WaitCursor
                            DataTrack.Forms.modForms.frmMain.Item_Open()
                            Cursor.Current = Cursors.Default
                        Case "User"
                            Cursor.Current = Cursors.WaitCursor
                            DataTrack.Forms.modForms.frmMain.Item_Open()
                            Cursor.Current = Cursors.Default
                    End Select
                Catch Ex As Exception

                End Try
            End If
        End If
    End Sub

    Private Sub lstMain_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lstMain.ItemDrag
        Try
            ' Only items with a String tag can be dragged, and only when the user's restrictions
            ' allow modifying directories.
            If modCurrentSession.CurrentUser.User_SecurityRestrictions.Allow_modifyDirectories Then
                Dim lstpanel As ListViewItem = CType(e.Item, ListViewItem)
                If TypeOf lstpanel.Tag Is String Then Me.DoDragDrop(e.Item, DragDropEffects.Move)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lstMain_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstMain.DragEnter
        Try
            If modCurrentSession.CurrentUser.User_SecurityRestrictions.Allow_modifyDirectories Then
                ' Without the permission, Effect keeps its default, so the list refuses the drop.
                e.Effect = DragDropEffects.Move
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lstMain_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstMain.DragDrop
        Try
            If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem", True) Then
                ' The drop position arrives in screen coordinates; it is converted to list
                ' coordinates so GetItemAt can hit-test the target item.
                Dim pntPoint As Point = Me.lstMain.PointToClient(New Point(e.X, e.Y))
                Dim objDestination As ListViewItem = lstMain.GetItemAt(pntPoint.X, pntPoint.Y)
                Dim objSource As ListViewItem = CType(e.Data.GetData(GetType(ListViewItem)), ListViewItem)

                ' The drop is ignored on empty space, on the dragged item itself, or on another
                ' String-tagged item; only an item with a non-String tag accepts it.
                If Not (objDestination Is Nothing) Then
                    If Not objDestination.Equals(objSource) Then
                        If Not TypeOf objDestination.Tag Is String Then
                            If modCurrentSession.CurrentUser.User_SecurityRestrictions.Allow_modifyDirectories Then
                                Cursor.Current = Cursors.WaitCursor
                                ' The destination is the main window's current directory joined to
                                ' the target item's text, passed through FormatPath. WorkOrder_Cut
                                ' takes no argument, so objSource is used here only for the
                                ' self-drop check.
                                Dim strDest As String = dtFunctions.FormatPath(DataTrack.Forms.modForms.frmMain.CurrentDirectory & "\" & objDestination.Text)
                                DataTrack.Forms.modForms.frmMain.WorkOrder_Cut()
                                DataTrack.Forms.modForms.frmMain.WorkOrder_Paste(strDest, True)
                                Cursor.Current = Cursors.Default
                            Else
                                ' Without permission, a security dialog is shown instead of moving
                                ' anything.
                                Dim dlg As New frmSecurityDialog
                                dlg.ShowDialog()
                            End If
                        End If
                    End If
                End If

            End If
        Catch er As Exception
            ' Any failure during the move is reported to the user in an error message box.
            MessageBox.Show(er.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    Private Sub lstMain_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstMain.ColumnClick
        ' Sorting is delegated to the main window, which receives the clicked column's index.
        DataTrack.Forms.modForms.frmMain.SortColumn(e.Column)
    End Sub

    Private Sub ctrlMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PaintForm()
        ' Sets up the list's columns for the files-and-folders layout, but only once the main
        ' window exists.
        If Not DataTrack.Forms.modForms.frmMain Is Nothing Then DataTrack.Forms.modForms.frmMain.RenderColumns(TheFolderType.FilesAndFolders)
    End Sub

    Private Sub ctrlMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

#End Region

    ''' <summary>Worker of RetrieveSelection: the main window sets its menus and links from the selection (as SelectAll
    ''' does), and fetches the selection's totals and summary on its own threads.</summary>
    Private Sub xRetrieveSelection()
        ' BeginInvoke returns without waiting, so this thread ends right after queueing. The three
        ' calls then run on the main window's thread in the order they were posted.
        Dim Main As frmMain = DataTrack.Forms.modForms.frmMain
        Main.BeginInvoke(New MethodInvoker(AddressOf Main.CheckFeatures))
        Main.BeginInvoke(New MethodInvoker(AddressOf Main.RenderDetails))
        Main.BeginInvoke(New MethodInvoker(AddressOf Main.GetItemInformation))
    End Sub

End Class
