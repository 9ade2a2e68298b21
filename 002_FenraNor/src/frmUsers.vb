' Lets the user pick one user name from the organization's users by filtering on typed text, and
' hands the choice back through User. Loading copies the user collection and lists every name.
' Each keystroke rebuilds the list from that copy and preselects the first match, which enables OK
' through the selection handler. OK or a double-click stores the name and sets DialogResult to OK,
' so callers should read User only after that result.
Imports FenraNor.ColorScheme

Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Organization.modOrganization

Public Class frmUsers
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        dtFunctions.SetFormLocation(Me)
    End Sub

    ''' <summary>
    ''' Stays Nothing until OK or a double-click records a selection, so User returns Nothing after
    ''' Cancel.
    ''' </summary>
    Private xUser As String
    Private xParentFormProperties As frmFolderProperties
    Public ReadOnly Property User() As String
        Get
            Return xUser
        End Get
    End Property
    Private Users As ArrayList
    Public Sub PaintForm()
        pnlHeader.BackColor = ColorScheme.modColorScheme.Color_MainColor
        pnlSep.BackColor = ColorScheme.modColorScheme.Color_MainColor
    End Sub
    Private Sub frmUsers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PaintForm()
        ' Clone makes a shallow copy of the list, so the filter below works on this form's own
        ' list.
        Users = DataTrack.Organization.modOrganization.Collection.Users.Clone
        Dim User As User
        For Each User In Users
            lstUsers.Items.Add(User.User_Name)
        Next
        txtUserName.Select()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If lstUsers.SelectedItems.Count = 1 Then
            xUser = lstUsers.SelectedItem
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub txtFolderName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserName.TextChanged
        ' OK is disabled first so it stays off when nothing matches; selecting an item below turns
        ' it back on.
        lstUsers.Items.Clear()
        btnOK.Enabled = False
        Dim User As User
        Dim Legnth As Integer
        For Each User In Users
            Legnth = txtUserName.Text.Trim.Length
            ' Emptiness is judged on the trimmed text, but matching uses the text as typed, so
            ' spaces count. Typing "an" lists "Dana" and "ANDY", while typing only spaces lists
            ' everyone.
            If Legnth = 0 Then
                lstUsers.Items.Add(User.User_Name)
            Else
                If InStr(User.User_Name.ToLower, txtUserName.Text.ToLower) <> 0 Then
                    lstUsers.Items.Add(User.User_Name)
                End If
            End If

        Next
        If lstUsers.Items.Count > 0 Then
            ' Setting the index raises SelectedIndexChanged, which enables OK and lets Enter
            ' accept.
            lstUsers.SelectedIndex = 0
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub lstUsers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstUsers.SelectedIndexChanged
        Dim Count As Integer = lstUsers.SelectedItems.Count
        If Count = 0 Then
            btnOK.Enabled = False
            ' Clearing AcceptButton stops Enter from closing the form with no selection.
            Me.AcceptButton = Nothing
        Else
            btnOK.Enabled = True
            Me.AcceptButton = btnOK
        End If
    End Sub

    Private Sub frmUsers_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

    Private Sub lstUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstUsers.DoubleClick
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        If lstUsers.SelectedItems.Count = 1 Then
            xUser = lstUsers.SelectedItem
            Me.DialogResult = DialogResult.OK
        End If
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
End Class
