Imports FenraNor.DataTrack.Forms

Public Class frmPrivacyPolicy

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Set the icon
        Call SetIcon(Me)

        ' Center the form on screen
        Call SetFormLocation(Me)  ' dtFunctions

    End Sub

    ''' <summary>
    ''' btnOK also carries DialogResult Cancel, so ShowDialog returns Cancel however this dialog is
    ''' closed.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub frmPrivacyPolicy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
