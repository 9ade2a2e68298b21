''' <summary>Tells the user that the security restrictions of the account forbid what was asked.</summary>
Public Class frmSecurityDialog
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Dim Layout As New DialogLayout(Me, "Security Restriction", 360)
        Layout.Text("You do not have permission to perform this action." & vbCrLf & vbCrLf & _
            "Your user account's security restrictions do not allow it. Contact your " & Application.ProductName & _
            " administrator if you need this permission.", 70)
        Dim btnOK As Button = DialogLayout.NewButton("OK", DialogResult.OK)
        Layout.Buttons(btnOK)
        Me.AcceptButton = btnOK
    End Sub
End Class
