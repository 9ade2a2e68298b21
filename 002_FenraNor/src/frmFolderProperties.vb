' Shows and edits the properties of one folder from a tree view. The constructor passes the folder
' to the CurrentFolder setter, which fills the General tab and loads each permission entry into
' lstPermissions; each list item holds its entry in Tag. Permission edits stay in the list until
' ApplyChanges, run from OK or Apply, copies them into the folder and optionally its subfolders,
' then renames the folder and its tree node. CurrentPermissionChangesMade tracks pending
' permission edits and enables or disables btnApply to match. When the form closes, it removes
' itself from the main form's WindowsList_Properties.
Imports FenraNor.ColorScheme.modColorScheme
Imports FenraNor.DataTrack.Forms.modForms
Imports FenraNor.DataTrack.Organization.modOrganization
Imports FenraNor.DataTrack.Components.FolderManagement

Partial Public Class frmFolderProperties
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Node is kept so ApplyChanges can update the tree node's text and tag after a rename.
    ''' </summary>
    Public Sub New(ByVal Folder As FenraNor.DataTrack.Components.Folder, ByVal Node As System.Windows.Forms.TreeNode)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        CurrentFolder = Folder
        CurrentNode = Node

    End Sub

    Private xCurrentFolder As DataTrack.Components.Folder
    Private xCurrentNode As System.Windows.Forms.TreeNode
    ''' <summary>
    ''' Holds whether the permission list has unapplied edits; read through
    ''' CurrentPermissionChangesMade.
    ''' </summary>
    Private xCurrentPermissionChangesMade As Boolean = False

    Public Property CurrentFolder() As DataTrack.Components.Folder
        Get
            Return xCurrentFolder
        End Get
        Set(ByVal Value As DataTrack.Components.Folder)
            ' The setter does more than store the value: it fills every General-tab field. It also
            ' appends the folder's entries to whatever lstPermissions already holds.
            xCurrentFolder = Value
            txtFolderName.Text = Value.FolderName
            txtFolderPath.Text = Value.GetFolderPath()

            ' This reads the getter, so it sees the folder stored just above. A type not listed
            ' here leaves txtFolderType with its designer text.
            Select Case CurrentFolder.FolderType
                Case TheFolderType.Folder
                    txtFolderType.Text = "File Folder"
                Case TheFolderType.WorkOrders
                    txtFolderType.Text = "Work Orders"
                    ' A Work Orders folder's name cannot be edited here. Its count comes from the
                    ' organisation-wide Folders collection, not from this folder's children.
                    txtFolderName.ReadOnly = True
                    lblWorkOrders.Text = CStr(DataTrack.Organization.modOrganization.Collection.Folders.GetContentsCount()) & " Work Order(s)"
                Case TheFolderType.RecycleBin
                    txtFolderType.Text = "Recycle Bin"
                Case TheFolderType.Archives
                    txtFolderType.Text = "Archives Folder"
                Case TheFolderType.Users
                    txtFolderType.Text = "Users Folder"
            End Select

            ' CDate(Nothing) is the default Date (midnight, 1/1/0001), so an unset creation date
            ' shows "Not Available".
            If Value.FolderDateCreated = CDate(Nothing) Then
                txtFolderDate.Text = "Not Available"
            Else
                ' The date and time use the current culture's long formats, joined by a comma and
                ' a space.
                txtFolderDate.Text = Value.FolderDateCreated.ToLongDateString & ", " & Value.FolderDateCreated.ToLongTimeString
            End If

            ' A checkbox that is already checked raises no CheckedChanged event, so pnlRestricted
            ' keeps its designer state in that case.
            Select Case Value.FolderIsRestricted
                Case False
                    chkStandardFolder.Checked = True
                Case True
                    chkRestrictedFolder.Checked = True
            End Select

            For Each currentEntry As DataTrack.Components.FolderPermissionEntry In Value.FolderPermissionEntries
                AddEntryToListView(currentEntry)
            Next
        End Set
    End Property

    Public Property CurrentNode() As System.Windows.Forms.TreeNode
        Get
            Return xCurrentNode
        End Get
        Set(ByVal Value As System.Windows.Forms.TreeNode)
            xCurrentNode = Value
        End Set
    End Property

    Public Property CurrentPermissionChangesMade() As Boolean
        Get
            Return xCurrentPermissionChangesMade
        End Get
        Set(ByVal Value As Boolean)
            xCurrentPermissionChangesMade = Value
            ' Keeps the Apply button enabled exactly when permission edits are pending.
            btnApply.Enabled = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs on Load and on every Paint, so the tab and read-only text boxes always use the scheme's
    ''' tab colour.
    ''' </summary>
    Public Sub PaintForm()
        tbGeneral.BackColor = Color_TabBackColor
        tbPermissions.BackColor = Color_TabBackColor
        Me.txtFolderContains.BackColor = Color_TabBackColor
        txtFolderDate.BackColor = Color_TabBackColor
        txtFolderPath.BackColor = Color_TabBackColor
        txtFolderType.BackColor = Color_TabBackColor
    End Sub

    ''' <summary>
    ''' The return type is undeclared, so the result is an Object; callers wrap it in CStr. Flags
    ''' are listed in a fixed order: Delete, Modify, Read, List, Write. For example, Delete, Read
    ''' and Write give "user|Delete, Read, and Write Permission Granted".
    ''' </summary>
    Public Function GeneratePermissionString(ByVal FolderPermissionEntry As DataTrack.Components.FolderPermissionEntry)

        Dim permissionList As New ArrayList
        Dim permissionOnly As String

        With FolderPermissionEntry
            If .Delete Then
                permissionList.Add("Delete")
            End If
            If .Modify Then
                permissionList.Add("Modify")
            End If
            If .Read Then
                permissionList.Add("Read")
            End If
            If .ListContents Then
                permissionList.Add("List")
            End If
            If .Write Then
                permissionList.Add("Write")
            End If
        End With

        ' Five flags allow only 0 to 5 names, so every possible count assigns permissionOnly.
        Select Case permissionList.Count
            Case 5
                permissionOnly = permissionList(0) & ", " & permissionList(1) & ", " & permissionList(2) & ", " & permissionList(3) & ", and " & permissionList(4) & " Permission Granted"
            Case 4
                permissionOnly = permissionList(0) & ", " & permissionList(1) & ", " & permissionList(2) & ", and " & permissionList(3) & " Permission Granted"
            Case 3
                permissionOnly = permissionList(0) & ", " & permissionList(1) & ", and " & permissionList(2) & " Permission Granted"
            Case 2
                permissionOnly = permissionList(0) & " and " & permissionList(1) & " Permission Granted"
            Case 1
                permissionOnly = permissionList(0) & " Permission Granted"
            Case 0
                permissionOnly = "No Permissions Granted"
        End Select

        Return (FolderPermissionEntry.User & "|" & permissionOnly)

    End Function

    Public Sub AddEntryToListView(ByVal FolderPermissionEntry As DataTrack.Components.FolderPermissionEntry)
        ' The entry object itself is stored with the item, so ChangeFolderPermissions can later
        ' read its flags back.
        lstPermissions.Items.Add(New DraderelListBoxItem(CStr(GeneratePermissionString(FolderPermissionEntry)), FolderPermissionEntry))
    End Sub

    Public Sub EditEntryToListView(ByVal DraderelListBoxItem As DraderelListBoxItem, ByVal FolderPermissionEntry As DataTrack.Components.FolderPermissionEntry)
        ' Updates the existing item in place, so its position in the list is kept.
        DraderelListBoxItem.Tag = FolderPermissionEntry
        DraderelListBoxItem.Text = CStr(GeneratePermissionString(FolderPermissionEntry))
    End Sub

    Public Sub ApplyChanges()

        ' Archives, Recycle Bin and Users folders skip both the permission update and the rename.
        ' The flags below are still cleared for them.
        Select Case CurrentFolder.FolderType

            Case TheFolderType.Archives
                'No changes can be made to Archives Folder

            Case TheFolderType.RecycleBin
                'No changes can be made to Recycle Bin

            Case TheFolderType.Users
                'No changes can be made to Users Folder

            Case Else

                ' If the folder has subfolders, the user picks the scope. Choosing Cancel exits
                ' before the flags are cleared, so Apply stays enabled and OK leaves the form
                ' open.
                If CurrentPermissionChangesMade Then
                    If CurrentFolder.Folders.Count > 0 Then
                        Using ChangeMappingSelect As New frmApplyChanges
                        ChangeMappingSelect.lblDirectory.Text = txtFolderPath.Text
                        ChangeMappingSelect.ShowDialog()
                        Select Case ChangeMappingSelect.ReturnResult
                            Case TheReturnResult.Cancel
                                Exit Sub
                            Case TheReturnResult.FolderAndSubfolders
                                ChangeFolderPermissionsSubfolders(CurrentFolder)
                            Case TheReturnResult.FolderOnly
                                ChangeFolderPermissions(CurrentFolder)
                        End Select
                        End Using
                    Else
                        ChangeFolderPermissions(CurrentFolder)
                    End If
                    ' Marks the organisation data as unsaved only after permissions have actually
                    ' been written.
                    DataTrack.Organization.modOrganization.ChangeNotSaved()
                End If

                ' The rename runs on every apply, even if the name is unchanged. The node's text
                ' and tag are then synced to the folder.
                DataTrack.Components.FolderManagement.Rename(CurrentFolder, txtFolderName.Text, True)
                CurrentNode.Text = txtFolderName.Text
                CurrentNode.Tag = CurrentFolder
        End Select

        btnApply.Enabled = False
        CurrentPermissionChangesMade = False

    End Sub

    Public Sub ChangeFolderPermissions(ByVal Folder As DataTrack.Components.Folder)

        ' The folder's existing entries are discarded. Each list item's Tag is then copied into a
        ' new FolderPermissionEntry, so folders updated by the recursive version never share entry
        ' objects.
        Folder.FolderIsRestricted = chkRestrictedFolder.Checked

        Folder.FolderPermissionEntries.Clear()

        For Each currentDraderelListBoxItem As DraderelListBoxItem In lstPermissions.Items
            Dim newEntry As New DataTrack.Components.FolderPermissionEntry
            With newEntry
                ' Tag is an Object, so these member reads are late-bound.
                .User = CStr(currentDraderelListBoxItem.Tag.User)
                .Delete = CBool(currentDraderelListBoxItem.Tag.Delete)
                .Modify = CBool(currentDraderelListBoxItem.Tag.Modify)
                .Read = CBool(currentDraderelListBoxItem.Tag.Read)
                .Write = CBool(currentDraderelListBoxItem.Tag.Write)
                .ListContents = CBool(currentDraderelListBoxItem.Tag.ListContents)
            End With
            Folder.FolderPermissionEntries.Add(newEntry)
        Next

    End Sub

    ''' <summary>
    ''' Walks depth-first through every descendant folder and gives each the same restriction flag
    ''' and entry list as the dialog.
    ''' </summary>
    Public Sub ChangeFolderPermissionsSubfolders(ByVal Folder As DataTrack.Components.Folder)
        ChangeFolderPermissions(Folder)
        For Each tempFolder As DataTrack.Components.Folder In Folder.Folders
            ChangeFolderPermissionsSubfolders(tempFolder)
        Next
    End Sub

#Region " User Interface Events "

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Nothing reaches the folder before ApplyChanges, so closing here discards any unapplied
        ' edits.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

#Region " OK, Cancel, Apply Buttons "

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ApplyChanges()
        ' The form closes only if ApplyChanges cleared the flag. A Cancel in the scope dialog
        ' leaves the flag set, so the form stays open.
        If Not CurrentPermissionChangesMade Then
            Me.Close()
        End If
    End Sub

    Private Sub btnApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ApplyChanges()
    End Sub

#End Region

#Region " Add / Edit / Remove Buttons "
    ''' <summary>
    ''' An OK result marks the list as changed even when the dialog returns no entry.
    ''' </summary>
    Public Sub AddPermissionEntry()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim frmAddEditPermission As frmPermissionAddEdit = New frmPermissionAddEdit
        Dim newFolderPermissionEntry As DataTrack.Components.FolderPermissionEntry

        Dim AddEditReturnCode As DialogResult = frmAddEditPermission.ShowDialog()
        If AddEditReturnCode = DialogResult.OK Then
            newFolderPermissionEntry = frmAddEditPermission.FolderPermissionEntry
            If Not newFolderPermissionEntry Is Nothing Then
                AddEntryToListView(newFolderPermissionEntry)
            End If
            CurrentPermissionChangesMade = True
        End If
        frmAddEditPermission.Dispose()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Public Sub EditPermissionEntry()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Editing needs exactly one selected item; the item's current entry is passed to the
        ' dialog as its starting value.
        If lstPermissions.SelectedItems.Count = 1 Then
            Dim frmAddEditPermission As frmPermissionAddEdit = New frmPermissionAddEdit
            frmAddEditPermission.FolderPermissionEntry = CType(CType(lstPermissions.SelectedItem, FenraNor.DraderelListBoxItem).Tag, DataTrack.Components.FolderPermissionEntry)
            Dim newFolderPermissionEntry As DataTrack.Components.FolderPermissionEntry
            Dim AddEditReturnCode As DialogResult = frmAddEditPermission.ShowDialog()
            If AddEditReturnCode = DialogResult.OK Then
                newFolderPermissionEntry = frmAddEditPermission.FolderPermissionEntry
                If Not newFolderPermissionEntry Is Nothing Then
                    EditEntryToListView(CType(lstPermissions.SelectedItem, FenraNor.DraderelListBoxItem), newFolderPermissionEntry)
                End If
                CurrentPermissionChangesMade = True
            End If
            frmAddEditPermission.Dispose()
            ' Refresh redraws the list so the item's changed text is shown.
            lstPermissions.Refresh()
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        AddPermissionEntry()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        EditPermissionEntry()
    End Sub

    Private Sub btnRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        If lstPermissions.SelectedItems.Count > 0 Then
            ' Only SelectedItem is removed, even when several items are selected.
            lstPermissions.Items.Remove(lstPermissions.SelectedItem)
            CurrentPermissionChangesMade = True
        End If
    End Sub

#End Region

#Region " Permission Settings "

    Private Sub chkStandardFolder_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStandardFolder.CheckedChanged
        ' pnlRestricted is enabled only while the restricted option applies. Any toggle counts as
        ' a pending permission change.
        pnlRestricted.Enabled = Not chkStandardFolder.Checked
        CurrentPermissionChangesMade = True
    End Sub

    Private Sub chkRestrictedFolder_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRestrictedFolder.CheckedChanged
        pnlRestricted.Enabled = chkRestrictedFolder.Checked
        CurrentPermissionChangesMade = True
    End Sub

    Private Sub lstPermissions_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPermissions.SelectedIndexChanged
        ' Edit and Remove follow the selection count; EditPermissionEntry still checks for exactly
        ' one item.
        Select Case Me.lstPermissions.SelectedItems.Count
            Case 0
                btnRemove.Enabled = False
                btnEdit.Enabled = False
            Case Else
                btnRemove.Enabled = True
                btnEdit.Enabled = True
        End Select
    End Sub

    Private Sub lstPermissions_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPermissions.DoubleClick
        EditPermissionEntry()
    End Sub

#End Region

    Private Sub txtFolderName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFolderName.TextChanged
        ' A name edit enables Apply without setting the permission flag, so ApplyChanges then
        ' renames the folder but leaves its permissions untouched.
        btnApply.Enabled = True
    End Sub

#End Region

    Private Sub frmFolderProperties_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Removes this form from the main folder panel's list of open property windows.
        DataTrack.Forms.modForms.frmMain.pnlFolders.WindowsList_Properties.Remove(Me)
    End Sub

    Private Sub frmFolderProperties_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Processes pending window messages before the form finishes closing.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub frmFolderProperties_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PaintForm()
        ' Clears the flag that the constructor's checkbox changes may have set, so Apply starts
        ' disabled.
        CurrentPermissionChangesMade = False
        btnApply.Enabled = False
    End Sub

    Private Sub frmFolderProperties_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Reapplies the colour scheme on every repaint.
        PaintForm()
    End Sub

End Class
