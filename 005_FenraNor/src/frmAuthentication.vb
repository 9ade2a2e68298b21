Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Components.Services
Imports FenraNor.DataTrack.RemoteAccess.Service
Imports FenraNor.DataTrack.Settings
Imports FenraNor.ColorScheme


''' <summary>
''' Login dialog whose CurrentUser, CurrentUserSecurityRestrictions and CurrentPassword properties
''' are filled only by a successful btnLogin_Click and reset to Nothing by a failed one.
''' </summary>
Public Class frmAuthentication

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.PaintForm()
        ' Gives the username box the initial focus.
        txtUserName.Select()
        txtPassword.PasswordChar = "•"c

        SetFormLocation(Me)  'Set the location of the form

    End Sub

''' <summary>
''' Reads the colors from modColorScheme on each call, so the Paint handler picks up any scheme
''' change the next time the form repaints.
''' </summary>
Public Sub PaintForm()
    Me.BackColor = modColorScheme.Color_BackColor
    Me.pnlHeader.BackColor = modColorScheme.Color_MainColor
    Me.lblHeader.ForeColor = Color.White
    Me.pnlHeader.BackColor = Me.pnlHeader.BackColor
    Me.pnlSide.BackColor = modColorScheme.Color_SubColor
    Me.CtrlVerticalSeparator1.BackColor = modColorScheme.Color_SubColor
    Me.pnlSep.BackColor = Me.pnlHeader.BackColor
End Sub

    Private xCurrentUserSecurityRestrictions As UserSecurityRestrictions
    Private xCurrentUser As User
    Private xCurrentPassword As String
    Public ReadOnly Property CurrentPassword() As String
        Get
            Return xCurrentPassword
        End Get
    End Property
    Public ReadOnly Property CurrentUserSecurityRestrictions() As UserSecurityRestrictions
        Get
            Return xCurrentUserSecurityRestrictions
        End Get
    End Property
    Public ReadOnly Property CurrentUser() As User
        Get
            Return xCurrentUser
        End Get
    End Property
    Private Sub frmAuthentication_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting Checked can raise chkRemember_CheckedChanged, which writes the same flag back
        ' and, when it is False, blanks the saved password.
        Me.chkRemember.Checked = ModSettings.AuthenticationRemember
        If ModSettings.AuthenticationRemember Then
            Me.txtPassword.Text = ModSettings.AuthenticationPassword
            Me.txtUserName.Text = ModSettings.AuthenticationUsername
        End If
    End Sub
    Private Sub btnLogin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        With modService.Service
            ' A result of Nothing is taken to mean the credentials did not match.
            Dim getUser As User = modService.User_GetUser(txtUserName.Text, txtPassword.Text)
            If getUser IsNot Nothing Then  'The user exists!
                xCurrentUserSecurityRestrictions = getUser.User_SecurityRestrictions
                xCurrentUser = getUser
                xCurrentPassword = txtPassword.Text
                ' Credentials are written only when Remember is ticked; with it unticked, earlier
                ' saved values are left as they are.
                If chkRemember.Checked Then
                    ModSettings.AuthenticationUsername = txtUserName.Text
                    ModSettings.AuthenticationPassword = txtPassword.Text
                End If
                ' When the form is shown with ShowDialog, setting DialogResult closes it and makes
                ' ShowDialog return OK.
                Me.DialogResult = DialogResult.OK
            Else
                ' Clearing all three keeps a user from an earlier successful attempt from being
                ' exposed after a failed one.
                xCurrentUserSecurityRestrictions = Nothing
                xCurrentUser = Nothing
                xCurrentPassword = Nothing
                MessageBox.Show("Incorrect username and password.  Please try again.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End With
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub pnlHeader_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlHeader.Paint
    End Sub

    Private Sub frmAuthentication_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Reapplies the scheme colors on each form repaint.
        Me.PaintForm()
    End Sub

    Private Sub chkRemember_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRemember.CheckedChanged
        ' The flag is saved as soon as the box is toggled, not only when Login is clicked.
        ModSettings.AuthenticationRemember = chkRemember.Checked
        If Not chkRemember.Checked Then
            ModSettings.AuthenticationPassword = String.Empty
        End If
    End Sub
End Class
