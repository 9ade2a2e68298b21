Imports FenraNor.DataTrack.Forms

Public Class frmLicenseAgreement

    ''' <summary>
    ''' Positioning runs after InitializeComponent, whose Manual StartPosition leaves placement to
    ''' SetFormLocation.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        'Set the program icon
        SetIcon(Me)

        'Center form on screen
        dtFunctions.SetFormLocation(Me)

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Needed when shown modelessly; Enter and Esc reach this button too, being Accept and
        ' Cancel.
        Close()

    End Sub

    Private Sub frmPrivacyPolicy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
