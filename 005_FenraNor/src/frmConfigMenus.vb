' Lets the user edit the Send To folder list and the recent-items menu settings. On load it copies
' the shared settings into the controls, and only the OK button writes them back. Cancel just
' closes the form. The Closing handler runs on both paths and rebuilds the main form's Send To and
' recent work orders menus, so those menus always match the settings as they stand at close.
Imports FenraNor.DataTrack.Settings.ModSettings
Imports FenraNor.ColorScheme
Imports FenraNor.DataTrack
Imports FenraNor.DataTrack.Forms

Public Class frmConfigMenus

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        modForms.SetIcon(Me)
        Call dtFunctions.SetFormLocation(Me)
    End Sub

    Public Sub PaintForm()
        ' Called on load and on every Paint, so the background follows the current tab color
        ' setting.
        Me.BackColor = CType(Color_TabBackColor, System.Drawing.Color)
    End Sub

    Private Sub frmConfigSendTo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call PaintForm()
        Dim strA As String
        For Each strA In SendToItems
            Me.lstItems.Items.Add(strA)
        Next

        Me.chkSendToArchive.Checked = EnableSendToArchive
        Me.chkEnableRecentItems.Checked = EnableRecentMenuItems
        Me.chkEnableSendTo.Checked = EnableSendTo

        ' A non-numeric stored count falls back to showing 4, the same default that btnOK_Click
        ' saves.
        If IsNumeric(RecentEntries) Then
            Me.txtRecentItems.Text = RecentEntries
        Else
            Me.txtRecentItems.Text = 4
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Cursor.Current = Cursors.WaitCursor
        Try
            ' The browse dialog starts from "\Work Orders". Its chosen path is added only when the
            ' result is OK, and it is not checked against the existing entries.
            Using dlg As New frmBrowseForFolder(TheFolderRetrievalMode.NONE)
            dlg.ReturnDirectory = "\Work Orders"
            dlg.lblMain.Text = "Select a Send To folder..."
            Dim result As DialogResult
            result = dlg.ShowDialog()
            If result = DialogResult.OK Then
                Me.lstItems.Items.Add(dlg.ReturnDirectory)
            End If
            End Using
        Catch objException As Exception
            ' Any error from the dialog is shown to the user, and the cursor is still reset below.
            MessageBox.Show(objException.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub frmConfigSendTo_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Call PaintForm()
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Cursor.Current = Cursors.WaitCursor
        ' Nothing is removed unless exactly one item is selected.
        If Me.lstItems.SelectedItems.Count = 1 Then
            Me.lstItems.SelectedItems(0).Remove()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lstItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItems.SelectedIndexChanged
        ' A count of 0 disables Remove and 1 enables it. Any other count leaves the button as it
        ' is.
        Select Case Me.lstItems.SelectedItems.Count
            Case 0 : Me.btnRemove.Enabled = False
            Case 1 : Me.btnRemove.Enabled = True
        End Select
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The shared list is rebuilt in on-screen order, so removals and reordering carry over.
        SendToItems.Clear()
        Dim itmX As ListViewItem
        For Each itmX In Me.lstItems.Items
            SendToItems.Add(itmX.Text)
        Next

        EnableSendToArchive = Me.chkSendToArchive.Checked
        EnableRecentMenuItems = Me.chkEnableRecentItems.Checked
        EnableSendTo = Me.chkEnableSendTo.Checked

        ' For example, "abc" in the box saves 4, while "6" saves 6.
        If IsNumeric(Me.txtRecentItems.Text) Then
            RecentEntries = Me.txtRecentItems.Text
        Else
            RecentEntries = 4
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' This runs after btnOK_Click has saved, so the menus are built from the new values.
    ''' </summary>
    Private Sub frmConfigMenus_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Call modForms.frmMain.RenderSendToMenu()
        Call FenraNor.DataTrack.Management.RecentItems.ModRecentItems.RecentItems_Populate(modForms.frmMain.mnuRecentWorkOrders)
    End Sub

    Private Sub chkEnableRecentItems_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableRecentItems.CheckedChanged
        Me.lblMaxEntries.Enabled = Me.chkEnableRecentItems.Checked
        Me.txtRecentItems.Enabled = Me.chkEnableRecentItems.Checked
    End Sub

    Private Sub chkEnableSendTo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableSendTo.CheckedChanged
        ' Disabling the panel also disables the list and buttons inside it.
        Me.pnlSendTo.Enabled = Me.chkEnableSendTo.Checked
    End Sub
End Class
