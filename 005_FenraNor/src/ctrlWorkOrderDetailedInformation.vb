' A user control that shows extra detail for one work order: a comments panel, an items list, a
' completion date, hours, a resolution description and a charge. It does not store any of this
' itself. Every edit reports back through WorkOrderParent, a late-bound object set by the host.
' The host must expose CurrentChangesSaved, CheckIfFilled, CurrentWorkOrder.WoId and CurrentUser,
' and it must be assigned before any handler runs. Items are edited in frmWorkOrderItemAddEdit,
' and each list entry keeps its WorkOrderItem in Tag, so the list itself is the working copy of
' the order's items.
Imports FenraNor.DataTrack.Components

Public Class ctrlWorkOrderDetailedInformation

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Work Order Controller UserControl: Properties, Methods, and Events "

#Region " Properties "

    ''' <summary>
    ''' Starts as Comments, but only the setter moves a panel, so assigning the property is what
    ''' makes the matching panel visible.
    ''' </summary>
    Dim xWorkOrderInformationMode As TheWorkOrderInformationMode = FenraNor.TheWorkOrderInformationMode.Comments
    Public Property WorkOrderInformationMode() As TheWorkOrderInformationMode
        Get
            Return xWorkOrderInformationMode
        End Get
        Set(ByVal Value As TheWorkOrderInformationMode)
            xWorkOrderInformationMode = Value
            ' Any other mode value is stored but leaves the panel order unchanged.
            Select Case Value
                Case TheWorkOrderInformationMode.Comments : pnlComments.BringToFront()
                Case TheWorkOrderInformationMode.Items : pnlItems.BringToFront()
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Typed as Object, so its members are resolved at run time, and a host without them fails only
    ''' when a handler calls them.
    ''' </summary>
    Dim xWorkOrderParent As Object
    Public Property WorkOrderParent() As Object
        Get
            Return xWorkOrderParent
        End Get
        Set(ByVal Value As Object)
            xWorkOrderParent = Value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Builds the display text and appends a new entry carrying the item as its tag. The entry's
    ''' text is the task, a "|" and then a summary. For example, a Time1 of "" and a Time2 of "5:00
    ''' PM" give "Task|Start Time: (None)  Finish: (5:00 PM) for " followed by the long date.
    ''' </summary>
    Public Sub AddItemToListView(ByVal WorkOrderItem As FenraNor.DataTrack.Components.WorkOrderItem)
        Dim x As String
        Dim Time1 As String = (IIf(WorkOrderItem.Item_Time1 = "", "None", WorkOrderItem.Item_Time1))
        Dim Time2 As String = (IIf(WorkOrderItem.Item_Time2 = "", "None", WorkOrderItem.Item_Time2))
        x = WorkOrderItem.Item_Task & "|Start Time: (" & Time1 & ")  Finish: (" & Time2 & ") for " & _
                        FormatDateTime(CDate(WorkOrderItem.Item_Date), DateFormat.LongDate)
        lstItems.Items.Add(New FenraNor.DraderelListBoxItem(x, WorkOrderItem))
        Me.WorkOrderParent.CurrentChangesSaved = False
        lstItems.Refresh()
    End Sub

    ''' <summary>
    ''' Same text as AddItemToListView, but it updates an existing entry in place, replacing both
    ''' its tag and its text, so the list position is kept.
    ''' </summary>
    Public Sub EditItemToListView(ByVal DraderelListBoxItem As FenraNor.DraderelListBoxItem, ByVal WorkOrderItem As FenraNor.DataTrack.Components.WorkOrderItem)
        Dim x As String
        Dim Time1 As String = (IIf(WorkOrderItem.Item_Time1 = "", "None", WorkOrderItem.Item_Time1))
        Dim Time2 As String = (IIf(WorkOrderItem.Item_Time2 = "", "None", WorkOrderItem.Item_Time2))
        x = WorkOrderItem.Item_Task & "|Start Time: (" & Time1 & ")  Finish: (" & Time2 & ") for " & _
                        FormatDateTime(CDate(WorkOrderItem.Item_Date), DateFormat.LongDate)
        DraderelListBoxItem.Tag = WorkOrderItem
        DraderelListBoxItem.Text = x
        Me.WorkOrderParent.CurrentChangesSaved = False
        lstItems.Refresh()
    End Sub

#End Region

#Region " Event Handlers "

    Private Sub btnItemAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItemAdd.Click
        Cursor.Current = Cursors.WaitCursor
        Dim form As New frmWorkOrderItemAddEdit
        ' Reads WoId from the parent, so WorkOrderParent must already have a current work order.
        form.Text = "Add Item for Work Order #" & Me.WorkOrderParent.CurrentWorkOrder.WoId
        form.lblHeader.Text = "Add Item for Work Order #" & Me.WorkOrderParent.CurrentWorkOrder.WoId
        Dim openform As DialogResult = form.ShowDialog()
        ' Cancelling the dialog leaves the list and the saved flag untouched.
        If openform = Windows.Forms.DialogResult.OK Then
            AddItemToListView(form.WorkOrderItem)
        End If
        form.Dispose()
        lstItems.Refresh()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnBrowseDate1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseDate1.Click
        ' Only users with this restriction flag can pick the completion date; for others the
        ' button does nothing.
        If Me.WorkOrderParent.CurrentUser.User_SecurityRestrictions.Allow_editDateCompleted Then
            Cursor.Current = Cursors.WaitCursor
            Dim form As New frmDatePicker
            ' Prefills the calendar only when the box holds a parseable date, otherwise the picker
            ' opens with its own default.
            If txtDate2.Text.Trim.Length <> 0 Then
                If IsDate(txtDate2.Text) Then
                    form.monthCalendar.SelectionStart = CDate(txtDate2.Text)
                    form.monthCalendar.SelectionEnd = CDate(txtDate2.Text)
                End If
            End If
            form.ShowDialog()
            Dim dtReturn As DateTime = form.ReturnDate
            ' A DateTime compared with Nothing is its default value, so this skips the write when
            ' the picker returned no date. Writing txtDate2 fires txtDate2_TextChanged, which
            ' flags the unsaved change.
            If dtReturn <> Nothing Then
                txtDate2.Text = CStr(form.ReturnDate)
            End If
            form.Dispose()
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub txtDate2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDate2.TextChanged
        ' Each field change marks the order unsaved and asks the parent to re-run its filled-in
        ' check.
        WorkOrderParent.CurrentChangesSaved = False
        WorkOrderParent.CheckIfFilled()
    End Sub

    Private Sub txtHours_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHours.ValueChanged
        WorkOrderParent.CurrentChangesSaved = False
        WorkOrderParent.CheckIfFilled()
    End Sub

    Private Sub txtResolutionDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtResolutionDescription.TextChanged
        WorkOrderParent.CurrentChangesSaved = False
        WorkOrderParent.CheckIfFilled()
    End Sub

    Private Sub txtCharge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCharge.TextChanged
        WorkOrderParent.CurrentChangesSaved = False
        WorkOrderParent.CheckIfFilled()
    End Sub

    ''' <summary>
    ''' Errors from formatting are swallowed so leaving the box never raises; the text simply stays
    ''' as typed.
    ''' </summary>
    Private Sub txtCharge_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCharge.Leave
        Try
            txtCharge.Text = Format(txtCharge.Text, "Currency")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Strips the "$" added on Leave so the user edits a bare number. Both this and Leave assign
    ''' Text, so passing through the box can raise TextChanged and mark the order unsaved.
    ''' </summary>
    Private Sub txtCharge_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCharge.Enter
        Try
            If txtCharge.Text.IndexOf("$") > -1 Then
                txtCharge.Text = txtCharge.Text.Replace("$", "")
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lstItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItems.SelectedIndexChanged
        ' Edit and Remove are enabled only while something is selected.
        Dim SelCount As Integer = lstItems.SelectedItems.Count
        If SelCount = 0 Then
            btnItemEdit.Enabled = False
            btnItemRemove.Enabled = False
        Else
            btnItemEdit.Enabled = True
            btnItemRemove.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same flow as btnItemEdit_Click; the dialog gets the entry's tagged item, and on OK
    ''' EditItemToListView rewrites that entry.
    ''' </summary>
    Private Sub lstItems_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItems.DoubleClick
        Cursor.Current = Cursors.WaitCursor
        If lstItems.SelectedItems.Count > 0 Then
            Dim form As New frmWorkOrderItemAddEdit
            form.Text = "Edit Item for Work Order #" & Me.WorkOrderParent.CurrentWorkOrder.WoId
            form.lblHeader.Text = "Edit Item for Work Order #" & Me.WorkOrderParent.CurrentWorkOrder.WoId
            Dim listboxitem As DraderelListBoxItem = CType(lstItems.SelectedItem, DraderelListBoxItem)
            form.WorkOrderItem = CType(listboxitem.Tag, DataTrack.Components.WorkOrderItem)
            Dim openform As DialogResult = form.ShowDialog()
            If openform = Windows.Forms.DialogResult.OK Then
                EditItemToListView(listboxitem, form.WorkOrderItem)
            End If
            form.Dispose()
        End If
        lstItems.Refresh()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnItemEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItemEdit.Click
        Cursor.Current = Cursors.WaitCursor
        If lstItems.SelectedItems.Count > 0 Then
            Dim form As New frmWorkOrderItemAddEdit
            form.Text = "Edit Item for Work Order #" & Me.WorkOrderParent.CurrentWorkOrder.WoId
            form.lblHeader.Text = "Edit Item for Work Order #" & Me.WorkOrderParent.CurrentWorkOrder.WoId
            Dim listboxitem As DraderelListBoxItem = CType(lstItems.SelectedItem, DraderelListBoxItem)
            form.WorkOrderItem = CType(listboxitem.Tag, DataTrack.Components.WorkOrderItem)
            Dim openform As DialogResult = form.ShowDialog()
            If openform = Windows.Forms.DialogResult.OK Then
                EditItemToListView(listboxitem, form.WorkOrderItem)
            End If
            form.Dispose()
        End If
        lstItems.Refresh()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnItemRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItemRemove.Click
        If btnItemRemove.Enabled = True Then
            If lstItems.SelectedItems.Count > 0 Then
                ' Only the single SelectedItem is removed, and the changes-saved flag is cleared
                ' only when the user confirms with Yes.
                Dim x As DialogResult = MessageBox.Show("Are you sure you'd like to remove the selected item?", _
                    Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If x = Windows.Forms.DialogResult.Yes Then
                    lstItems.Items.Remove(lstItems.SelectedItem)
                    Me.WorkOrderParent.CurrentChangesSaved = False
                End If
            End If
        End If
    End Sub

#End Region

#End Region

End Class
