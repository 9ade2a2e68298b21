''' <summary>
''' Asks for a password twice. OK is enabled only while both entries are equal; Password is the
''' entry. Callers may preset txtPass1/txtPass2 (change a password) and lblStat (the prompt).
''' </summary>
Public Class frmSetPassword
    Inherits System.Windows.Forms.Form

    Public lblStat As New Label
    Public WithEvents txtPass1 As New TextBox
    Public WithEvents txtPass2 As New TextBox
    Private btnOK As New Button
    Private btnCancel As New Button

    Public Sub New()
        MyBase.New()
        Me.Text = "Set Password"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(300, 150)
        lblStat.Text = "Specify a password"
        lblStat.SetBounds(12, 10, 276, 20)
        Dim lbl1 As New Label, lbl2 As New Label
        lbl1.Text = "Password:"
        lbl1.SetBounds(12, 42, 90, 20)
        lbl2.Text = "Confirm:"
        lbl2.SetBounds(12, 72, 90, 20)
        txtPass1.PasswordChar = "*"c
        txtPass1.SetBounds(104, 40, 184, 20)
        txtPass2.PasswordChar = "*"c
        txtPass2.SetBounds(104, 70, 184, 20)
        btnOK.Text = "OK"
        btnOK.DialogResult = DialogResult.OK
        btnOK.SetBounds(132, 112, 75, 24)
        btnCancel.Text = "Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.SetBounds(213, 112, 75, 24)
        Me.Controls.AddRange(New Control() {lblStat, lbl1, txtPass1, lbl2, txtPass2, btnOK, btnCancel})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
    End Sub

    Public ReadOnly Property Password() As String
        Get
            Return txtPass1.Text
        End Get
    End Property

    Private Sub txtPass_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtPass1.TextChanged, txtPass2.TextChanged
        btnOK.Enabled = (txtPass1.Text = txtPass2.Text)
    End Sub
End Class
