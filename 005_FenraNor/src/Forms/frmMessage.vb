Imports System.Runtime.InteropServices

''' <summary>
''' A message between two clients over the Server's TCP channel: "Message|SenderGUID|ReceiverGUID|
''' Body|From|To" (the Server forwards it to the client with ReceiverGUID). A received message is
''' shown read only; Reply turns it into a new message back to its sender.
''' </summary>
Public Class frmMessage
    Inherits System.Windows.Forms.Form

    Public txtFrom As New TextBox
    Public txtTo As New TextBox
    Public txtMessage As New TextBox
    Public btnSend As Button
    Public Message_SenderGUID As String
    Public Message_ReceiverGUID As String

    <DllImport("user32.dll", EntryPoint:="FlashWindow")> _
    Private Shared Function Win32FlashWindow(ByVal hwnd As IntPtr, ByVal bInvert As Boolean) As Boolean
    End Function

    ''' <summary>Flashes the window's task bar button (Windows only; elsewhere nothing happens).</summary>
    Public Shared Sub FlashWindow(ByVal hwnd As Integer, ByVal bInvert As Boolean)
        Try
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then Win32FlashWindow(New IntPtr(hwnd), bInvert)
        Catch
        End Try
    End Sub

    Public Sub New()
        Dim Layout As New DialogLayout(Me, "Message", 380)
        Me.MinimizeBox = True
        Me.ShowInTaskbar = True
        txtFrom.ReadOnly = True
        txtTo.ReadOnly = True
        Layout.Row("From:", txtFrom)
        Layout.Row("To:", txtTo)
        txtMessage.Multiline = True
        txtMessage.ScrollBars = ScrollBars.Vertical
        Layout.Full(txtMessage, 120)
        btnSend = DialogLayout.NewButton("&Send", DialogResult.None)
        Dim btnClose As Button = DialogLayout.NewButton("Close", DialogResult.Cancel)
        Layout.Buttons(btnSend, btnClose)
        AddHandler btnSend.Click, AddressOf btnSend_Click
        ' A received message is not modal: its Cancel result would not close it.
        AddHandler btnClose.Click, AddressOf btnClose_Click
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    Private Sub btnSend_Click(ByVal sender As Object, ByVal e As EventArgs)
        If txtMessage.ReadOnly Then
            ' Reply: the sender of the message received becomes the receiver.
            Dim tGUID As String = Message_SenderGUID, tName As String = txtFrom.Text
            Message_SenderGUID = Message_ReceiverGUID
            Message_ReceiverGUID = tGUID
            txtFrom.Text = txtTo.Text
            txtTo.Text = tName
            txtMessage.Text = ""
            txtMessage.ReadOnly = False
            btnSend.Text = "&Send"
            Me.Text = "Message to " & txtTo.Text
            txtMessage.Focus()
            Return
        End If
        If txtMessage.Text.Trim.Length = 0 Then Return
        Try
            DataTrack.Management.CurrentSession.modCurrentSession.CurrentClient.Send("Message|" & Message_SenderGUID & "|" & Message_ReceiverGUID & "|" & _
                dtFunctions.EncodeString(txtMessage.Text) & "|" & txtFrom.Text & "|" & txtTo.Text)
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("The message could not be sent: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
