' Shows one work order read-only, fetched from the source chosen by the retrieval type: shadow
' copy, recycle bin, standard, cached restore copy or archive. On Load the form sets its caption
' and revert button, then GetWorkOrder reads the order on a worker thread and Invoke hands the
' result back to the UI thread, where ShowWorkOrder fills the text boxes and item list. The caller
' must set WorkOrderID, the shadow copy ID and date, or the archive name before the form loads,
' because Load starts the read. For the two shadow copy types, the revert button closes this form
' and opens frmRevertRestore.
Option Explicit On 
Imports System.Resources
Imports System.Threading
Public Class frmWorkOrderDetails

    ''' <summary>
    ''' The retrieval type is stored only after InitializeComponent. The ID and shadow copy values
    ''' still have to be set through the properties before the form is shown.
    ''' </summary>
    Public Sub New(ByVal WorkOrderRetrievalType As TheRetrievalType)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Call SetFormLocation(Me)

        'Add any initialization after the InitializeComponent() call
        Me.WorkOrder_RetrievalType = WorkOrderRetrievalType
    End Sub
    ''' <summary>
    ''' Fixes the type to Archived. WorkOrderID must still be set, because the archive read passes
    ''' both the name and the ID. Unlike the other constructor, this one does not call
    ''' SetFormLocation.
    ''' </summary>
    Public Sub New(ByVal Archive_Name As String)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.WorkOrder_RetrievalType = TheRetrievalType.Archived '4
        Me.WorkOrder_Archive_Name = Archive_Name
    End Sub

#Region "Public Properties"
    Private xWorkOrder_ShadowCopyID As Integer
    Private xWorkOrderId As Integer
    ''' <summary>
    ''' Written on the worker thread in xGetWorkOrder and read on the UI thread in ShowWorkOrder.
    ''' Invoke waits for ShowWorkOrder, so the assignment always comes before the read.
    ''' </summary>
    Private xWorkOrder As FenraNor.DataTrack.Components.WorkOrder
    Private xWorkOrder_ShadowCopyDate As Date
    ''' <summary>
    ''' Used when a caller sets no type. Both constructors overwrite it.
    ''' </summary>
    Private xWorkOrder_RetrievalType As TheRetrievalType = TheRetrievalType.ShadowCopy
    Private xWorkOrder_Archive_Name As String
    Public Property WorkOrder_RetrievalType() As TheRetrievalType
        Get
            Return xWorkOrder_RetrievalType
        End Get
        Set(ByVal Value As TheRetrievalType)
            xWorkOrder_RetrievalType = Value
        End Set
    End Property
    Public Property WorkOrderID() As Integer
        Get
            Return xWorkOrderId
        End Get
        Set(ByVal Value As Integer)
            xWorkOrderId = Value
        End Set
    End Property
    Public Property WorkOrder() As FenraNor.DataTrack.Components.WorkOrder
        Get
            Return xWorkOrder
        End Get
        Set(ByVal Value As FenraNor.DataTrack.Components.WorkOrder)
            xWorkOrder = Value
        End Set
    End Property
    Public Property WorkOrder_ShadowCopyID() As Integer
        Get
            Return xWorkOrder_ShadowCopyID
        End Get
        Set(ByVal Value As Integer)
            xWorkOrder_ShadowCopyID = Value
        End Set
    End Property
    Public Property WorkOrder_ShadowCopyDate() As Date
        Get
            Return xWorkOrder_ShadowCopyDate
        End Get
        Set(ByVal Value As Date)
            xWorkOrder_ShadowCopyDate = Value
        End Set
    End Property
    Public Property WorkOrder_Archive_Name() As String
        Get
            Return xWorkOrder_Archive_Name
        End Get
        Set(ByVal Value As String)
            xWorkOrder_Archive_Name = Value
        End Set
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' Returns at once. The form stays empty until the worker thread finishes and ShowWorkOrder
    ''' runs through Invoke.
    ''' </summary>
    Public Sub GetWorkOrder()
        Dim newThread As Thread = New Thread(New ThreadStart(AddressOf xGetWorkOrder))
        newThread.Start()
    End Sub
    Private Sub xGetWorkOrder()
        Try
            ' Only the two WorkOrder_Retrieve calls take this value. The shadow copy and archive
            ' paths never pass it, so it stays True and they never produce the error message.
            Dim ResponseType As TheRequestResponse = TheRequestResponse.[True]
            ' If the type matches no case, xWorkOrder keeps whatever it held before, usually
            ' Nothing, and ShowWorkOrder then leaves the fields blank.
            Select Case Me.WorkOrder_RetrievalType
                Case FenraNor.TheRetrievalType.ShadowCopy
                    xWorkOrder = FenraNor.DataTrack.RemoteAccess.Service.modService.WorkOrder_GetShadowCopyWorkOrder(Me.WorkOrder_ShadowCopyID)
                Case FenraNor.TheRetrievalType.RecycleBin
                    xWorkOrder = FenraNor.DataTrack.RemoteAccess.Service.modService.WorkOrder_Retrieve(Me.WorkOrderID, ResponseType)
                Case FenraNor.TheRetrievalType.Standard
                    xWorkOrder = FenraNor.DataTrack.RemoteAccess.Service.modService.WorkOrder_Retrieve(Me.WorkOrderID, ResponseType)
                Case FenraNor.TheRetrievalType.ShadowCopy_Restore
                    xWorkOrder = FenraNor.DataTrack.RemoteAccess.Service.modService.WorkOrder_GetShadowCopyWorkOrder(Me.WorkOrder_ShadowCopyID)
                Case FenraNor.TheRetrievalType.Archived
                    xWorkOrder = FenraNor.DataTrack.RemoteAccess.Service.modService.Archive_RetrieveWorkOrder(Me.WorkOrder_Archive_Name, Me.WorkOrderID)
            End Select
            ' Controls may only be touched from the thread that created them, so filling is handed
            ' to the UI thread. Invoke throws if the form's handle is already gone.
            Me.Invoke(New ShowWorkOrderDelegate(AddressOf ShowWorkOrder), New Object() {ResponseType})
        Catch ex As Exception
            ' The window was closed before the read ended; nothing is left to fill.
        End Try
    End Sub
    Private Delegate Sub ShowWorkOrderDelegate(ByVal ResponseType As TheRequestResponse)
    ''' <summary>
    ''' A response other than True hides the form and shows the error text. It does not return, so
    ''' any work order that did come back is still filled into the hidden form.
    ''' </summary>
    Private Sub ShowWorkOrder(ByVal ResponseType As TheRequestResponse)
        Try
            Select Case ResponseType
                Case TheRequestResponse.[True]

                Case Else
                    Me.Hide()
                    ' Lets the hide take effect on screen before the modal message box blocks the
                    ' UI thread.
                    System.Windows.Forms.Application.DoEvents()
                    MessageBox.Show(dtFunctions.ErrorGenerator(ResponseType), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End Select
            If WorkOrder Is Nothing Then
                Exit Sub
            End If
            With WorkOrder
                txtSummary.Text = .WoSummary
                txtStatus.Text = .WoStatus.ToString
                txtDateAssigned.Text = .WoDateAssigned
                txtDateCompleted.Text = .WoDateCompleted
                txtJobDescription.Text = dtFunctions.DecodeString(.WoProblemDescription)
                txtJobResolution.Text = dtFunctions.DecodeString(.WoProblemResolution)
                txtHours.Text = .WoHours

                ' "currency" formats with the current culture. Under en-US, a WoCharge of 12.5
                ' becomes "$12.50".
                txtCharge.Text = Format(.WoCharge, "currency")
                txtTechnicians.Text = .GenerateTechnicianString(True)
                txtRequester.Text = .WoRequester
                txtDepartment.Text = .WoDepartment
                txtLocation.Text = .WoLocation
                txtApproved.Text = .WoApproved.ToString
                txtDirectory.Text = .WoPath
                txtPriority.Text = .WoPriority.ToString
                Dim X As FenraNor.DataTrack.Components.WorkOrderItem
                ' lstItems is not cleared first, so each item is appended after whatever the list
                ' already holds. If one item throws, the catch below shows the message and the
                ' remaining items are skipped.
                For Each X In .WoItems
                    Me.AddItemToListView(X)
                Next
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on Load and again on every Paint, so the tab colors follow whatever modColorScheme
    ''' holds at that moment.
    ''' </summary>
    Public Sub PaintForm()
        Me.tbDirectory.BackColor = ColorScheme.modColorScheme.Color_TabBackColor
        Me.tbGeneral.BackColor = ColorScheme.modColorScheme.Color_TabBackColor
        Me.tbJobDescription.BackColor = ColorScheme.modColorScheme.Color_TabBackColor
        Me.tbJobResolution.BackColor = ColorScheme.modColorScheme.Color_TabBackColor
        Me.tbItems.BackColor = ColorScheme.modColorScheme.Color_TabBackColor
    End Sub
    ''' <summary>
    ''' Builds one display line per item and keeps the item itself with the list entry, so the
    ''' double-click handler can recover it later.
    ''' </summary>
    Public Sub AddItemToListView(ByVal WorkOrderItem As FenraNor.DataTrack.Components.WorkOrderItem)
        Dim t1 As String
        Dim t2 As String
        Dim Item As String
        ' Empty start or finish times show as "None". For example, task "Replace fan" with no
        ' start time and finish "10:30" gives "Replace fan|Start Time: (None)  Finish: (10:30) for
        ' ", followed by Item_Date as a long date.
        If WorkOrderItem.Item_Time1 = "" Then
            t1 = "None"
        Else
            t1 = WorkOrderItem.Item_Time1
        End If
        If WorkOrderItem.Item_Time2 = "" Then
            t2 = "None"
        Else
            t2 = WorkOrderItem.Item_Time2
        End If

        ' CDate throws if Item_Date does not parse as a date. Called from ShowWorkOrder, that
        ' exception goes to its catch.
        Item = WorkOrderItem.Item_Task & "|Start Time: (" & t1 & ")  Finish: (" & t2 & ") for " & FormatDateTime(CDate(WorkOrderItem.Item_Date), DateFormat.LongDate)
        ' The WorkOrderItem passed here is the object that lstItems_DoubleClick later reads back
        ' from the entry's Tag.
        Me.lstItems.Items.Add(New DraderelListBoxItem(Item, WorkOrderItem))
        Me.lstItems.Refresh()

    End Sub
#End Region

#Region "Events"
    ''' <summary>
    ''' The type must be set before Load, because it picks the caption and button here and also
    ''' picks which service call GetWorkOrder makes.
    ''' </summary>
    Private Sub frmShadowCopyDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call PaintForm()
        Select Case Me.WorkOrder_RetrievalType
            Case FenraNor.TheRetrievalType.ShadowCopy
                Me.btnRevert.Text = "&Revert"
                Me.Text = "Shadow Copy Details"
            Case FenraNor.TheRetrievalType.RecycleBin
                ' The recycle bin, standard and archived views hide the button, so btnRevert_Click
                ' acts only for the two shadow copy types. The captions set for hidden buttons are
                ' never seen.
                Me.btnRevert.Visible = False
                Me.btnRevert.Text = "&Restore"
                Me.Text = "Recycle Bin Item Details"
            Case FenraNor.TheRetrievalType.Standard
                Me.btnRevert.Visible = False
                Me.Text = "Work Order Details"
            Case FenraNor.TheRetrievalType.ShadowCopy_Restore
                Me.btnRevert.Text = "&Restore"
                Me.Text = "Cached Work Order Details"
            Case FenraNor.TheRetrievalType.Archived
                Me.btnRevert.Visible = False
                Me.btnRevert.Text = "&Extract"
                Me.Text = "Archived Work Order Details"
        End Select

        Call GetWorkOrder()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
    Private Sub frmShadowCopyDetails_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Call PaintForm()
    End Sub

    ''' <summary>
    ''' The two active cases differ only in the RevertOrRestore value passed to frmRevertRestore.
    ''' </summary>
    Private Sub btnRevert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRevert.Click
        Select Case Me.WorkOrder_RetrievalType
            Case FenraNor.TheRetrievalType.ShadowCopy
                ' Brings the main form forward. TopMost is set and then cleared to force it above
                ' other windows, and only then is this form hidden and closed.
                FenraNor.DataTrack.Forms.modForms.frmMain.Select()
                FenraNor.DataTrack.Forms.modForms.frmMain.BringToFront()
                Application.DoEvents()
                Me.Hide()
                Application.DoEvents()
                FenraNor.DataTrack.Forms.modForms.frmMain.TopMost = True
                FenraNor.DataTrack.Forms.modForms.frmMain.TopMost = False
                ' Reading WorkOrderID and the shadow copy fields after Close still works, because
                ' they are plain fields on this object.
                Me.Close()
                Cursor.Current = Cursors.WaitCursor
                Dim RU As New frmRevertRestore
                RU.ShadowCopy_RestoreRevertType = TheRevertOrRestore.Revert
                RU.WorkOrder_Id = Me.WorkOrderID
                RU.ShadowCopy_Id = Me.xWorkOrder_ShadowCopyID
                ' Joins the long date and long time of the shadow copy moment, separated by ", ".
                RU.lblDate.Text = FormatDateTime(Me.WorkOrder_ShadowCopyDate, DateFormat.LongDate) & ", " & FormatDateTime(Me.WorkOrder_ShadowCopyDate, DateFormat.LongTime)
                RU.ShowDialog()
                Cursor.Current = Cursors.Default
            Case FenraNor.TheRetrievalType.RecycleBin
                'Recycle Bin Restore
            Case FenraNor.TheRetrievalType.ShadowCopy_Restore
                FenraNor.DataTrack.Forms.modForms.frmMain.Select()
                FenraNor.DataTrack.Forms.modForms.frmMain.BringToFront()
                Application.DoEvents()
                Me.Hide()
                Application.DoEvents()
                FenraNor.DataTrack.Forms.modForms.frmMain.TopMost = True
                FenraNor.DataTrack.Forms.modForms.frmMain.TopMost = False
                Me.Close()
                Cursor.Current = Cursors.WaitCursor
                Dim RU As New frmRevertRestore
                RU.ShadowCopy_RestoreRevertType = TheRevertOrRestore.Restore
                RU.WorkOrder_Id = Me.WorkOrderID
                RU.ShadowCopy_Id = Me.xWorkOrder_ShadowCopyID
                RU.lblDate.Text = FormatDateTime(Me.WorkOrder_ShadowCopyDate, DateFormat.LongDate) & ", " & FormatDateTime(Me.WorkOrder_ShadowCopyDate, DateFormat.LongTime)
                RU.ShowDialog()
                Cursor.Current = Cursors.Default
            Case FenraNor.TheRetrievalType.Archived
        End Select
    End Sub

    Private Sub lstItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItems.SelectedIndexChanged
    End Sub

    Private Sub lstItems_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItems.DoubleClick
        ' Opens the viewer only when exactly one entry is selected.
        If Me.lstItems.SelectedItems.Count = 1 Then
            Cursor.Current = Cursors.WaitCursor
            If Me.lstItems.SelectedItems.Count > 0 Then
                Dim R As New frmWorkOrderItemAddEdit
                R.Text = "View Item for Work Order #" & Me.WorkOrder.WoId
                R.lblheader.Text = "View Item for Work Order #" & Me.WorkOrder.WoId
                Dim I As DraderelListBoxItem
                I = CType(Me.lstItems.SelectedItem, DraderelListBoxItem)
                ' Recovers the WorkOrderItem that AddItemToListView stored with the entry.
                R.WorkOrderItem = CType(I.Tag, FenraNor.DataTrack.Components.WorkOrderItem)
                ' Disabling the main panel makes the add/edit dialog view-only.
                R.pnlMain.Enabled = False
                R.ShowDialog()
                ' ShowDialog does not dispose the form when it closes, so the dialog is disposed
                ' here.
                R.Dispose()
            End If
            Me.lstItems.Refresh()
            Cursor.Current = Cursors.Default

        End If

    End Sub
#End Region


End Class
