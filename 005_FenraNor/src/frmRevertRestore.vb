Imports FenraNor.DataTrack
Imports FenraNor.DataTrack.Forms.modForms
Imports FenraNor.DataTrack.RemoteAccess.Service
Imports FenraNor.DataTrack.Management.CurrentSession.modCurrentSession
Imports FenraNor.ColorScheme.modColorScheme
Imports FenraNor.DataTrack.Components
Imports System.Threading
Imports System.ComponentModel

''' <summary>
''' Confirmation dialog that reverts a work order to a shadow copy or restores a deleted one. The
''' caller sets ShadowCopy_Id, WorkOrder_Id and ShadowCopy_RestoreRevertType before showing it.
''' </summary>
Public Class frmRevertRestore
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Position the form
        SetFormLocation(Me)

    End Sub

    'Shadow Copy Information
    Public ShadowCopy_Id As Integer
    Public WorkOrder_Id As Integer
    Public ShadowCopy_WorkOrder As WorkOrder

    'Shadow Copy Operations
    Public ShadowCopy_RestoreRevertType As TheRevertOrRestore = TheRevertOrRestore.Revert
    Public ShadowCopy_RestorePath As String

    'Shadow Copy Status Variable
    Public Reverted As Boolean = False

#Region "Shadow Copy Functions"
    Public Sub Revert()

        'Move The display up!
        btnYes.Enabled = False
        ' The Yes button is moved over the No button and brought in front of it, so only a
        ' disabled OK button is visible while the worker runs.
        btnYes.Location = btnNo.Location
        btnYes.Text = "&OK"
        btnYes.BringToFront()

        'Display the revert group
        grpRevert.Location = grpInfo.Location
        grpRevert.BringToFront()

        'Start the progress bar:
        progMain.Animated = True

        'Create the revert thread:
        Dim aThread As System.Threading.Thread = New System.Threading.Thread(AddressOf xRevert)
        ' The form's Closing handler keeps the dialog open while the thread runs.
        aThread.Start()

    End Sub
    Public Sub xRevert()

        'Sleep for effect
        Thread.Sleep(1000)

        'Update status:
        lblStatus.Text = "Retrieving Shadow Copy Information..."

        'Load the work order:
        ShadowCopy_WorkOrder = WorkOrder_GetShadowCopyWorkOrder(ShadowCopy_Id)

        'Verify the work order was loaded!
        If Not ShadowCopy_WorkOrder Is Nothing Then
            'found the work order, lets restore!

            'Sleep for effect
            Thread.Sleep(1000)

            'Update status:
            lblStatus.Text = "Reverting..."

            'Revert the work order
            ShadowCopy_WorkOrder.WoProperties.Wo_DateModified = Now

            'had to edit the work order..
            Dim aResponse As TheRequestResponse = WorkOrder_Edit(ShadowCopy_WorkOrder, CurrentUser)
            If IsError(aResponse) Then
                ' Failures are marshalled back to the form's thread. ErrorOccurred closes the
                ' form, and Reverted stays False, so the Closing handler leaves windows alone.
                Me.Invoke(New del_ErrorOccurred(AddressOf ErrorOccurred), New Object() {ErrorGenerator(aResponse)})
                Exit Sub
            End If

            ' Set as soon as the edit succeeds. The Closing handler reads it to close the
            ' properties window for WorkOrder_Id.
            Reverted = True

            'Sleep for effect
            Thread.Sleep(1000)

            'Update status:
            lblStatus.Text = "Finalizing Revert..."

            'Display the done group
            grpDone.Location = grpRevert.Location
            grpDone.BringToFront()

            'Refresh the main window
            Application.DoEvents()

            'Update the work order in the main form, if its visible
            DataTrack.Forms.modForms.frmMain.EditWorkOrderToListView(ShadowCopy_WorkOrder.GenerateCollectionArray)

            'Close any work order editors
            Dim aTabPage As TabPage
            Dim aWorkOrderControl As ctrlWorkOrder
            ' Only the first control on each tab is checked for a work order editor. Editors are
            ' matched by WorkOrder_Id, not by the copy's WoId.
            For Each aTabPage In DataTrack.Forms.modForms.frmMain.tbMain.TabPages
                If aTabPage.Controls.Count > 0 Then
                    If TypeOf aTabPage.Controls.Item(0) Is ctrlWorkOrder Then
                        aWorkOrderControl = aTabPage.Controls.Item(0)
                        If aWorkOrderControl.CurrentWorkOrderID = WorkOrder_Id Then
                            aWorkOrderControl.CurrentChangesSaved = True
                            ' Closed on the window's thread: this runs on the revert thread.
                            aWorkOrderControl.Invoke(New MethodInvoker(AddressOf aWorkOrderControl.Close))
                        End If
                    End If
                End If
            Next

            'Done!
            progMain.Animated = False
            btnYes.Enabled = True

        Else
            'Unable to find the work order
            Me.Invoke(New del_ErrorOccurred(AddressOf ErrorOccurred), New Object() {"An error occurred while attempting to restore the work order: it could not be found."})
        End If

    End Sub
    Public Sub Restore()

        'Create a browse for folder dialog
        Dim aBrowseForFolder As New frmBrowseForFolder(TheFolderRetrievalMode.FoldersOnly)
        aBrowseForFolder.ReturnDirectory = "\Work Orders"
        aBrowseForFolder.lblMain.Text = "Select a folder into which you would like the work order to be restored."
        ' Any result other than OK or Cancel goes ahead using the current ShadowCopy_RestorePath.
        Select Case aBrowseForFolder.ShowDialog()
            Case Windows.Forms.DialogResult.OK
                'Good.
                ShadowCopy_RestorePath = aBrowseForFolder.ReturnDirectory
            Case Windows.Forms.DialogResult.Cancel
                'Restore Canceled, exit
                Exit Sub
        End Select

        'Move The display up!
        btnYes.Enabled = False
        btnYes.Location = btnNo.Location
        btnYes.Text = "&OK"
        btnYes.BringToFront()

        'Display the revert group
        grpRevert.Location = grpInfo.Location

        'Start the progress bar:
        progMain.Animated = True

        'Display the group
        grpRevert.BringToFront()

        'Create the revert thread:
        Dim aThread As System.Threading.Thread = New System.Threading.Thread(AddressOf xRestore)
        aThread.Start()

    End Sub
    ''' <summary>
    ''' aNumber holds whatever WorkOrder_Add returns: either the new work order id or an error value
    ''' that IsError detects.
    ''' </summary>
    Public Sub xRestore()

        'Define a variable number that can be used
        Dim aNumber As Object

        'Sleep for effect
        Thread.Sleep(1000)

        'Update status:
        lblStatus.Text = "Retrieving Shadow Copy Information..."

        'Load the work order:
        ShadowCopy_WorkOrder = WorkOrder_GetShadowCopyWorkOrder(ShadowCopy_Id)

        If Not ShadowCopy_WorkOrder Is Nothing Then
            'found the work order, lets restore!

            'Sleep for effect
            Thread.Sleep(1000)

            'Update status:
            lblStatus.Text = "Restoring..."

            'Check to see if the work order currently exists or not
            If WorkOrder_Exists(ShadowCopy_WorkOrder.WoId) = True Then
                Me.Invoke(New del_ErrorOccurred(AddressOf ErrorOccurred), New Object() {"The work order could not be restored because it currently exists and has not been deleted."})
                Exit Sub
            End If

            'Restore the work order
            aNumber = WorkOrder_Add(ShadowCopy_WorkOrder, ShadowCopy_RestorePath)

            'make sure the work order was added successfully
            If IsError(aNumber) Then
                Me.Invoke(New del_ErrorOccurred(AddressOf ErrorOccurred), New Object() {ErrorGenerator(aNumber)})
                Exit Sub
            End If

            ' Restore also sets this flag, so closing the form handles properties windows the same
            ' way after a restore.
            Reverted = True

            'Sleep for effect
            Thread.Sleep(1000)

            'Update status:
            lblStatus.Text = "Finalizing Restore..."

            'Display the group
            grpDone.Location = grpRevert.Location
            grpDone.BringToFront()

            'Refresh the main window
            Application.DoEvents()

            'Update the work order in the main form, if its visible
            If FormatPath(DataTrack.Forms.modForms.frmMain.CurrentDirectory) = FormatPath(ShadowCopy_RestorePath) Then
                ' The restored copy gets the id returned by WorkOrder_Add. It is listed only when
                ' the main window is showing the same folder, with both paths normalised by
                ' FormatPath first.
                ShadowCopy_WorkOrder.WoId = aNumber
                DataTrack.Forms.modForms.frmMain.AddWorkOrderToListView(ShadowCopy_WorkOrder.GenerateCollectionArray, False, True, True)
            End If

            'Done!
            progMain.Animated = False
            btnYes.Enabled = True

        Else
            'Unable to find the work order
            Me.Invoke(New del_ErrorOccurred(AddressOf ErrorOccurred), New Object() {"An error occurred while attempting to restore the work order: it could not be found."})
        End If

    End Sub
#End Region

#Region "Paint Form"
    Public Sub PaintForm()
        'The following function will apply colors to the various controls on this form
        'using the colorscheme module.

        Me.BackColor = Color_TabBackColor
        lblDate.ForeColor = Color_LabelText
        lblStatus.ForeColor = Color_LabelText
        lblFinalization.ForeColor = Color_LabelText

    End Sub
#End Region

    'thread functions
    Public Delegate Sub del_ErrorOccurred(ByVal Message As String)

    ''' <summary>
    ''' Closes the dialog after any failure.
    ''' </summary>
    Public Sub ErrorOccurred(ByVal Message As String)
        MessageBox.Show(Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        progMain.Animated = False
        Me.Close()
    End Sub

    Private Sub frmRevert_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Select Case ShadowCopy_RestoreRevertType
            Case TheRevertOrRestore.Restore
                'This is a restore function
                Me.Text = "Restore Work Order"
                grpInfo.Text = "Restore"
                lblInfo.Text = "You are about to restore a work order to the following date and time:"
            Case TheRevertOrRestore.Revert
                'This is a revert function
                Me.Text = "Revert Work Order"
                grpInfo.Text = "Revert"
                lblInfo.Text = "Reverting to the shadow copy will restore the work order to the following date and time:"
        End Select

        'Paint the form
        PaintForm()

    End Sub

    Private Sub frmRevert_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        'Close this form:
        Me.Close()
    End Sub

    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click

        ' The first click reads "&Yes" and starts the operation. Revert and Restore relabel the
        ' button "&OK", so the next click only closes the form.
        Select Case btnYes.Text
            Case "&OK"
                Me.Close()
            Case "&Yes"
                Select Case ShadowCopy_RestoreRevertType
                    Case TheRevertOrRestore.Restore
                        Restore()
                    Case TheRevertOrRestore.Revert
                        Revert()
                End Select
        End Select

    End Sub

    Private Sub frmRevert_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Escape or the close box while the revert or restore thread runs (the progress bar is
        ' animated) leaves the dialog open: the thread still uses it, and sets Reverted below.
        If progMain.Animated Then e.Cancel = True : Exit Sub
        If Reverted = True Then
            'Close any properties windows open for this file
            For Each aProperties As frmProperties In DataTrack.Forms.modForms.frmMain.WindowList_Properties
                ' Entries in WindowList_Properties may be Nothing and are skipped.
                If Not aProperties Is Nothing Then
                    If aProperties.WorkOrderID = WorkOrder_Id Then
                        'close the window:
                        DataTrack.Forms.modForms.frmMain.Select()
                        DataTrack.Forms.modForms.frmMain.BringToFront()
                        aProperties.Enabled = True ' disabled under this modal dialog: Mono does not close a disabled form
                        aProperties.Close()
                        ' Only the first properties window that matches is closed.
                        Exit For
                    End If
                End If
            Next
            ' Setting TopMost on and then off raises the main window above other windows without
            ' leaving it pinned on top.
            DataTrack.Forms.modForms.frmMain.TopMost = True
            DataTrack.Forms.modForms.frmMain.TopMost = False
        End If
    End Sub

End Class
