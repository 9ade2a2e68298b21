''' <summary>
''' The work order was saved elsewhere since it was opened: shows when it was last changed
''' (WorkOrder_GetLastWriteInfo) and asks whether to overwrite it (Yes) or not (No).
''' </summary>
Public Class frmDialogLastWriteInfo
    Inherits System.Windows.Forms.Form

    Public CurrentWorkOrderID As Integer
    Private lblInfo As Label

    Public Sub New()
        Dim Layout As New DialogLayout(Me, "Work Order Modified", 400)
        Layout.Text("This work order has been modified by someone else since you opened it.")
        lblInfo = Layout.Text("", 54)
        Layout.Text("Do you want to overwrite those changes with yours?")
        Dim btnNo As Button = DialogLayout.NewButton("&No", DialogResult.No)
        Layout.Buttons(DialogLayout.NewButton("&Yes", DialogResult.Yes), btnNo)
        Me.AcceptButton = btnNo
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Dim Info As DataTrack.Components.WoProperties = DataTrack.RemoteAccess.Service.modService.WorkOrder_GetLastWriteInfo(CurrentWorkOrderID)
        If Info Is Nothing Then
            lblInfo.Text = "Work Order #" & CurrentWorkOrderID & ": the last change could not be retrieved."
        Else
            lblInfo.Text = "Work Order #" & CurrentWorkOrderID & vbCrLf & "Last modified: " & Info.Wo_DateModified.ToString()
            If Info.Wo_ModificationHistory.Count > 0 Then lblInfo.Text &= vbCrLf & CStr(Info.Wo_ModificationHistory(Info.Wo_ModificationHistory.Count - 1).ToString())
        End If
    End Sub
End Class
