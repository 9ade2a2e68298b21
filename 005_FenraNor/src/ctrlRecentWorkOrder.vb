''' <summary>
''' Wraps two labels as string properties, so callers read and write the shown headline and text
''' directly, with no separate stored copy of either value.
''' </summary>
Public Class ctrlRecentWorkOrder

    Public Sub New()
        ' The labels are created by InitializeComponent, so both properties depend on the
        ' constructor having completed.
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Property LinkHeadline() As String
        Get
            Return Me.lblHeadline.Text
        End Get
        Set(ByVal Value As String)
            Me.lblHeadline.Text = Value
        End Set
    End Property

    Public Property LinkText() As String
        Get
            Return Me.lblText.Text
        End Get
        Set(ByVal Value As String)
            Me.lblText.Text = Value
        End Set
    End Property

    Private Sub ctrlRecentWorkOrder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
