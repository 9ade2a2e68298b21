' Pairs a label with a text box, exposing both texts as properties and switching the text box
' between single-line and scrolling multiline mode on each resize.
Option Explicit On 

Partial Public Class ctrlTextField
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Reads and writes the label directly, so the control stores no copy of the value.
    ''' </summary>
    Property FieldLabel() As String
        Get
            Return lblLabel.Text
        End Get
        Set(ByVal s As String)
            lblLabel.Text = s
        End Set
    End Property
    Property FieldText() As String
        Get
            Return txtField.Text
        End Get
        Set(ByVal s As String)
            txtField.Text = s
        End Set
    End Property

    Private Sub ctrlField_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ctrlField_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' Any height above 40 turns on scrolling multiline; exactly 40 or less reverts to one
        ' line.
        If Height > 40 Then        'stretch it
            txtField.Multiline = True
            txtField.ScrollBars = ScrollBars.Vertical
        Else
            txtField.Multiline = False
            txtField.Height = 20
            txtField.ScrollBars = ScrollBars.None
        End If

    End Sub
End Class
