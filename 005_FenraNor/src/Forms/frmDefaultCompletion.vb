''' <summary>Asks whether a work order set to Completed goes into the default completion folder (Yes / No).</summary>
Public Class frmDefaultCompletion
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Dim Layout As New DialogLayout(Me, "Default Completion Folder", 380)
        Layout.Text("This work order is completed. Do you want to place it in the Default Completion Folder" & vbCrLf & _
            """" & DataTrack.Settings.ModSettings.DefaultCompletionFolder & """?", 50)
        Dim btnYes As Button = DialogLayout.NewButton("&Yes", DialogResult.Yes)
        Layout.Buttons(btnYes, DialogLayout.NewButton("&No", DialogResult.No))
        Me.AcceptButton = btnYes
    End Sub
End Class
