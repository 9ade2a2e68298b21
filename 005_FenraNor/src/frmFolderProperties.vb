' Shows the general details and permission settings of one folder path in a tabbed dialog. The
' constructor stores the path; for four built-in paths it removes the permissions tab, and for the
' search-results path it also fills the general fields at once. On load the form places and
' colours itself, then starts a worker thread that fetches the folder's security and general
' properties from the remote service using the current user's credentials. That thread returns to
' the UI thread through Invoke, either to render both property sets or to disable the permissions
' tab. The three properties hold the state the worker thread and the rendering methods share.
Option Explicit On 

Imports System.Threading
Imports FenraNor.DataTrack.Forms.modForms
Imports FenraNor.DataTrack.Management.CurrentSession
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.RemoteAccess.Service
Imports FenraNor.ColorScheme
Partial Public Class frmFolderProperties
    Inherits System.Windows.Forms.Form

#Region " Properties "

#Region " Declarations "

    ''' <summary>
    ''' Set once by the constructor and read by the worker thread and by RenderProperties.
    ''' </summary>
    Private xCurrentFolderPath As String
    ''' <summary>
    ''' Stays Nothing until the worker thread assigns it; RenderProperties checks it before reading
    ''' either property set.
    ''' </summary>
    Private xCurrentFolderSecurityProperties As FolderSecurityProperties
    ''' <summary>
    ''' RenderProperties reads this only after checking the security properties for Nothing, so it
    ''' is used without its own null check.
    ''' </summary>
    Private xCurrentFolderProperties As FolderProperties

#End Region

#Region " Public Property Interfaces "

    Public Property CurrentFolderPath() As String
        Get
            Return xCurrentFolderPath
        End Get
        Set(ByVal Value As String)
            xCurrentFolderPath = Value
        End Set
    End Property

    Public Property CurrentFolderSecurityProperties() As FolderSecurityProperties
        Get
            Return xCurrentFolderSecurityProperties
        End Get
        Set(ByVal Value As FolderSecurityProperties)
            xCurrentFolderSecurityProperties = Value
        End Set
    End Property

    Public Property CurrentFolderProperties() As FolderProperties
        Get
            Return xCurrentFolderProperties
        End Get
        Set(ByVal Value As FolderProperties)
            xCurrentFolderProperties = Value
        End Set
    End Property

#End Region

#End Region

    Public Sub New(ByVal Path As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        CurrentFolderPath = Path

        ' For these four paths the permissions tab is removed; only the search-results path gets
        ' its general fields filled here, and the others are left for the load-time fetch.
        If Path = "\Users" Or Path = "\Archives" Or Path = "\Recycle Bin" Or Path = "\Search Results" Then

            tbMain.TabPages.Remove(tbPermissions)

            Select Case Path
                Case "\Search Results"
                    txtFolderName.Text = "Search Results"
                    txtFolderType.Text = "Search Folder"
                    txtFolderPath.Text = "\Search Results"
                    ' The count comes from the main window's list, so 12 listed results display as
                    ' "12 Item(s)".
                    txtFolderContains.Text = DataTrack.Forms.modForms.frmMain.ctrlMain.lstMain.Items.Count & " Item(s)"
                    ' Today's date is shown because a search folder has no stored creation date.
                    txtFolderDate.Text = FormatDateTime(Now, DateFormat.LongDate)
            End Select

        End If

    End Sub

#Region " Methods "

#Region " Form Loading "

    ''' <summary>
    ''' Positioning and colouring happen before the fetch starts, so the form appears while the
    ''' remote calls are still running.
    ''' </summary>
    Private Sub frmFolderSecurity_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SetFormLocation(Me)
        PaintForm()

        GetFolderProperties()


    End Sub

#End Region

#Region " GetFolderSecurityProperties() "

    Sub GetFolderProperties()

        ' The thread keeps the UI responsive during the remote calls; IsBackground is not set, so
        ' it is a foreground thread and keeps the process alive until those calls return.
        Dim t As New Thread(AddressOf Me.xGetFolderSecurityProperties)
        t.Start()

    End Sub

#End Region

#Region " xGetFolderSecurityProperties() "

    Private Sub xGetFolderSecurityProperties()

        Try

            ' Both service calls finish before any control is touched, so the UI is updated once,
            ' from complete data.
            CurrentFolderSecurityProperties = Folders_RetrieveFolderSecurityProperties(CurrentUser.User_Name, CurrentUser.User_Password, CurrentFolderPath)
            CurrentFolderProperties = Folders_Properties(CurrentFolderPath)

            ' Controls belong to the UI thread, so the worker hands rendering back through Invoke
            ' rather than setting controls itself.
            If CurrentFolderSecurityProperties IsNot Nothing Then
                Me.Invoke(New del_RenderProperties(AddressOf Me.RenderProperties))
            Else
                Me.Invoke(New del_RenderProperties(AddressOf Me.DisablePermissionsTab))
            End If

        Catch ex As InvalidOperationException When Not IsHandleCreated OrElse IsDisposed OrElse Disposing
        Catch ex As Exception
            ' Invoke failures after the form has closed or lost its handle are caught by the
            ' filtered clause above and ignored; any other error is shown from the worker thread.
            System.Windows.Forms.MessageBox.Show(ex.Message, "Folder Properties", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Runs through Invoke when the service returns no security properties, leaving the tab visible
    ''' but unusable.
    ''' </summary>
    Private Sub DisablePermissionsTab()
        tbPermissions.Enabled = False
    End Sub

#Region " PaintForm() "

    ''' <summary>
    ''' Called at load and again on every Paint event, so these colours are reapplied on each
    ''' repaint.
    ''' </summary>
    Sub PaintForm()

        tbGeneral.BackColor = Color_TabBackColor
        tbPermissions.BackColor = Color_TabBackColor
        txtFolderContains.BackColor = Color_TabBackColor
        txtFolderDate.BackColor = Color_TabBackColor
        txtFolderPath.BackColor = Color_TabBackColor
        txtFolderType.BackColor = Color_TabBackColor

    End Sub

#End Region

#End Region

#Region " Post-Query Routines "

    ''' <summary>
    ''' Runs on the UI thread through Invoke from the worker, after both property sets have been
    ''' assigned.
    ''' </summary>
    Public Sub RenderProperties()

        If CurrentFolderSecurityProperties IsNot Nothing Then
            With CurrentFolderProperties
                txtFolderName.Text = .FolderName
                txtFolderPath.Text = CurrentFolderPath
                txtFolderType.Text = .FolderType
                txtFolderContains.Text = .FolderWorkOrders
                Try
                    ' A missing creation value, or one CDate cannot convert, shows "Not Available"
                    ' instead of raising an error.
                    If .FolderCreated = Nothing Then
                        txtFolderDate.Text = "Not Available"
                    Else
                        ' Date and time are joined with a comma, giving the long date followed by
                        ' the long time.
                        txtFolderDate.Text = CDate(.FolderCreated).ToLongDateString & ", " & CDate(.FolderCreated).ToLongTimeString
                    End If
                Catch ex As Exception
                    txtFolderDate.Text = "Not Available"
                End Try
            End With

            With CurrentFolderSecurityProperties
                chkWrite.Checked = .Folder_Write
                chkRead.Checked = .Folder_Read
                chkModify.Checked = .Folder_Modify
                chkDelete.Checked = .Folder_Delete
                chkListContents.Checked = .Folder_ListContents
            End With

            With CurrentFolderSecurityProperties
                ' An unrestricted folder shows one "All Users" row; a restricted one lists each
                ' stored permission entry.
                Select Case .FolderIsRestricted
                    Case False
                        Dim AllUsersEntry As New FolderPermissionEntry
                        With AllUsersEntry
                            .User = "All Users"
                        End With

                        AddEntryToListView(AllUsersEntry)
                    Case True
                        For Each FEntry As FolderPermissionEntry In .FolderPermissionEntries
                            AddEntryToListView(FEntry)
                        Next FEntry
                End Select

            End With

        End If

    End Sub

    ''' <summary>
    ''' Builds a "User|permission text" row and stores the entry object with the list item. Flags
    ''' are listed in the fixed order Delete, Modify, Read, List, Write, so a user named Editors
    ''' with Read and Write gets "Editors|Read and Write Permission Granted".
    ''' </summary>
    Public Sub AddEntryToListView(ByVal FolderPermissionEntry As FolderPermissionEntry)

        Dim myArraylist As New ArrayList
        Dim PermString As String

        With FolderPermissionEntry
            If .Delete Then myArraylist.Add("Delete")
            If .Modify Then myArraylist.Add("Modify")
            If .Read Then myArraylist.Add("Read")
            If .ListContents Then myArraylist.Add("List")
            If .Write Then myArraylist.Add("Write")

        End With

        ' Cases 0 to 5 cover every possible count of the five flags, so PermString is always
        ' assigned. With three flags, such as Delete, Read and Write, the result is "Delete, Read,
        ' and Write Permission Granted".
        Select Case myArraylist.Count
            Case 5
                PermString = myArraylist(0) & ", " & myArraylist(1) & ", " & myArraylist(2) & ", " & myArraylist(3) & ", and " & myArraylist(4) & " Permission Granted"
            Case 4
                PermString = myArraylist(0) & ", " & myArraylist(1) & ", " & myArraylist(2) & ", and " & myArraylist(3) & " Permission Granted"
            Case 3
                PermString = myArraylist(0) & ", " & myArraylist(1) & ", and " & myArraylist(2) & " Permission Granted"
            Case 2
                PermString = myArraylist(0) & " and " & myArraylist(1) & " Permission Granted"
            Case 1
                PermString = myArraylist(0) & " Permission Granted"
            Case 0
                PermString = "No Permissions Granted"
        End Select

        PermString = FolderPermissionEntry.User & "|" & PermString


        lstPermissions.Items.Add(New DraderelListBoxItem(PermString, FolderPermissionEntry))

    End Sub

    ''' <summary>
    ''' Produces the same sentence as AddEntryToListView, from the folder-level flags and without a
    ''' user prefix.
    ''' </summary>
    Public Function GeneratePermissionString(ByVal FolderSecurityProperties As FolderSecurityProperties)

        Dim myArraylist As New ArrayList
        Dim PermString As String

        With FolderSecurityProperties
            If .Folder_Delete Then myArraylist.Add("Delete")
            If .Folder_Modify Then myArraylist.Add("Modify")
            If .Folder_Read Then myArraylist.Add("Read")
            If .Folder_ListContents Then myArraylist.Add("List")
            If .Folder_Write Then myArraylist.Add("Write")
        End With

        Select Case myArraylist.Count
            Case 5
                PermString = myArraylist(0) & ", " & myArraylist(1) & ", " & myArraylist(2) & ", " & myArraylist(3) & ", and " & myArraylist(4) & " Permission Granted"
            Case 4
                PermString = myArraylist(0) & ", " & myArraylist(1) & ", " & myArraylist(2) & ", and " & myArraylist(3) & " Permission Granted"
            Case 3
                PermString = myArraylist(0) & ", " & myArraylist(1) & ", and " & myArraylist(2) & " Permission Granted"
            Case 2
                PermString = myArraylist(0) & " and " & myArraylist(1) & " Permission Granted"
            Case 1
                PermString = myArraylist(0) & " Permission Granted"
            Case 0
                PermString = "No Permissions Granted"
        End Select


        Return PermString

    End Function

#End Region

#Region " Form Events "

    ''' <summary>
    ''' Reapplies the colour scheme on each repaint.
    ''' </summary>
    Private Sub frmFolderSecurity_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        PaintForm()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Private Sub btnRestrictions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestrictions.Click

        ' The wait cursor covers creating the dialog; ShowDialog blocks until it closes, and then
        ' the cursor is reset.
        Cursor.Current = Cursors.WaitCursor

        Dim frm As New frmRestrictions
        frm.ShowDialog()

        Cursor.Current = Cursors.Default

    End Sub

#End Region

#Region " Delegates "

    ''' <summary>
    ''' This parameterless signature lets both RenderProperties and DisablePermissionsTab be passed
    ''' to Invoke.
    ''' </summary>
    Delegate Sub del_RenderProperties()

#End Region

End Class
