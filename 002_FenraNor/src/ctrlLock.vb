#Region " Imports "

Imports FenraNor.ColorScheme.modColorScheme

Imports FenraNor.DataTrack.Organization.modOrganization
Imports FenraNor.DataTrack.Forms.modForms

Imports FenraNor.DataTrack.Components


#End Region

Public Class ctrlLock

    ''' <summary>
    ''' Decrypts the stored organization password and compares it with the typed text as entered; a
    ''' match hides the lock panel on the main form, otherwise a warning appears and focus returns
    ''' to the box for another try.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Re-checks the enabled state, which the TextChanged handler clears whenever the box is
        ' blank or holds only whitespace.
        If btnOK.Enabled = True Then
            ' Decrypt Password
            Dim Decrypted As String = FenraNor.DataTrack.Components.Encryption.Decrypt(Collection.Organization_Password, "<encryption-key>")

            ' Check Password
            If txtPassword.Text = Decrypted Then
                DataTrack.Forms.modForms.frmMain.RenderLockPanel(False)
            Else
                MessageBox.Show("Incorrect password.  Please try again.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                txtPassword.Select()
            End If
        End If

    End Sub

    Private Sub ctrlLock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets Enter on the main form trigger OK, and only when that form exists.
        If DataTrack.Forms.modForms.frmMain IsNot Nothing Then DataTrack.Forms.modForms.frmMain.AcceptButton = btnOK

        ' Backcolor
        Me.BackColor = Color_SubColor

        ' Focus on Textbox
        txtPassword.Select()
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
        ' Whitespace-only text counts as empty, so "   " leaves OK disabled while " a " enables
        ' it.
        If txtPassword.Text.Trim.Length > 0 Then
            btnOK.Enabled = True
        Else
            btnOK.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Resets the background on every repaint, so the control picks up a Color_SubColor value that
    ''' changes after load.
    ''' </summary>
    Private Sub ctrlLock_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Me.BackColor = Color_SubColor
    End Sub

End Class
