Imports FenraNor.DataTrack.Forms.modForms
Imports FenraNor.DataTrack.Server

''' <summary>
''' Sends a text to the selected connected clients (View Connected Clients, Send Message). Each
''' client gets "ServerMessage|" and the text encoded by EncodeString, which the Desktop Client
''' decodes and shows as a Server Notification.
''' </summary>
Public Class frmServerMessage
    Inherits System.Windows.Forms.Form

    ''' <summary>The client IDs, keys into TCPServer.Clients.</summary>
    Public SelectedClients As New ArrayList
    Friend WithEvents txtMessage As New TextBox
    Friend WithEvents btnSend As New Button
    Friend WithEvents btnCancel As New Button
    Friend lblMessage As New Label

    Public Sub New()
        MyBase.New()
        Me.Text = "Send Message"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False : Me.MinimizeBox = False : Me.ShowInTaskbar = False
        Me.ClientSize = New Size(380, 210)
        lblMessage.Text = "Message to send to the selected client(s):"
        lblMessage.SetBounds(12, 12, 356, 18)
        txtMessage.Multiline = True : txtMessage.ScrollBars = ScrollBars.Vertical
        txtMessage.SetBounds(12, 34, 356, 126)
        btnSend.Text = "&Send" : btnSend.SetBounds(212, 172, 75, 25)
        btnCancel.Text = "&Cancel" : btnCancel.SetBounds(293, 172, 75, 25)
        btnCancel.DialogResult = DialogResult.Cancel
        Me.Controls.AddRange(New Control() {lblMessage, txtMessage, btnSend, btnCancel})
        Me.AcceptButton = btnSend : Me.CancelButton = btnCancel
        Me.BackColor = ColorScheme.modColorScheme.Color_TabBackColor
        dtFunctions.SetFormLocation(Me)
    End Sub

    Private Sub btnSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSend.Click
        If txtMessage.Text.Trim.Length = 0 Then Exit Sub
        For Each strClient As String In SelectedClients
            Dim objClient As Client = DirectCast(DataTrack.Forms.modForms.frmMain.TCPServer.Clients(strClient), Client)
            If objClient IsNot Nothing Then objClient.Send("ServerMessage|" & dtFunctions.EncodeString(txtMessage.Text))
        Next
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
