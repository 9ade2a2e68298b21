Imports FenraNor.ColorScheme
Imports FenraNor.DataTrack.Core
Imports FenraNor.DataTrack.Components
Imports System.ComponentModel
Imports System.IO

''' <summary>
''' Opens one work order that was exported to a file for offline editing, lets the user edit it
''' within the permissions stored with it, and writes it back to the same file. The Load handler
''' reads the file through GetOfflineExtension, applies the user's restrictions with
''' RenderRestrictionSettings, and then fills the controls with RenderWorkOrder, so that order
''' matters. Every edit handler clears CurrentChangesSaved and calls CheckIfFilled, and those two
''' decide whether btnOK is enabled. Edit copies the permitted fields back into CurrentWorkOrder and
''' calls Save, which serializes the user and the order together. The Closing handler uses the same
''' saved flag to ask about unsaved edits.
''' </summary>
Public Class frmOfflineExtension
    Inherits System.Windows.Forms.Form

#Region " Constructor "
    Public Sub New(ByVal Path As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Laid out in its designer font and sized to the screen below: no font scaling on load
        ' (where Tahoma is missing, e.g. Mono, it widened the window off the screen).
        Me.AutoScale = False

        'Add any initialization after the InitializeComponent() call

        'Colors
        modColorScheme.DetermineTheme()
        ' Panels are coloured after the theme is determined, because PaintForm reads the Color_
        ' values that the theme sets.
        PaintForm()
        ' The window first covers the primary screen's working area from its top-left corner, and
        ' SetFormLocation runs after that.
        Me.Location = New Point(0, 0)
        Me.Size = New Size(System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width, System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height)
        SetFormLocation(Me)

        ' Only the path is stored here; the file is read later, in the Load handler.
        CurrentPath = Path
        ctrlWorkOrderInformation.WorkOrderParent = Me
    End Sub
#End Region

#Region " Properties "
    Private xCurrentWorkOrder As WorkOrder
    ''' <summary>
    ''' Starts as a new User, so CurrentUser is not Nothing before the file is read, and it is
    ''' replaced only if reading succeeds.
    ''' </summary>
    Private xCurrentUser As New User
    ''' <summary>
    ''' True means the controls match the file. It starts True, so a window whose file failed to
    ''' load does not prompt on close.
    ''' </summary>
    Private xCurrentCurrentChangesSaved As Boolean = True
    Private xCurrentPath As String

    ''' <summary>
    ''' Besides storing the flag, the setter drives btnOK, but only when summary, priority, status
    ''' and problem description are all filled in. For example, setting it to False with an empty
    ''' summary leaves btnOK as it was.
    ''' </summary>
    Public Property CurrentChangesSaved() As Boolean
        Get
            Return xCurrentCurrentChangesSaved
        End Get
        Set(ByVal value As Boolean)
            xCurrentCurrentChangesSaved = value
            If Me.txtSummary.Text.Trim.Length > 0 And Me.lstPriority.SelectedIndex > -1 And Me.lstStatus.SelectedIndex > -1 And Me.txtProblemDescription.Text.Trim.Length > 0 Then
                Select Case value
                    Case True
                        btnOK.Enabled = False
                    Case False
                        btnOK.Enabled = True
                End Select
            End If
        End Set
    End Property

    Public Property CurrentWorkOrder() As WorkOrder
        Get
            Return xCurrentWorkOrder
        End Get
        Set(ByVal value As WorkOrder)
            xCurrentWorkOrder = value
        End Set
    End Property

    Public Property CurrentUser() As User
        Get
            Return xCurrentUser
        End Get
        Set(ByVal value As User)
            xCurrentUser = value
        End Set
    End Property

    Public Property CurrentPath() As String
        Get
            Return xCurrentPath
        End Get
        Set(ByVal value As String)
            xCurrentPath = value
        End Set
    End Property

    ''' <summary>
    ''' Decides whether btnOK is enabled. All four required fields must be filled in and there must
    ''' be unsaved changes. Dates and charge may be empty, but if they contain text it must parse.
    ''' For example, a charge of "abc" disables the button, while an empty charge leaves it alone.
    ''' Any exception here also disables the button.
    ''' </summary>
    Public Sub CheckIfFilled()
        Try
            If Me.txtSummary.Text.Trim.Length > 0 And Me.lstPriority.SelectedIndex > -1 And Me.lstStatus.SelectedIndex > -1 And Me.txtProblemDescription.Text.Trim.Length > 0 Then

                ' Reads the flag that the calling handler has just set to False, so on an edit
                ' this normally enables the button before the validity checks below.
                If CurrentChangesSaved = True Then
                    Me.btnOK.Enabled = False
                Else
                    Me.btnOK.Enabled = True
                End If

                ' The date-assigned check runs after the saved-state decision, so an unparseable
                ' date overrides the enable above.
                If Me.txtDate.Text.Trim.Length > 0 AndAlso IsDate(Me.txtDate.Text) = False Then
                    Me.btnOK.Enabled = False
                End If

                If Me.ctrlWorkOrderInformation.txtDate2.Text.Trim.Length > 0 AndAlso IsDate(Me.ctrlWorkOrderInformation.txtDate2.Text) = False Then
                    Me.btnOK.Enabled = False
                End If

                If Me.ctrlWorkOrderInformation.txtCharge.Text.Trim.Length > 0 Then
                    If IsNumeric(Me.ctrlWorkOrderInformation.txtCharge.Text) = False Then
                        Me.btnOK.Enabled = False
                    End If
                End If

            Else
                Me.btnOK.Enabled = False

            End If


        Catch ex As Exception
            Me.btnOK.Enabled = False

        End Try
    End Sub
#End Region

#Region " Methods "
    ''' <summary>
    ''' Called from the constructor and from every Paint event, so the theme colours are applied
    ''' again each time the form repaints.
    ''' </summary>
    Public Sub PaintForm()
        Me.pnlManagement_WorkOrderInformation.BackColor = Color_MainColor
        Me.pnlMidRequester.BackColor = Color_MiddlePanel
        Me.pnlMidTechnician.BackColor = Color_MiddlePanel
        Me.pnlMidApproved.BackColor = Color_MiddlePanel
        Me.pnlMidSecurity.BackColor = Color_MiddlePanel
        Me.pnlSide.BackColor = Color_SubColor
        Me.pnlSep.BackColor = Color_SubColor
        Me.BackColor = Color_FormBackColor
    End Sub

    ''' <summary>
    ''' Reads the whole file, runs it through Encode with the same key string that Save uses, and
    ''' deserializes the result as an OfflineExtension. Any failure is swallowed, and
    ''' CurrentWorkOrder stays Nothing, which makes RenderWorkOrder do nothing.
    ''' </summary>
    Public Sub GetOfflineExtension()
        Try
            Dim TheReader As TextReader = New StreamReader(CurrentPath)
            Dim TheString As String = Encode(TheReader.ReadToEnd, "YOUR_ASSEMBLY_SECURITY_KEY")
            ' The reader is closed before deserializing, so the file is free again for a later
            ' Save to overwrite.
            TheReader.Close()
            Dim ext As OfflineExtension = CType(GetDeserializedClass(TheString, GetType(OfflineExtension)), OfflineExtension)

            CurrentWorkOrder = ext.WorkOrder
            CurrentUser = ext.User
        Catch ex As Exception

        End Try
    End Sub

#Region " Saving "

    ''' <summary>
    ''' Runs only if the four required fields are filled in. Each field is copied into the order
    ''' only when the matching Allow_ flag is set, so fields the user may not edit keep their loaded
    ''' values even if the control shows other text.
    ''' </summary>
    Public Sub Edit()
        Cursor.Current = Cursors.WaitCursor
        If Me.txtSummary.Text.Trim.Length > 0 And Me.lstPriority.SelectedIndex > -1 And Me.lstStatus.SelectedIndex > -1 And Me.txtProblemDescription.Text.Trim.Length > 0 Then

            With CurrentWorkOrder

                If CurrentUser.User_SecurityRestrictions.Allow_editSummary = True Then
                    .WoSummary = Me.txtSummary.Text
                End If
                If CurrentUser.User_SecurityRestrictions.Allow_editPriority = True Then
                    .WoPriority = CType(Me.lstPriority.SelectedIndex, TheWorkOrderPriority)
                End If
                If CurrentUser.User_SecurityRestrictions.Allow_editStatus = True Then
                    .WoStatus = CType(Me.lstStatus.SelectedIndex, TheWorkOrderStatus)
                End If
                If CurrentUser.User_SecurityRestrictions.Allow_editDateAssigned = True Then
                    .WoDateAssigned = Me.txtDate.Text
                End If
                If CurrentUser.User_SecurityRestrictions.Allow_editProblemDescription = True Then
                    ' Problem and resolution texts go through EncodeString here, and
                    ' RenderWorkOrder reverses this with DecodeString.
                    .WoProblemDescription = dtFunctions.EncodeString(Me.txtProblemDescription.Text)
                End If
                If CurrentUser.User_SecurityRestrictions.Allow_editDateCompleted = True Then
                    .WoDateCompleted = Me.ctrlWorkOrderInformation.txtDate2.Text
                End If
                If CurrentUser.User_SecurityRestrictions.Allow_editHours = True Then
                    .WoHours = Me.ctrlWorkOrderInformation.txtHours.Text
                End If
                If CurrentUser.User_SecurityRestrictions.Allow_editProblemResolution = True Then
                    .WoProblemResolution = dtFunctions.EncodeString(Me.ctrlWorkOrderInformation.txtResolutionDescription.Text)
                End If
                If CurrentUser.User_SecurityRestrictions.Allow_modifyDirectories = True Then
                    .WoPath = Me.txtDirectory.Text
                End If
                If CurrentUser.User_SecurityRestrictions.Allow_approveWorkOrder = True Then
                    .WoApproved = Me.chkApproved.Checked
                End If
                If CurrentUser.User_SecurityRestrictions.Allow_editCharge = True Then
                    .WoCharge = Me.ctrlWorkOrderInformation.txtCharge.Text
                End If
                If CurrentUser.User_SecurityRestrictions.Allow_editRequester = True Then
                    .WoRequester = Me.txtRequesterName.Text
                End If
                If CurrentUser.User_SecurityRestrictions.Allow_editLocation = True Then
                    .WoLocation = Me.txtLocation.Text
                End If
                If CurrentUser.User_SecurityRestrictions.Allow_editDepartment = True Then
                    .WoDepartment = Me.txtDepartment.Text
                End If
                Dim i As DraderelListBoxItem
                Dim wi As WorkOrderItem
                ' The item collection is rebuilt from the list box every time, so items removed in
                ' the control are dropped. Each list entry's Tag holds the WorkOrderItem.
                CurrentWorkOrder.WoItems.Clear()
                For Each i In Me.ctrlWorkOrderInformation.lstItems.Items
                    wi = CType(i.Tag, WorkOrderItem)
                    CurrentWorkOrder.WoItems.Add(i.Tag)
                Next
                ' The modified time is stamped before saving, so the file records when the edit
                ' was made.
                .WoProperties.Wo_DateModified = Now
                ' The Save result becomes the saved flag. A failed write leaves it False, which
                ' keeps btnOK enabled and makes closing ask again.
                Me.CurrentChangesSaved = Save()


            End With

        End If
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Overwrites the file at CurrentPath, because append is False. The user and the order are
    ''' written together as one serialized, encoded OfflineExtension, in the form
    ''' GetOfflineExtension reads back. On any error it shows the message and returns False instead
    ''' of throwing.
    ''' </summary>
    Public Function Save() As Boolean
        Try
            Dim TheWriter As TextWriter = New StreamWriter(CurrentPath, False)

            Dim ext As New OfflineExtension
            ext.User = CurrentUser
            ext.WorkOrder = CurrentWorkOrder
            TheWriter.Write(dtFunctions.Encode(GetSerializedClass(ext, ext.GetType), "YOUR_ASSEMBLY_SECURITY_KEY"))
            TheWriter.Close()

            Return True

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return False

        End Try


    End Function

#End Region

    ''' <summary>
    ''' Fills the controls from the loaded order. Each assignment fires the TextChanged or
    ''' SelectedIndexChanged handlers, which mark the form unsaved, so the flag is reset to True at
    ''' the end.
    ''' </summary>
    Public Sub RenderWorkOrder()
        If CurrentWorkOrder IsNot Nothing Then
            With CurrentWorkOrder
                Me.Text = "Offline Work Order #" & .WoId
                Me.lblImportedRestrictions.Text = "Imported Restrictions From: " & CurrentUser.User_Name
                Me.txtSummary.Text = .WoSummary
                ' The status enum is used directly as the list index, and priority likewise below,
                ' which is the same mapping Edit uses in reverse.
                Me.lstStatus.SelectedIndex = .WoStatus
                Me.txtDate.Text = .WoDateAssigned
                Me.txtProblemDescription.Text = dtFunctions.DecodeString(.WoProblemDescription)
                Me.ctrlWorkOrderInformation.txtDate2.Text = .WoDateCompleted
                Me.ctrlWorkOrderInformation.txtHours.Text = .WoHours
                ' The charge is shown formatted as currency. Edit later writes back whatever text
                ' the box holds, including that formatting.
                Me.ctrlWorkOrderInformation.txtCharge.Text = Format(dtFunctions.FormatDataBaseText(.WoCharge, False), "currency")
                Me.ctrlWorkOrderInformation.txtResolutionDescription.Text = dtFunctions.DecodeString(.WoProblemResolution)
                Me.pnlJobInformation.Enabled = True
                Me.ctrlWorkOrderInformation.Enabled = True
                Me.btnOK.Enabled = True
                Me.btnPrint.Enabled = True
                Me.lstPriority.SelectedIndex = CInt(.WoPriority)
                Me.txtDirectory.Text = .WoPath
                Me.txtTechnicianName.Text = CurrentWorkOrder.GenerateTechnicianString(True)
                Me.txtRequesterName.Text = CurrentWorkOrder.WoRequester
                Me.txtDepartment.Text = CurrentWorkOrder.WoDepartment
                Me.txtLocation.Text = CurrentWorkOrder.WoLocation
                Me.chkApproved.Checked = CurrentWorkOrder.WoApproved
                Dim wi As WorkOrderItem
                ' Items are appended to the control's list, which Edit later treats as the full
                ' item set.
                For Each wi In .WoItems
                    Me.ctrlWorkOrderInformation.AddItemToListView(wi)
                Next
                Me.CurrentChangesSaved = True
            End With

            Me.btnClose.Enabled = True
            Me.pnlMain.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Maps each Allow_ flag to its control: text boxes become read-only and list boxes or buttons
    ''' are disabled. Approval is controlled through its whole panel.
    ''' </summary>
    Public Sub RenderRestrictionSettings()
        With CurrentUser.User_SecurityRestrictions
            Me.txtSummary.ReadOnly = Not .Allow_editSummary
            Me.lstStatus.Enabled = .Allow_editStatus
            Me.lstPriority.Enabled = .Allow_editPriority
            Me.txtProblemDescription.ReadOnly = Not .Allow_editProblemDescription
            Me.ctrlWorkOrderInformation.btnBrowseDate1.Enabled = .Allow_editDateCompleted
            Me.ctrlWorkOrderInformation.txtHours.Enabled = .Allow_editHours
            Me.ctrlWorkOrderInformation.txtResolutionDescription.ReadOnly = Not .Allow_editProblemResolution
            Me.ctrlWorkOrderInformation.txtCharge.ReadOnly = Not .Allow_editCharge
            Me.txtDate.ReadOnly = Not .Allow_editDateAssigned
            Me.ctrlWorkOrderInformation.txtDate2.ReadOnly = Not .Allow_editDateCompleted
            Me.txtRequesterName.Enabled = .Allow_editRequester
            Me.txtLocation.ReadOnly = Not .Allow_editLocation
            Me.txtDepartment.Enabled = .Allow_editDepartment
            Me.btnBrowseDate.Enabled = .Allow_editDateAssigned
            Me.pnlMidApproved.Enabled = .Allow_approveWorkOrder
        End With
    End Sub

#End Region

#Region " Events "

    ''' <summary>
    ''' Load, apply restrictions, then render. Restrictions come from the user stored in the file,
    ''' so they can only be applied after GetOfflineExtension.
    ''' </summary>
    Private Sub frmOfflineExtension_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetOfflineExtension()
        RenderRestrictionSettings()
        RenderWorkOrder()
        ' Selecting the first display mode fires lstDisplay_SelectedIndexChanged, which sets the
        ' information control's initial mode.
        Me.lstDisplay.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Asks only when there are unsaved changes. Yes tries Edit and ends the whole application only
    ''' if the save took effect. No ends the application without saving. Cancel keeps the window
    ''' open.
    ''' </summary>
    Private Sub frmOfflineExtension_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        If CurrentChangesSaved = False Then
            Select Case MessageBox.Show("Would you like to save changes to this work order?", Application.ProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case DialogResult.Yes
                    Cursor.Current = Cursors.WaitCursor
                    ' Edit is skipped when btnOK is disabled, for example when a date does not
                    ' parse. In that case the flag stays False and the close is cancelled below.
                    If Me.btnOK.Enabled = True Then Edit()
                    Cursor.Current = Cursors.Default
                    ' Nothing was saved (a field is not valid, or the file could not be written):
                    ' the window stays open with the edits.
                    If CurrentChangesSaved = False Then
                        e.Cancel = True
                        Exit Sub
                    End If
                    End

                Case DialogResult.No
                    End

                Case DialogResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Splits the height between the top panel and the rest. For example, a height of 810 gives
    ''' pnlTop (810 - 10) / 2 = 400.
    ''' </summary>
    Private Sub frmOfflineExtension_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.pnlTop.Height = CInt((Me.Height - 10) / 2)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor.Current = Cursors.WaitCursor
        ' Checks the Enabled state again, so a click can only save when CheckIfFilled currently
        ' allows it.
        If Me.btnOK.Enabled = True Then Edit()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The item list control is passed along with the order, so printing uses the items shown
        ' on screen.
        If Me.btnPrint.Enabled = True Then PrintExport.print_WorkOrder(CurrentWorkOrder, Me.ctrlWorkOrderInformation.lstItems)
    End Sub

    Private Sub txtSummary_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSummary.TextChanged
        CurrentChangesSaved = False
        CheckIfFilled()
    End Sub

    Private Sub txtDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDate.TextChanged
        CurrentChangesSaved = False
        CheckIfFilled()
    End Sub

    Private Sub txtProblemDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProblemDescription.TextChanged
        CurrentChangesSaved = False
        CheckIfFilled()
    End Sub

    ''' <summary>
    ''' Marks the form unsaved without running CheckIfFilled. btnOK changes only through the flag
    ''' setter, and only when the required fields are filled.
    ''' </summary>
    Private Sub txtDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDirectory.TextChanged
        CurrentChangesSaved = False
    End Sub

    Private Sub txtCharge_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub

    Private Sub lstStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstStatus.SelectedIndexChanged
        CurrentChangesSaved = False
        CheckIfFilled()
    End Sub

    Private Sub lstPriority_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPriority.SelectedIndexChanged
        CurrentChangesSaved = False
        CheckIfFilled()
    End Sub

    Private Sub lstDisplay_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDisplay.SelectedIndexChanged
        ' The list index is cast straight to the mode enum, so the list order must match the enum
        ' order.
        ctrlWorkOrderInformation.WorkOrderInformationMode = CType(lstDisplay.SelectedIndex, TheWorkOrderInformationMode)
    End Sub

    Private Sub txtRequesterName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRequesterName.TextChanged
        CurrentChangesSaved = False
        CheckIfFilled()
    End Sub

    Private Sub txtLocation_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLocation.TextChanged
        CurrentChangesSaved = False
        CheckIfFilled()
    End Sub

    ''' <summary>
    ''' Does nothing unless the user may edit the date assigned. The calendar opens on the current
    ''' date when the box holds a valid one.
    ''' </summary>
    Private Sub btnBrowseDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseDate.Click
        If CurrentUser.User_SecurityRestrictions.Allow_editDateAssigned = True Then
            Cursor.Current = Cursors.WaitCursor
            Dim f As New frmDatePicker
            If txtDate.Text.Trim.Length <> 0 AndAlso IsDate(txtDate.Text) Then
                f.monthCalendar.SelectionStart = CDate(txtDate.Text)
                f.monthCalendar.SelectionEnd = CDate(txtDate.Text)
            End If
            f.ShowDialog()
            Dim dt As Date = f.ReturnDate
            ' Nothing for a Date is its default value, so a picker that returns no date leaves the
            ' text unchanged. A new date fires txtDate_TextChanged, which marks the form unsaved.
            If dt <> Nothing Then
                txtDate.Text = CStr(f.ReturnDate)
            End If
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub chkApproved_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkApproved.CheckedChanged
        CurrentChangesSaved = False
        CheckIfFilled()
    End Sub

#End Region


    Private Sub lblViewRestrictions_LinkClicked(ByVal Sender As Object)
    End Sub

    ''' <summary>
    ''' Re-applies the theme colours on every repaint of the form.
    ''' </summary>
    Private Sub frmOfflineExtension_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Me.PaintForm()
    End Sub

    Private Sub txtDepartment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDepartment.TextChanged
        CurrentChangesSaved = False
        CheckIfFilled()
    End Sub
End Class
