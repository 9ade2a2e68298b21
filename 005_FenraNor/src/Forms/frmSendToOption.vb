''' <summary>Confirms a Send To: the folder (lblDirectory) and whether the work orders are copied (chkCopy) or moved.</summary>
Public Class frmSendToOption
    Inherits System.Windows.Forms.Form

    Public lblDirectory As Label
    Public chkCopy As New CheckBox

    Public Sub New()
        Dim Layout As New DialogLayout(Me, "Send To", 360)
        Layout.Text("Send the selected work order(s) to:")
        lblDirectory = Layout.Text("")
        lblDirectory.Font = New Font(Me.Font, FontStyle.Bold)
        chkCopy.Text = "&Copy the work order(s) instead of moving them"
        chkCopy.Checked = Not DataTrack.Settings.ModSettings.SendToMoveAsDefault
        Layout.Full(chkCopy, 22)
        Dim btnOK As Button = DialogLayout.NewButton("OK", DialogResult.OK)
        Layout.Buttons(btnOK, DialogLayout.NewButton("Cancel", DialogResult.Cancel))
        Me.AcceptButton = btnOK
    End Sub
End Class
