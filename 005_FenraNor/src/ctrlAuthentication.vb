Imports System.ComponentModel

''' <summary>
''' Notice control showing that access to a folder was denied.
''' </summary>
Public Class ctrlAuthentication

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub ctrlAuthentication_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

End Class
