''' <summary>Shows a note sent by the Server (txtNote, read only).</summary>
Public Class frmNote
    Inherits System.Windows.Forms.Form

    Public txtNote As New TextBox

    Public Sub New()
        Dim Layout As New DialogLayout(Me, "Note", 380)
        txtNote.Multiline = True
        txtNote.ReadOnly = True
        txtNote.ScrollBars = ScrollBars.Vertical
        Layout.Full(txtNote, 140)
        Dim btnOK As Button = DialogLayout.NewButton("OK", DialogResult.OK)
        Layout.Buttons(btnOK)
        Me.AcceptButton = btnOK
        Me.StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
