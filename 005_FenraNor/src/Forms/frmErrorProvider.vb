''' <summary>Lists the errors of an operation (lstErrors) after it ends.</summary>
Public Class frmErrorProvider
    Inherits System.Windows.Forms.Form

    Public lstErrors As New ListBox

    Public Sub New()
        Dim Layout As New DialogLayout(Me, "Errors", 420)
        Layout.Text("The following errors occurred:")
        lstErrors.HorizontalScrollbar = True
        Layout.Full(lstErrors, 160)
        Dim btnOK As Button = DialogLayout.NewButton("OK", DialogResult.OK)
        Layout.Buttons(btnOK)
        Me.AcceptButton = btnOK
    End Sub
End Class
