' A dialog that lists the work-order and user tabs in the main window that have unsaved changes,
' then saves the selected ones, leaves them unsaved, or cancels. Load tags each list item with its
' tab's control, and the Yes handler passes each selected item to ManageSavingWorkOrders or
' ManageSavingUsers according to that tag's type. Failed saves are stored in ErrorEncounters as
' "label|message" strings, and the Closing handler shows them in an error dialog. Only an
' incomplete new work order that the user chooses to keep can set DialogResult to Cancel, and this
' stops the remaining saves.
Partial Public Class frmSaveChanges
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' PaintForm colours the panel and separator built by the designer, so it must run after
        ' InitializeComponent.
        PaintForm()
        dtFunctions.SetFormLocation(Me)
    End Sub

    Private Sub frmSaveChanges_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = Application.ProductName

        ' Each tab is assumed to hold its editor as its first control. Any tab that is not a
        ' ctrlWorkOrder is cast to ctrlUser. An empty tab, or one holding another control type,
        ' throws, and the empty Catch skips it.
        For Each g As TabPage In DataTrack.Forms.modForms.frmMain.tbMain.TabPages
            Try
                If TypeOf g.Controls(0) Is ctrlWorkOrder Then
                    Dim ctrlWorkOrder As ctrlWorkOrder = CType(g.Controls(0), ctrlWorkOrder)

                    If ctrlWorkOrder.CurrentChangesSaved = False Then
                        Dim lstItem As New ListViewItem

                        lstItem.Text = g.Text & ":  " & ctrlWorkOrder.txtSummary.Text
                        lstItem.Tag = ctrlWorkOrder
                        lstItems.Items.Add(lstItem)

                        ' Every listed item starts selected, so pressing Yes saves all of them
                        ' unless the user deselects some.
                        lstItem.Selected = True
                    End If
                Else
                    Dim ctrlUser As ctrlUser = CType(g.Controls(0), ctrlUser)

                    If ctrlUser.CurrentChangesSaved = False Then
                        Dim lstItem As New ListViewItem
                        lstItem.Text = "User:  " & g.Text
                        lstItem.Tag = ctrlUser
                        lstItems.Items.Add(lstItem)

                        lstItem.Selected = True
                    End If
                End If
            Catch ex As Exception

            End Try
        Next g
    End Sub

    Public Sub PaintForm()
        Me.BackColor = ColorScheme.modColorScheme.Color_BackColor
        pnlSide.BackColor = ColorScheme.modColorScheme.Color_SubColor
        CtrlVerticalSeparator1.BackColor = ColorScheme.modColorScheme.Color_SubColor
    End Sub

    Private Sub frmSaveChanges_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

    ''' <summary>
    ''' Each entry is a "label|message" string. It is filled by the two Manage methods and read only
    ''' when the form closes.
    ''' </summary>
    Private ErrorEncounters As New ArrayList

    Public Sub ManageSavingWorkOrders(ByVal ctrlWorkOrder As ctrlWorkOrder)
        ' A work order in any mode other than Edit or Add is neither saved nor closed.
        Select Case ctrlWorkOrder.CurrentMode
            Case TheCurrentMode.Edit
                Dim Result As TheRequestResponse

                Result = ctrlWorkOrder.Edit(False)

                ' A successful edit closes the tab. Any other response keeps the tab open and
                ' records the error for the closing report.
                Select Case Result
                    Case TheRequestResponse.[True]
                        ctrlWorkOrder.Close()
                    Case Else
                        ErrorEncounters.Add("Work Order #" & ctrlWorkOrder.CurrentWorkOrderID & "|" & dtFunctions.ErrorGenerator(Result))
                End Select

            Case TheCurrentMode.Add
                ' A new work order needs a summary, a priority, a status and a problem description
                ' before it can be added.
                If Not (ctrlWorkOrder.txtSummary.Text.Trim.Length > 0 And _
                ctrlWorkOrder.lstPriority.SelectedIndex > -1 And _
                ctrlWorkOrder.lstStatus.SelectedIndex > -1 And _
                ctrlWorkOrder.txtProblemDescription.Text.Trim.Length > 0) Then
                    Select Case MessageBox.Show("Work Order """ & ctrlWorkOrder.CurrentTabPage.Text & """ has not been filled out in its entirety.  Would you like to discard it?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                        Case DialogResult.Yes
                            ctrlWorkOrder.Close()
                        Case DialogResult.No
                            ' Choosing No brings the incomplete work order's tab forward. Setting
                            ' Cancel then closes this modal dialog and stops the Yes loop.
                            DataTrack.Forms.modForms.frmMain.tbMain.SelectedTab = ctrlWorkOrder.CurrentTabPage

                            Me.DialogResult = DialogResult.Cancel

                            Exit Sub
                    End Select
                Else
                    ' A filled-in new work order is added; Add reports its own errors.
                    ctrlWorkOrder.Add()
                End If
        End Select
    End Sub

    Public Sub ManageSavingUsers(ByVal ctrlUser As ctrlUser)
        Select Case ctrlUser.CurrentMode
            Case TheCurrentMode.Edit
                Dim Result As TheRequestResponse

                Result = ctrlUser.Edit(False)

                Select Case Result
                    Case TheRequestResponse.[True]
                        ctrlUser.Close()
                    ' A username with restricted characters gets its own message. Every other
                    ' failure is worded by ErrorGenerator.
                    Case TheRequestResponse.User_UsernameRestrictedCharacters
                        ErrorEncounters.Add("User: " & ctrlUser.CurrentUser.User_Name & "|The username you have specified contains invalid characters.")
                    Case Else
                        ErrorEncounters.Add("User: " & ctrlUser.CurrentUser.User_Name & "|" & dtFunctions.ErrorGenerator(Result))
                End Select
        End Select
    End Sub

    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        ' Disabling the button on the first click keeps a repeated click from running the saves
        ' twice.
        If Me.btnYes.Enabled Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Me.btnYes.Enabled = False

            Dim lstItem As New ListViewItem

            For Each lstItem In lstItems.SelectedItems
                If TypeOf lstItem.Tag Is ctrlWorkOrder Then
                    ManageSavingWorkOrders(CType(lstItem.Tag, ctrlWorkOrder))
                ElseIf TypeOf lstItem.Tag Is ctrlUser Then
                    ManageSavingUsers(CType(lstItem.Tag, ctrlUser))
                End If

                ' Exits once a work order has been kept for editing, so later items stay unsaved.
                If Me.DialogResult = DialogResult.Cancel Then Exit For

            Next lstItem

            System.Windows.Forms.Cursor.Current = Cursors.Default

            ' Setting OK closes the dialog, which raises Closing and shows any collected errors.
            If Me.DialogResult <> DialogResult.Cancel Then Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        ' No leaves every change unsaved but still reports OK, so the caller carries on.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub frmSaveChanges_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Runs however the form closes. The error dialog appears only if some save failed, and the
        ' non-zero count ensures index 0 exists for the selection below.
        If ErrorEncounters.Count > 0 Then
            Dim frmER As New FenraNor.frmErrorProvider

            frmER.lstErrors.BeginUpdate()

            Dim StrItem As String

            For Each StrItem In ErrorEncounters
                frmER.lstErrors.Items.Add(StrItem)
            Next

            frmER.lstErrors.EndUpdate()
            frmER.lstErrors.SelectedIndex = 0

            frmER.ShowDialog()
        End If
    End Sub
End Class
