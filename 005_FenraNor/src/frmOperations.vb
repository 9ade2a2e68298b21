' Runs one batch operation over work orders or users and shows its progress, then applies each
' result to the main window's list, tabs and undo/redo history. A constructor stores the inputs
' its mode needs and sets OperationMode, whose setter retitles the window; Load then queues the
' matching worker with BeginInvoke. Each worker sets frmMain.IsOperating, walks its items calling
' the Service, pumps messages before each item, and records most failures as "subject|message"
' strings in ErrorEncounters, then refreshes the main list and closes. Closing clears IsOperating,
' lists any collected errors in a dialog and, for Copy, Delete and Move, pushes UndoRedoItem onto
' the undo or redo stack.
Imports System.Threading
Imports FenraNor.ColorScheme
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Forms
Imports FenraNor.DataTrack.RemoteAccess
Imports System.IO

''' <summary>
''' Progress window that runs one batch job on its own thread, chosen by OperationMode.
''' Failures are collected in ErrorEncounters and shown when the form closes.
''' </summary>
Public Class frmOperations

    ''' <summary>
    ''' Sets no mode, so the caller must set OperationMode, and whatever that mode reads (such as
    ''' ImportedWorkOrders or UndoRedoItems), before showing the form.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        SetFormLocation(Me)
    End Sub

    ''' <summary>
    ''' Archive mode: each work order row selected in the main list is sent to
    ''' Service.Archive_Archive under this archive name.
    ''' </summary>
    Public Sub New(ByVal Archive_Name As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        SetFormLocation(Me)
        xArchive_Name = Archive_Name
        Me.OperationMode = TheOperationMode.Archive
    End Sub

    ''' <summary>
    ''' Extract mode: Path is the folder the extracted work orders go to, and the one compared with
    ''' the main window's current folder. frmArchiveDetails must not be Nothing, because its
    ''' lstWorkOrders is read here.
    ''' </summary>
    Public Sub New(ByVal Archive_Name As String, ByVal Path As String, ByVal frmArchiveDetails As frmArchiveDetails)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        SetFormLocation(Me)
        xArchive_Name = Archive_Name
        xArchive_WorkOrderPath = Path
        xArchive_frmArchiveDetails = frmArchiveDetails
        ' Keeps the live control rather than a snapshot, so the worker walks whatever is selected
        ' when it runs, not what was selected at construction.
        xArchive_ListView = xArchive_frmArchiveDetails.lstWorkOrders
        Me.OperationMode = TheOperationMode.Extract
    End Sub

    ''' <summary>
    ''' Mode chosen by the caller, such as DeleteArchiveWorkOrder. It leaves Archive_WorkOrderPath
    ''' unset, and only the Extract worker reads that value.
    ''' </summary>
    Public Sub New(ByVal Archive_Name As String, ByVal frmArchiveDetails As frmArchiveDetails, ByVal OperationMode As TheOperationMode)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        SetFormLocation(Me)
        xArchive_Name = Archive_Name
        xArchive_frmArchiveDetails = frmArchiveDetails
        xArchive_ListView = xArchive_frmArchiveDetails.lstWorkOrders
        Me.OperationMode = OperationMode
    End Sub

    ''' <summary>
    ''' The same restrictions object is applied to every selected user in the main list.
    ''' </summary>
    Public Sub New(ByVal User_SecurityRestrictions As UserSecurityRestrictions)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        SetFormLocation(Me)
        xUser_SecurityRestrictions = User_SecurityRestrictions
        Me.OperationMode = TheOperationMode.ChangeUserRestrictions
    End Sub

#Region "Immutable Properties"
    Public ReadOnly Property Archive_Name() As String
        Get
            Return Me.xArchive_Name
        End Get
    End Property

    Public ReadOnly Property Archive_WorkOrderPath() As String
        Get
            Return Me.xArchive_WorkOrderPath
        End Get
    End Property

    Public ReadOnly Property Archive_ListView() As ListView
        Get
            Return Me.xArchive_ListView
        End Get
    End Property

    Public ReadOnly Property User_SecurityRestrictions() As UserSecurityRestrictions
        Get
            Return Me.xUser_SecurityRestrictions
        End Get
    End Property

    Public ReadOnly Property UndoRedoItem() As UndoRedoItem
        Get
            Return Me.xUndoRedoItem
        End Get
    End Property
#End Region

#Region "Private Members"
    Private xArchive_Name As String
    Private xArchive_WorkOrderPath As String
    Private xArchive_ListView As ListView
    Private xArchive_frmArchiveDetails As frmArchiveDetails
    Private xUser_SecurityRestrictions As UserSecurityRestrictions
    Private xImportedWorkOrders() As String
    ''' <summary>
    ''' Created with the form, so workers can add to UndoRedoObjects without a null check. One item
    ''' gathers every object the batch touched.
    ''' </summary>
    Private xUndoRedoItem As New UndoRedoItem
    ''' <summary>
    ''' Chooses which way source and destination are recorded in the Copy, Delete and Move workers.
    ''' In Closing, True puts the record on the undo stack and clears redo, and False puts it on the
    ''' redo stack.
    ''' </summary>
    Private xUndoRedoItems As Boolean
    Private xOperationMode As TheOperationMode
#End Region

#Region "Other Public Properties"
    Public Property UndoRedoItems() As Boolean
        Get
            Return Me.xUndoRedoItems
        End Get
        Set(ByVal Value As Boolean)
            Me.xUndoRedoItems = Value
        End Set
    End Property

    Public Property ImportedWorkOrders() As String()
        Get
            Return Me.xImportedWorkOrders
        End Get
        Set(ByVal Value As String())
            Me.xImportedWorkOrders = Value
        End Set
    End Property

    Public Property OperationMode() As TheOperationMode
        Get
            Return Me.xOperationMode
        End Get
        Set(ByVal Value As TheOperationMode)
            ' The setter also retitles the form and header, so it needs lblheader to exist; each
            ' constructor sets it only after InitializeComponent.
            Me.xOperationMode = Value

            Select Case Value
                Case TheOperationMode.Delete : Me.Text = "Deleting..." : Me.lblheader.Text = "Deleting..."
                Case TheOperationMode.Copy : Me.Text = "Copying..." : Me.lblheader.Text = "Copying..."
                Case TheOperationMode.Move : Me.Text = "Moving..." : Me.lblheader.Text = "Moving..."
                Case TheOperationMode.RecycleBinRestore : Me.Text = "Restoring..." : Me.lblheader.Text = "Restoring..."
                Case TheOperationMode.Archive : Me.Text = "Archiving..." : Me.lblheader.Text = "Archiving..."
                Case TheOperationMode.Extract : Me.Text = "Extracting..." : Me.lblheader.Text = "Extracting..."
                Case TheOperationMode.DeleteArchiveWorkOrder : Me.Text = "Deleting..." : Me.lblheader.Text = "Deleting..."
                Case TheOperationMode.DeleteUser : Me.Text = "Deleting..." : Me.lblheader.Text = "Deleting..."
                Case TheOperationMode.Import : Me.Text = "Importing..." : Me.lblheader.Text = "Importing..."
                Case TheOperationMode.ChangeUserRestrictions : Me.Text = "Changing Restrictions..." : Me.lblheader.Text = "Changing Permissions..."
            End Select

        End Set
    End Property

#End Region

#Region "Form, Subroutines and Functions"

#Region "Form"
    ''' <summary>
    ''' Each entry is "subject|message": the subject names the work order, user or file, and the
    ''' message comes from ErrorGenerator or a fixed text. Closing shows them all once the batch
    ''' ends.
    ''' </summary>
    Public ErrorEncounters As New ArrayList

    Private Sub frmOperations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set the colors..
        lblheader.ForeColor = Color_LabelText
        pnlHeader.BackColor = Color_SubColor
        pnlSep.BackColor = Color_SubColor

        ' Load reads OperationMode to choose the job, so it must be set before the form is shown.
        ' A mode that matches no case starts no job.
        Select Case Me.OperationMode
            ' BeginInvoke only queues the worker. Load returns and the window appears before the
            ' batch starts.
            Case TheOperationMode.Delete
                BeginInvoke(New MethodInvoker(AddressOf xWorkOrder_Delete))
            Case TheOperationMode.Copy
                BeginInvoke(New MethodInvoker(AddressOf xWorkOrder_Copy))
            Case TheOperationMode.Move
                BeginInvoke(New MethodInvoker(AddressOf xWorkOrder_Move))
            Case TheOperationMode.RecycleBinRestore
                BeginInvoke(New MethodInvoker(AddressOf xWorkOrder_RecycleBinRestore))
            Case TheOperationMode.Archive
                BeginInvoke(New MethodInvoker(AddressOf xWorkOrder_Archive))
            Case TheOperationMode.Extract
                BeginInvoke(New MethodInvoker(AddressOf xWorkOrder_Extract))
            Case TheOperationMode.DeleteArchiveWorkOrder
                BeginInvoke(New MethodInvoker(AddressOf xWorkOrder_DeleteArchiveWorkOrder))
            Case TheOperationMode.DeleteUser
                BeginInvoke(New MethodInvoker(AddressOf xWorkOrder_DeleteUser))
            Case TheOperationMode.Import
                BeginInvoke(New MethodInvoker(AddressOf xWorkOrder_Import))
            Case TheOperationMode.ChangeUserRestrictions
                BeginInvoke(New MethodInvoker(AddressOf xWorkOrder_ChangeUserPermissions))
        End Select

        ' Shows the window and pumps pending messages; the job then runs on the window's own thread
        ' (it changes the main window's lists and tabs), and lets the window paint and take Cancel
        ' before each item.
        Me.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Reapplies the same header colours as Load on every repaint.
    ''' </summary>
    Private Sub frmOperations_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        'Set the colors..
        lblheader.ForeColor = Color_LabelText
        pnlHeader.BackColor = Color_SubColor
        pnlSep.BackColor = Color_SubColor
    End Sub

#End Region

#Region "Subroutines and Functions"
    Private Sub xWorkOrder_Delete()

        ' IsOperating stays True until frmOperations_Closing resets it.
        modForms.frmMain.IsOperating = True
        Thread.Sleep(100)

        ' Records the delete as between the current folder and the Recycle Bin. The direction is
        ' swapped when UndoRedoItems is True.
        Select Case Me.xUndoRedoItems
            Case False
                Me.UndoRedoItem.UndoRedoOperationType = TheUndoRedoOperationType.Delete
                Me.UndoRedoItem.UndoRedoSourceDirectory = modForms.frmMain.CurrentDirectory
                Me.UndoRedoItem.UndoRedoDestinationDirectory = "\Recycle Bin"
            Case True
                Me.UndoRedoItem.UndoRedoOperationType = TheUndoRedoOperationType.Delete
                Me.UndoRedoItem.UndoRedoSourceDirectory = "\Recycle Bin"
                Me.UndoRedoItem.UndoRedoDestinationDirectory = modForms.frmMain.CurrentDirectory
        End Select

        ' For example, with 4 rows selected, the header reads Math.Round(3 / 4 * 100) = 75% after
        ' the third item. With no selection the loop body never runs, so there is no division by a
        ' zero Maximum.
        Me.progMain.Maximum = modForms.frmMain.ctrlMain.lstMain.SelectedItems.Count
        For Each ListViewItem As ListViewItem In modForms.frmMain.ctrlMain.lstMain.SelectedItems

            Application.DoEvents()
            ' Once Cancel or Closing disables btnCancel, the remaining rows are skipped without a
            ' service call, but the header is still recomputed.
            If btnCancel.Enabled = True Then
                Try
                    progMain.Value += 1

                    ' A String Tag marks a work order row. Rows with any other Tag, which
                    ' xWorkOrder_DeleteUser treats as users, are left alone.
                    If TypeOf (ListViewItem.Tag) Is String Then
                        Try : lblStatus.Text = "Deleting Work Order #" & ListViewItem.SubItems(1).Text & " (" & progMain.Value.ToString & " of " & progMain.Maximum.ToString & ")" : Catch ex As Exception : End Try
                        Dim miscTemp As Object = Service.WorkOrder_Delete(ListViewItem.SubItems(1).Text)
                        ' The service result is an Object. It is converted to an Integer for
                        ' IsError, and cast to TheRequestResponse for the error text.
                        If IsError(CInt(miscTemp)) = True Then
                            ErrorEncounters.Add("Work Order #" & ListViewItem.SubItems(1).Text & "|" & ErrorGenerator(CType(miscTemp, TheRequestResponse)))
                        Else
                            ' Column 1 is still read after Remove, because the removed row keeps
                            ' its cells.
                            ListViewItem.Remove()

                            Dim tempTabPage As TabPage = modForms.frmMain.GetWorkOrderTabPage(CInt(ListViewItem.SubItems(1).Text))
                            If tempTabPage Is Nothing = False Then
                                ' Disposes the tab's first control and then drops the tab, so a
                                ' deleted work order does not stay open in a tab.
                                tempTabPage.Controls(0).Dispose()
                                modForms.frmMain.tbMain.TabPages.Remove(tempTabPage)
                            End If


                            ' Stores the pair [row, image index], the same shape as
                            ' ClipBoard.WorkOrderItems entries, which the Move and Copy workers
                            ' read as Value(0) and Value(1).
                            Me.UndoRedoItem.UndoRedoObjects.Add(New Object() {ListViewItem, ListViewItem.ImageIndex})
                        End If
                    End If
                Catch ex As Exception
                End Try
            End If
            Me.lblheader.Text = "Deleting: " & Math.Round((progMain.Value / progMain.Maximum) * 100).ToString & "% Complete"
        Next

        ' Every worker ends with refresh calls and Close; Close runs frmOperations_Closing, which
        ' shows errors and files the undo record.
        modForms.frmMain.CheckFeatures()
        RefreshListView(modForms.frmMain.ctrlMain.lstMain)
        modForms.frmMain.DetermineObjectCount()
        Me.Close()
    End Sub

    ''' <summary>
    ''' A copy of a row with cells of its own: Mono's ListViewItem.Clone gives the copy cells that
    ''' still belong to the original row, so a pasted copy showed only its Summary.
    ''' </summary>
    Private Function CloneListViewItem(ByVal Item As ListViewItem) As ListViewItem
        ' Cell 0 is the row's main text, so every column's text is copied. ImageIndex is copied
        ' and the Tag object is shared; selection and other row properties are not carried over.
        Dim Cells(Item.SubItems.Count - 1) As String
        Dim I As Integer
        For I = 0 To Cells.Length - 1
            Cells(I) = Item.SubItems(I).Text
        Next
        CloneListViewItem = New ListViewItem(Cells, Item.ImageIndex)
        CloneListViewItem.Tag = Item.Tag
    End Function

    Private Sub xWorkOrder_Move()
        modForms.frmMain.IsOperating = True
        Thread.Sleep(100)

        Dim ClonedListViewItems As New ArrayList
        ' When the folder the items leave is the Recycle Bin, the record is typed Delete instead
        ' of Move. That folder is the paste target when UndoRedoItems is True and the clipboard
        ' source when it is False.
        Select Case Me.xUndoRedoItems
            Case True
                Me.UndoRedoItem.UndoRedoOperationType = TheUndoRedoOperationType.Move
                Me.UndoRedoItem.UndoRedoSourceDirectory = modForms.frmMain.ClipBoard.DestinationPath
                Me.UndoRedoItem.UndoRedoDestinationDirectory = modForms.frmMain.ClipBoard.SourcePath
                Select Case modForms.frmMain.ClipBoard.DestinationPath
                    Case "\Recycle Bin" : Me.UndoRedoItem.UndoRedoOperationType = TheUndoRedoOperationType.Delete
                End Select
            Case False
                Me.UndoRedoItem.UndoRedoOperationType = TheUndoRedoOperationType.Move
                Me.UndoRedoItem.UndoRedoSourceDirectory = modForms.frmMain.ClipBoard.SourcePath
                Me.UndoRedoItem.UndoRedoDestinationDirectory = modForms.frmMain.ClipBoard.DestinationPath
                Select Case modForms.frmMain.ClipBoard.SourcePath
                    Case "\Recycle Bin" : Me.UndoRedoItem.UndoRedoOperationType = TheUndoRedoOperationType.Delete
                End Select
        End Select

        ' Each clipboard entry is an Object array: index 0 is the original row, and index 1 is the
        ' image index put back on that row whenever the item is not moved.
        Me.progMain.Maximum = modForms.frmMain.ClipBoard.WorkOrderItems.Count
        For Each Value() As Object In modForms.frmMain.ClipBoard.WorkOrderItems
            Application.DoEvents()
            If btnCancel.Enabled = True Then
                Try
                    ' Cloned before the original is removed, so a fresh row can be added to the
                    ' destination listing.
                    Dim tempListViewItem As ListViewItem = CloneListViewItem(CType(Value(0), ListViewItem))

                    If tempListViewItem Is Nothing = False Then


                        ' Adds 1 here because this loop increments the progress bar after the
                        ' item, unlike Delete, which increments it first.
                        Me.lblStatus.Text = "Moving Work Order #" & tempListViewItem.SubItems(1).Text & " (" & CInt(progMain.Value + 1).ToString & " of " & progMain.Maximum.ToString & ")"

                        Select Case modForms.frmMain.ClipBoard.DestinationPath
                            ' Work orders cannot be placed in these three folders. The item is
                            ' logged as an error with no service call, and its row image is
                            ' restored.
                            Case "\Users", "\Archives", "\Search Results"
                                CType(Value(0), ListViewItem).ImageIndex = CInt(Value(1))
                                ErrorEncounters.Add("Work Order #" & tempListViewItem.SubItems(1).Text & "|Incompatible folder: " & modForms.frmMain.ClipBoard.DestinationPath)
                            Case Else
                                ' A work order open in a tab is refused and logged instead of
                                ' moved.
                                If modForms.frmMain.IsWorkOrderOpen(CInt(tempListViewItem.SubItems(1).Text)) = False Then
                                    'Perform Operations..
                                    Dim miscTemp As Object = Service.WorkOrder_Move(CInt(tempListViewItem.SubItems(1).Text), modForms.frmMain.ClipBoard.DestinationPath)

                                    If IsError(CInt(miscTemp)) = True Then
                                        CType(Value(0), ListViewItem).ImageIndex = CInt(Value(1))
                                        ErrorEncounters.Add("Work Order #" & tempListViewItem.SubItems(1).Text & "|" & ErrorGenerator(CType(miscTemp, TheRequestResponse)))
                                    Else
                                        ' Removes every main-list row whose work order number in
                                        ' column 1 matches, not only the clipboard's row object.
                                        RemoveWorkOrderFromListView(CType(Value(0), ListViewItem))
                                        ' Both paths go through FormatPath before comparing. The
                                        ' clone is added only when the user is viewing the
                                        ' destination folder, and column 8 gets the formatted
                                        ' destination path.
                                        If FormatPath(modForms.frmMain.CurrentDirectory) = FormatPath(modForms.frmMain.ClipBoard.DestinationPath) Then

                                            tempListViewItem.ImageIndex = CInt(Value(1))
                                            tempListViewItem.Selected = False
                                            tempListViewItem.SubItems(8).Text = FormatPath(modForms.frmMain.ClipBoard.DestinationPath)
                                            modForms.frmMain.ctrlMain.lstMain.Items.Add(tempListViewItem)

                                            ' In the Recycle Bin, column 2 gets the current time
                                            ' and column 3 the folder the item came from.
                                            If modForms.frmMain.ClipBoard.DestinationPath = "\Recycle Bin" Then
                                                tempListViewItem.SubItems(2).Text = Now
                                                tempListViewItem.SubItems(3).Text = modForms.frmMain.ClipBoard.SourcePath
                                            End If
                                        End If

                                        ' The undo record keeps the clipboard entry itself, which
                                        ' holds the original row and image index.
                                        Me.UndoRedoItem.UndoRedoObjects.Add(Value)
                                    End If
                                Else
                                    CType(Value(0), ListViewItem).ImageIndex = CInt(Value(1))
                                    ErrorEncounters.Add("Work Order #" & tempListViewItem.SubItems(1).Text & "|Work Order is currently open.")
                                End If
                        End Select

                    End If
                Catch ex As Exception
                End Try
                ' The bar advances only inside the Cancel check, so after Cancel it stops while
                ' the header keeps being rewritten.
                progMain.Value += 1
                Me.lblheader.Text = "Moving: " & Math.Round((progMain.Value / progMain.Maximum) * 100).ToString & "% Complete"
            End If
        Next

        ' Restores every clipboard row's image and clears ClipBoard, so a cut can be pasted only
        ' once. Copy does not call this, so copied items stay on the clipboard.
        RenderMainForm()
        modForms.frmMain.CheckFeatures()
        RefreshListView(modForms.frmMain.ctrlMain.lstMain)
        modForms.frmMain.DetermineObjectCount()
        Me.Close()
    End Sub

    Private Sub xWorkOrder_Copy()

        modForms.frmMain.IsOperating = True
        Thread.Sleep(100)

        ' Records the copy as between the Recycle Bin and the paste folder, swapped when
        ' UndoRedoItems is True.
        Select Case Me.xUndoRedoItems
            Case False
                Me.UndoRedoItem.UndoRedoOperationType = TheUndoRedoOperationType.Copy
                Me.UndoRedoItem.UndoRedoSourceDirectory = "\Recycle Bin"
                Me.UndoRedoItem.UndoRedoDestinationDirectory = modForms.frmMain.ClipBoard.DestinationPath
            Case True
                Me.UndoRedoItem.UndoRedoOperationType = TheUndoRedoOperationType.Copy
                Me.UndoRedoItem.UndoRedoSourceDirectory = modForms.frmMain.ClipBoard.DestinationPath
                Me.UndoRedoItem.UndoRedoDestinationDirectory = "\Recycle Bin"
        End Select

        Me.progMain.Maximum = modForms.frmMain.ClipBoard.WorkOrderItems.Count
        For Each Value() As Object In modForms.frmMain.ClipBoard.WorkOrderItems
            Application.DoEvents()
            If btnCancel.Enabled = True Then
                Try
                    Dim tempListViewItem As ListViewItem = CloneListViewItem(CType(Value(0), ListViewItem))
                    If tempListViewItem Is Nothing = False Then
                        Select Case modForms.frmMain.ClipBoard.DestinationPath
                            Case "\Users", "\Archives", "\Search Results"
                                ErrorEncounters.Add("Work Order #" & tempListViewItem.SubItems(1).Text & "|Incompatible folder: " & modForms.frmMain.ClipBoard.DestinationPath)
                            Case Else
                                Me.lblStatus.Text = "Copying Work Order #" & tempListViewItem.SubItems(1).Text & " (" & CInt(progMain.Value + 1).ToString & " of " & progMain.Maximum.ToString & ")"

                                ' On success the result is the new copy's work order number, which
                                ' replaces column 1 in the cloned row. On failure it is an error
                                ' code for IsError and ErrorGenerator.
                                Dim WorkOrderCopyID As Object = Service.WorkOrder_Copy(tempListViewItem.SubItems(1).Text, modForms.frmMain.ClipBoard.DestinationPath)

                                If IsError(CInt(WorkOrderCopyID)) = True Then
                                    'Encountered Errors
                                    ErrorEncounters.Add("Work Order #" & tempListViewItem.SubItems(1).Text & "|" & ErrorGenerator(CType(WorkOrderCopyID, TheRequestResponse)))
                                Else
                                    ' Compares the raw strings, without FormatPath, so the copy is
                                    ' shown only when both paths are written identically.
                                    If modForms.frmMain.CurrentDirectory = modForms.frmMain.ClipBoard.DestinationPath Then
                                        Try
                                            tempListViewItem.ImageIndex = CInt(Value(1))
                                            tempListViewItem.SubItems(1).Text = CStr(WorkOrderCopyID)
                                            tempListViewItem.Selected = False
                                            tempListViewItem.SubItems(8).Text = FormatPath(modForms.frmMain.ClipBoard.DestinationPath)
                                            modForms.frmMain.ctrlMain.lstMain.Items.Add(tempListViewItem)
                                        Catch ex As Exception
                                        End Try
                                    End If

                                    ' The clone, holding the new number, goes into the undo record
                                    ' even when it was not added to the visible list.
                                    Me.UndoRedoItem.UndoRedoObjects.Add(New Object() {tempListViewItem, tempListViewItem.ImageIndex})
                                End If
                        End Select
                    End If
                Catch ex As Exception
                End Try
                progMain.Value += 1
                Me.lblheader.Text = "Copying: " & Math.Round((progMain.Value / progMain.Maximum) * 100).ToString & "% Complete"
            End If
        Next

        modForms.frmMain.CheckFeatures()
        RefreshListView(modForms.frmMain.ctrlMain.lstMain)
        modForms.frmMain.DetermineObjectCount()
        Me.Close()
    End Sub

    Private Sub xWorkOrder_RecycleBinRestore()

        modForms.frmMain.IsOperating = True
        Thread.Sleep(100)


        ' With nothing selected every row in the list is restored; otherwise only the selection
        ' is. For example, 0 selected out of 12 rows gives Maximum 12, and 3 selected gives
        ' Maximum 3. Neither branch checks the Tag, so every row is treated as a work order.
        Select Case modForms.frmMain.ctrlMain.lstMain.SelectedItems.Count
            Case 0
                Me.progMain.Maximum = modForms.frmMain.ctrlMain.lstMain.Items.Count
                For Each WorkOrderListViewItem As ListViewItem In modForms.frmMain.ctrlMain.lstMain.Items
                    Application.DoEvents()
                    If btnCancel.Enabled = True Then
                        Try
                            progMain.Value += 1
                            'restore..
                            Try : lblStatus.Text = "Restoring Work Order #" & WorkOrderListViewItem.SubItems(1).Text & " (" & progMain.Value.ToString & " of " & progMain.Maximum.ToString & ")" : Catch ex As Exception : End Try
                            Dim miscTemp As Object = Service.WorkOrder_RecycleBinRestore(CInt(WorkOrderListViewItem.SubItems(1).Text))
                            If IsError(CInt(miscTemp)) = True Then
                                ErrorEncounters.Add("Work Order #" & WorkOrderListViewItem.SubItems(1).Text & "|" & ErrorGenerator(CType(miscTemp, TheRequestResponse)))
                            Else
                                WorkOrderListViewItem.Remove()
                            End If
                        Catch ex As Exception
                        End Try
                    End If
                    Me.lblheader.Text = "Restoring: " & Math.Round((progMain.Value / progMain.Maximum) * 100).ToString & "% Complete"
                Next
            Case Else
                Me.progMain.Maximum = modForms.frmMain.ctrlMain.lstMain.SelectedItems.Count
                For Each WorkOrderListViewItem As ListViewItem In modForms.frmMain.ctrlMain.lstMain.SelectedItems
                    Application.DoEvents()
                    If btnCancel.Enabled = True Then
                        Try
                            progMain.Value += 1
                            'restore..
                            Try : lblStatus.Text = "Restoring Work Order #" & WorkOrderListViewItem.SubItems(1).Text & " (" & progMain.Value.ToString & " of " & progMain.Maximum.ToString & ")" : Catch ex As Exception : End Try
                            Dim miscTemp As Object = Service.WorkOrder_RecycleBinRestore(CInt(WorkOrderListViewItem.SubItems(1).Text))
                            If IsError(CInt(miscTemp)) = True Then
                                ErrorEncounters.Add("Work Order #" & WorkOrderListViewItem.SubItems(1).Text & "|" & ErrorGenerator(CType(miscTemp, TheRequestResponse)))
                            Else
                                WorkOrderListViewItem.Remove()
                            End If
                        Catch ex As Exception
                        End Try
                    End If
                    Me.lblheader.Text = "Restoring: " & Math.Round((progMain.Value / progMain.Maximum) * 100).ToString & "% Complete"
                Next
        End Select


        ' This worker skips CheckFeatures, but frmOperations_Closing calls it anyway.
        RefreshListView(modForms.frmMain.ctrlMain.lstMain)
        modForms.frmMain.DetermineObjectCount()
        Me.Close()
    End Sub

    Private Sub xWorkOrder_Archive()

        modForms.frmMain.IsOperating = True
        Thread.Sleep(100)

        Me.progMain.Maximum = modForms.frmMain.ctrlMain.lstMain.SelectedItems.Count
        For Each WorkOrderListViewItem As ListViewItem In modForms.frmMain.ctrlMain.lstMain.SelectedItems
            Application.DoEvents()
            If btnCancel.Enabled = True Then
                Try
                    progMain.Value += 1
                    Try : lblStatus.Text = "Archiving Work Order #" & WorkOrderListViewItem.SubItems(1).Text & " (" & progMain.Value.ToString & " of " & progMain.Maximum.ToString & ")" : Catch ex As Exception : End Try
                    If TypeOf (WorkOrderListViewItem.Tag) Is String Then
                        ' Archive_Archive returns TheRequestResponse directly, so no CInt
                        ' conversion is needed. Success removes the row from the main list.
                        Dim miscTemp As TheRequestResponse = Service.Archive_Archive(Me.Archive_Name, CInt(WorkOrderListViewItem.SubItems(1).Text))
                        If IsError(miscTemp) = True Then
                            ErrorEncounters.Add("Work Order #" & WorkOrderListViewItem.SubItems(1).Text & "|Error Archiving -- " & ErrorGenerator(miscTemp))
                        Else
                            WorkOrderListViewItem.Remove()
                        End If
                    End If
                Catch ex As Exception
                End Try
            End If
            Me.lblheader.Text = "Archiving: " & Math.Round((progMain.Value / progMain.Maximum) * 100).ToString & "% Complete"
        Next

        RefreshListView(modForms.frmMain.ctrlMain.lstMain)
        modForms.frmMain.DetermineObjectCount()
        Me.Close()
    End Sub

    Private Sub xWorkOrder_Extract()

        modForms.frmMain.IsOperating = True
        Thread.Sleep(100)

        ' Walks the selection in the archive details list, not the main list.
        Me.progMain.Maximum = xArchive_ListView.SelectedItems.Count
        For Each Value As ListViewItem In xArchive_ListView.SelectedItems
            Application.DoEvents()
            If btnCancel.Enabled = True Then
                Try
                    progMain.Value += 1
                    Try : lblStatus.Text = "Extracting Work Order #" & Value.SubItems(1).Text & " (" & progMain.Value.ToString & " of " & progMain.Maximum.ToString & ")" : Catch ex As Exception : End Try
                    If TypeOf (Value.Tag) Is String Then
                        Dim miscTemp As Object = Service.Archive_ExtractWorkOrder(Me.Archive_Name, CInt(Value.SubItems(1).Text), Archive_WorkOrderPath)
                        ' A successful extraction returns an array with the work order's data;
                        ' anything else is handled as a TheRequestResponse error.
                        If IsArray(miscTemp) Then
                            Try
                                ' Takes the row out of the details form's Archive_Filter as well
                                ' as the list, inside its own Try so a missing entry does not stop
                                ' the removal.
                                xArchive_frmArchiveDetails.Archive_Filter.Remove(Value)
                            Catch ex As Exception
                            End Try

                            Value.Remove()


                            ' The extracted work order is added to the main list only if the user
                            ' is viewing the folder it was extracted to.
                            If FormatPath(modForms.frmMain.CurrentDirectory) = FormatPath(Archive_WorkOrderPath) Then
                                modForms.frmMain.AddWorkOrderToListView(CType(miscTemp, Object()), False, False, False)
                            End If
                        Else
                            ErrorEncounters.Add("Work Order #" & Value.SubItems(1).Text & "|" & ErrorGenerator(CType(miscTemp, TheRequestResponse)))
                        End If
                    End If
                Catch ex As Exception
                End Try
            End If
            Me.lblheader.Text = "Extracting: " & Math.Round((progMain.Value / progMain.Maximum) * 100).ToString & "% Complete"
        Next

        RefreshListView(modForms.frmMain.ctrlMain.lstMain)
        modForms.frmMain.DetermineObjectCount()
        Me.Close()
    End Sub

    Private Sub xWorkOrder_DeleteArchiveWorkOrder()

        modForms.frmMain.IsOperating = True
        Thread.Sleep(100)

        Me.progMain.Maximum = xArchive_ListView.SelectedItems.Count
        For Each Value As ListViewItem In xArchive_ListView.SelectedItems
            Application.DoEvents()
            If btnCancel.Enabled = True Then
                Try
                    progMain.Value += 1
                    Try : lblStatus.Text = "Deleting Archived Work Order #" & Value.SubItems(1).Text & " (" & progMain.Value.ToString & " of " & progMain.Maximum.ToString & ")" : Catch ex As Exception : End Try
                    If TypeOf (Value.Tag) Is String Then
                        ' This call returns only success or failure, so there is no specific error
                        ' text. Failure asks the user instead of adding to ErrorEncounters.
                        Select Case Service.Archive_DeleteWorkOrder(Me.Archive_Name, CInt(Value.SubItems(1).Text))
                            Case False
                                Select Case MessageBox.Show("An unspecified error occurred while attempting to delete archived work order #" & Value.SubItems(1).Text & ".  This could be due to any of the following: " & vbNewLine & vbNewLine & "• The work order has been deleted and does not exist" & vbNewLine & "• It is currently open on one or more other client computers" & vbNewLine & vbNewLine & "Would you like to continue?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Error)
                                    Case DialogResult.Yes
                                    Case DialogResult.No
                                        ' Answering No closes the form and returns at once,
                                        ' skipping this worker's closing refresh calls;
                                        ' frmOperations_Closing still runs. Yes moves on to the
                                        ' next row.
                                        Me.Close()
                                        Exit Sub
                                End Select
                            Case True
                                Try
                                    xArchive_frmArchiveDetails.Archive_Filter.Remove(Value)
                                Catch ex As Exception
                                End Try
                                Value.Remove()
                        End Select

                    End If
                Catch ex As Exception
                End Try
            End If
            Me.lblheader.Text = "Deleting: " & Math.Round((progMain.Value / progMain.Maximum) * 100).ToString & "% Complete"
        Next

        RefreshListView(modForms.frmMain.ctrlMain.lstMain)
        modForms.frmMain.DetermineObjectCount()
        Me.Close()
    End Sub

    Private Sub xWorkOrder_DeleteUser()
        'Perform Delete..
        modForms.frmMain.IsOperating = True
        Thread.Sleep(100)

        Me.progMain.Maximum = modForms.frmMain.ctrlMain.lstMain.SelectedItems.Count
        For Each ListViewItem As ListViewItem In modForms.frmMain.ctrlMain.lstMain.SelectedItems
            Application.DoEvents()
            If btnCancel.Enabled = True Then
                Try
                    progMain.Value += 1
                    ' A non-String Tag marks a user row, the reverse of the work order workers.
                    ' The user's name is the row's main text.
                    If TypeOf (ListViewItem.Tag) Is String = False Then
                        Try : lblStatus.Text = "Deleting " & ListViewItem.Text : Catch ex As Exception : End Try
                        ' The row is removed only when the service returns True, but the user's
                        ' tab is closed whatever the result. Failures are not added to
                        ' ErrorEncounters.
                        If Service.User_Delete(ListViewItem.Text) = True Then ListViewItem.Remove()

                        Dim tempTabPage As TabPage = modForms.frmMain.GetUserTabPage(ListViewItem.Text)
                        If tempTabPage Is Nothing = False Then
                            tempTabPage.Controls(0).Dispose()
                            modForms.frmMain.tbMain.TabPages.Remove(tempTabPage)
                        End If

                    End If
                Catch ex As Exception
                End Try
            End If
            Me.lblheader.Text = "Deleting User: " & Math.Round((progMain.Value / progMain.Maximum) * 100).ToString & "% Complete"
        Next

        Try
            ' Switches back to the first tab, inside Try in case tbMain has no tabs left.
            modForms.frmMain.tbMain.SelectedIndex = 0
        Catch ex As Exception
        End Try

        modForms.frmMain.CheckFeatures()
        RefreshListView(modForms.frmMain.ctrlMain.lstMain)
        modForms.frmMain.DetermineObjectCount()
        Me.Close()
    End Sub

    Private Sub xWorkOrder_Import()
        modForms.frmMain.IsOperating = True
        ' ImportedWorkOrders must be set before the form is shown. This worker has no pause and no
        ' Cancel check, so it always runs through every file.
        Me.progMain.Maximum = ImportedWorkOrders.Length

        Try
            For Each Value As String In ImportedWorkOrders
                Application.DoEvents()
                Try
                    progMain.Value += 1
                    Me.lblheader.Text = "Importing: " & Math.Round((progMain.Value / progMain.Maximum) * 100).ToString & "% Complete"

                    ' A path with no file behind it is skipped without an error entry, but it
                    ' still counts in the progress.
                    If File.Exists(Value) Then
                        ' The extension match is case-sensitive: "job.DTW" falls to Case Else and
                        ' is logged as incompatible.
                        Select Case Path.GetExtension(Value)
                            Case ".dtw"
                                Dim thereader As TextReader = New StreamReader(Value)
                                ' The whole file text goes through Encode with the fixed key and
                                ' is then deserialized into an OfflineExtension carrying a
                                ' WorkOrder and a User.
                                Dim TheOfflineExtension As OfflineExtension = CType(GetDeserializedClass(Encode(thereader.ReadToEnd, "YOUR_ASSEMBLY_SECURITY_KEY"), GetType(OfflineExtension)), OfflineExtension)

                                lblStatus.Text = "Importing Work Order #" & TheOfflineExtension.WorkOrder.WoId & " (" & progMain.Value.ToString & " of " & progMain.Maximum.ToString & ")"
                                ' Sends the imported work order as an edit by its stored user. On
                                ' success the existing main-list row is updated, not a new one
                                ' added.
                                Dim miscTemp As TheRequestResponse = Service.WorkOrder_Edit(TheOfflineExtension.WorkOrder, TheOfflineExtension.User)

                                If IsError(miscTemp) = True Then
                                    ErrorEncounters.Add("Work Order #" & TheOfflineExtension.WorkOrder.WoId & "|Import Error: " & ErrorGenerator(miscTemp))
                                Else
                                    modForms.frmMain.EditWorkOrderToListView(TheOfflineExtension.WorkOrder.GenerateCollectionArray)
                                End If
                            Case Else
                                ErrorEncounters.Add("Imported File: " & Value & "|Incompatible file was read.")
                        End Select
                    End If
                Catch ex As Exception
                    ' Any exception while reading, decoding or sending a file is logged under that
                    ' file name, and the loop moves on.
                    ErrorEncounters.Add("Imported File: " & Value & "|Unspecified Error Occurred.")
                End Try
            Next
        Catch ex As Exception
        End Try

        modForms.frmMain.CheckFeatures()
        RefreshListView(modForms.frmMain.ctrlMain.lstMain)
        modForms.frmMain.DetermineObjectCount()
        Me.Close()
    End Sub


    Private Sub xWorkOrder_ChangeUserPermissions()
        modForms.frmMain.IsOperating = True
        Thread.Sleep(100)

        Me.progMain.Maximum = modForms.frmMain.ctrlMain.lstMain.SelectedItems.Count
        For Each Value As ListViewItem In modForms.frmMain.ctrlMain.lstMain.SelectedItems
            Application.DoEvents()
            If btnCancel.Enabled = True Then
                Try
                    progMain.Value += 1
                    If TypeOf (Value.Tag) Is String = False Then
                        lblStatus.Text = "Changing restrictions for " & Value.Text
                        Dim miscTemp As TheRequestResponse = Service.User_ChangeRestrictions(Value.Text, Me.User_SecurityRestrictions)
                        ' Parsed as (miscTemp = TheRequestResponse.[True]) = False, so every
                        ' response other than True is logged.
                        If miscTemp = TheRequestResponse.[True] = False Then
                            ErrorEncounters.Add("User: " & Value.Text & "|Could not change restrictions: " & ErrorGenerator(miscTemp))
                        End If
                    End If
                Catch ex As Exception
                End Try
            End If
            Me.lblheader.Text = "Changing Restrictions: " & Math.Round((progMain.Value / progMain.Maximum) * 100).ToString & "% Complete"
        Next

        modForms.frmMain.CheckFeatures()
        RefreshListView(modForms.frmMain.ctrlMain.lstMain)
        modForms.frmMain.DetermineObjectCount()
        Me.Close()
    End Sub


    ''' <summary>
    ''' Matches rows by the work order number in column 1. The inner Try lets a row without that
    ''' column be skipped without ending the scan.
    ''' </summary>
    Public Sub RemoveWorkOrderFromListView(ByVal ListViewItem As ListViewItem)
        Try
            For Each UserListViewItem As ListViewItem In modForms.frmMain.ctrlMain.lstMain.Items
                Try
                    If UserListViewItem.SubItems(1).Text = ListViewItem.SubItems(1).Text Then UserListViewItem.Remove()
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Puts each clipboard row's saved image index back, then clears ClipBoard even if some rows
    ''' failed.
    ''' </summary>
    Public Sub RenderMainForm()

        Try
            With modForms.frmMain
                If .ClipBoard Is Nothing = False Then
                    For Each Value() As Object In .ClipBoard.WorkOrderItems
                        Try
                            Dim ListViewItem As ListViewItem = CType(Value(0), ListViewItem)
                            If ListViewItem Is Nothing = False Then
                                ListViewItem.ImageIndex = CInt(Value(1))
                            End If
                        Catch ex As Exception
                        End Try
                    Next
                End If
            End With
        Catch ex As Exception
        End Try

        modForms.frmMain.ClipBoard = Nothing
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Disabling the button is the signal each worker loop tests before every item. Cancel also
        ' clears the clipboard through RenderMainForm, whatever the mode.
        btnCancel.Enabled = False
        RenderMainForm()
        modForms.frmMain.CheckFeatures()
        RefreshListView(modForms.frmMain.ctrlMain.lstMain)
        modForms.frmMain.DetermineObjectCount()
        Me.Close()
    End Sub

    Private Sub frmOperations_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Disabled again here, so a loop that is still running skips its remaining items once the
        ' form begins closing.
        btnCancel.Enabled = False
        modForms.frmMain.IsOperating = False

        modForms.frmMain.CheckFeatures()
        modForms.frmMain.RenderDetails()
        Application.DoEvents()

        If ErrorEncounters.Count > 0 Then
            Dim frmErrorProvider As New frmErrorProvider
            frmErrorProvider.lstErrors.BeginUpdate()
            For Each Value As String In ErrorEncounters
                frmErrorProvider.lstErrors.Items.Add(Value)
            Next
            frmErrorProvider.lstErrors.EndUpdate()
            ' Index 0 exists because the list was only filled when ErrorEncounters has entries.
            ' ShowDialog blocks until the user closes the error list.
            frmErrorProvider.lstErrors.SelectedIndex = 0
            frmErrorProvider.ShowDialog()
        End If

        ' For example, a Move with UndoRedoItems True puts its record at the front of UndoItems
        ' and empties RedoItems. With False, the record goes to the front of RedoItems and
        ' UndoItems is left as it is.
        If OperationMode = TheOperationMode.Copy Or OperationMode = TheOperationMode.Delete Or OperationMode = TheOperationMode.Move Then
            If Me.xUndoRedoItems = True Then
                'Handle Undo/Redo objects..
                modForms.frmMain.CurrentUndoRedoItems.UndoItems.Insert(0, Me.UndoRedoItem)
                modForms.frmMain.CurrentUndoRedoItems.RedoItems.Clear()
            Else
                modForms.frmMain.CurrentUndoRedoItems.RedoItems.Insert(0, Me.UndoRedoItem)
            End If


        End If

        ' Called for every mode, including those that add no undo record.
        modForms.frmMain.OrganizeUndoRedo()
    End Sub

#End Region
#End Region
End Class
