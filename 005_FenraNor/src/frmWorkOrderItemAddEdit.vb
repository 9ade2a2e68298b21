' A dialog for adding or editing a single work order item. The caller assigns WorkOrderItem to
' fill the controls, shows the form, and reads the same object back after OK, because btnOK_Click
' is the only place that copies control values into it. The start and end times are optional: in
' each direction, an empty time string goes with an unchecked box. The OK button stays enabled
' only while the task text has a non-blank character.
Imports FenraNor.DataTrack.Components
Imports FenraNor.ColorScheme


Public Class frmWorkOrderItemAddEdit
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.PaintForm()
        SetFormLocation(Me)
    End Sub

#End Region

    ''' <summary>
    ''' Backing field for WorkOrderItem; it stays Nothing until the property is read or assigned.
    ''' </summary>
    Private xWorkOrderItem As WorkOrderItem

    ''' <summary>
    ''' The getter creates an empty item on first read, so in add mode btnOK_Click can fill a new
    ''' object without the caller assigning one. The getter never returns Nothing.
    ''' </summary>
    Public Property WorkOrderItem() As WorkOrderItem
        Get
            If xWorkOrderItem Is Nothing Then
                xWorkOrderItem = New WorkOrderItem
            End If
            Return xWorkOrderItem
        End Get
        Set(ByVal Value As WorkOrderItem)
            xWorkOrderItem = Value

            ' Assigning Nothing leaves the controls as they are, and the next read creates a fresh
            ' item.
            If Not Value Is Nothing Then
                txtItemDate.Value = CDate(Value.Item_Date)
                txtItemDetails.Text = DecodeString(Value.Item_Details)
                txtItemTask.Text = Value.Item_Task
                txtTechnician.Text = Value.Item_Technician

                ' An empty string means no start time. For example, "" unchecks chkStart and
                ' leaves txtTime1 at its current value, while a stored time checks the box and
                ' chkStart_CheckedChanged enables the picker.
                If (Value.Item_Time1 = "") Then
                    chkStart.Checked = False

                Else
                    chkStart.Checked = True
                    txtTime1.Text = Value.Item_Time1
                End If

                If (Value.Item_Time2 = "") Then
                    chkEnd.Checked = False

                Else
                    chkEnd.Checked = True
                    txtTime2.Text = Value.Item_Time2
                End If
            End If
        End Set
    End Property

#Region "Interface Functionality (Paint Form, Resize)"
    Public Sub PaintForm()
        'Paint Main Form
        Me.BackColor = Color_BackColor

        'Paint pnlHeader
        lblheader.ForeColor = Color.White
        pnlHeader.BackColor = Color_MainColor

        'Paint Panels
        pnlSep.BackColor = Color_MainColor
        pnlSide.BackColor = Color_SubColor
        pnlSep.BackColor = Color_SubColor
        CtrlVerticalSeparator1.BackColor = Color_SubColor

    End Sub
#End Region

#Region "Dynamic Error Checking - Buttons"
    ''' <summary>
    ''' Only the task is required. A task of "   " trims to length 0, so OK is disabled.
    ''' </summary>
    Public Sub CheckFeatures()
        If txtItemTask.Text.Trim().Length > 0 Then
            btnOK.Enabled = True
        Else
            btnOK.Enabled = False
        End If
    End Sub
#End Region

    Private Sub frmWorkOrderItemAddEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PaintForm()
        txtItemTask.Select()
    End Sub

    Private Sub frmWorkOrderItemAddEdit_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

    ''' <summary>
    ''' The picker and its label follow the checkbox, so only a checked time can be edited.
    ''' </summary>
    Private Sub chkStart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStart.CheckedChanged
        txtTime1.Enabled = chkStart.Checked
        lblStart.Enabled = chkStart.Checked
    End Sub

    Private Sub chkEnd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnd.CheckedChanged
        lblFinish.Enabled = chkEnd.Checked
        txtTime2.Enabled = chkEnd.Checked
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtItemTask_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemTask.TextChanged
        CheckFeatures()
    End Sub

    Private Sub txtItemDetails_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemDetails.TextChanged
        CheckFeatures()
    End Sub

    Private Sub txtTechnician_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        CheckFeatures()
    End Sub

    ''' <summary>
    ''' The task check repeats CheckFeatures so that a blank task is never written. When no item was
    ''' assigned, these writes go to the item the getter creates.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not btnOK.Enabled Then Exit Sub

        If txtItemTask.Text.Trim().Length = 0 Then
            Exit Sub
        End If

        WorkOrderItem.Item_Date = txtItemDate.Value
        WorkOrderItem.Item_Details = EncodeString(txtItemDetails.Text)
        WorkOrderItem.Item_Task = txtItemTask.Text
        WorkOrderItem.Item_Technician = txtTechnician.Text

        ' An unchecked box saves "", which the setter later reads as no time, so saving and
        ' reopening keep the same checkbox state.
        If chkStart.Checked Then
            WorkOrderItem.Item_Time1 = FormatDateTime(txtTime1.Value, DateFormat.LongTime)
        Else
            WorkOrderItem.Item_Time1 = ""
        End If

        If chkEnd.Checked Then
            WorkOrderItem.Item_Time2 = FormatDateTime(txtTime2.Value, DateFormat.LongTime)
        Else
            WorkOrderItem.Item_Time2 = ""
        End If

        ' Setting DialogResult closes the form when it is shown modally, and tells the caller to
        ' read WorkOrderItem.
        Me.DialogResult = DialogResult.OK

    End Sub

    ''' <summary>
    ''' Cancel leaves the item as it was, since fields are copied only on OK.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub lstTechnicians_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
