' Edits one folder permission entry: a user name plus delete, modify, read, write and
' list-contents flags. The checkboxes start from last-used values kept on a shared collection, or
' from an entry assigned through FolderPermissionEntry before the dialog is shown. OK copies the
' controls into the entry, and closing writes the checkbox states back as the next defaults.
Option Strict On
Option Explicit On

Imports FenraNor.DataTrack
Imports FenraNor.DataTrack.Components

Public Class frmPermissionAddEdit

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        dtFunctions.SetFormLocation(Me)

        ' These defaults hold only for a new entry, because assigning FolderPermissionEntry
        ' afterwards overwrites every checkbox.
        chkDelete.Checked = DataTrack.Organization.modOrganization.Collection.Settings_LastDelete
        chkModify.Checked = DataTrack.Organization.modOrganization.Collection.Settings_LastModify
        chkRead.Checked = DataTrack.Organization.modOrganization.Collection.Settings_LastRead
        chkWrite.Checked = DataTrack.Organization.modOrganization.Collection.Settings_LastWrite
        chkListContents.Checked = DataTrack.Organization.modOrganization.Collection.Settings_LastListContents

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Backing field, created on first read so that callers of a new-entry dialog never get Nothing
    ''' from the property.
    ''' </summary>
    Private xFolderPermissionEntry As FolderPermissionEntry

    Public Property FolderPermissionEntry() As FolderPermissionEntry
        Get
            If xFolderPermissionEntry Is Nothing Then
                xFolderPermissionEntry = New FolderPermissionEntry
            End If
            Return xFolderPermissionEntry
        End Get
        Set(ByVal Value As FolderPermissionEntry)
            xFolderPermissionEntry = Value
            ' Value must not be Nothing, since its members are read straight into the controls.
            txtName.Text = Value.User
            chkDelete.Checked = Value.Delete
            chkRead.Checked = Value.Read
            chkWrite.Checked = Value.Write
            chkModify.Checked = Value.Modify
            chkListContents.Checked = Value.ListContents
        End Set
    End Property

    Private Sub frmPermissionAddEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

   
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        Cursor.Current = Cursors.WaitCursor

        ' The picker is modal, and the name changes only when it returns OK; pressing Enter then
        ' confirms this dialog.
        Dim frm As New frmUsers
        Dim result As System.Windows.Forms.DialogResult = frm.ShowDialog

        If result = Windows.Forms.DialogResult.OK Then
            txtName.Text = frm.User
            Me.AcceptButton = btnOK
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        frm.Dispose()

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' A blank or whitespace-only name leaves DialogResult unset, so the dialog stays open. A
        ' non-blank name is stored untrimmed.
        If txtName.Text.Trim.Length > 0 Then

            FolderPermissionEntry.Delete = chkDelete.Checked
            FolderPermissionEntry.Modify = chkModify.Checked
            FolderPermissionEntry.Read = chkRead.Checked
            FolderPermissionEntry.Write = chkWrite.Checked
            FolderPermissionEntry.ListContents = chkListContents.Checked
            FolderPermissionEntry.User = txtName.Text

            ' Setting DialogResult closes the modal dialog, which raises Closing.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Else
            MessageBox.Show("Please browse for a user with which to create this permission entry.", _
             Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End If


    End Sub

    Private Sub frmPermissionAddEdit_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' This runs on every close, Cancel included, so the checkbox states become the next
        ' defaults even when the entry is unchanged.
        DataTrack.Organization.modOrganization.Collection.Settings_LastDelete = chkDelete.Checked
        DataTrack.Organization.modOrganization.Collection.Settings_LastModify = chkModify.Checked
        DataTrack.Organization.modOrganization.Collection.Settings_LastRead = chkRead.Checked
        DataTrack.Organization.modOrganization.Collection.Settings_LastWrite = chkWrite.Checked
        DataTrack.Organization.modOrganization.Collection.Settings_LastListContents = chkListContents.Checked

        System.Windows.Forms.Application.DoEvents()

    End Sub

End Class
