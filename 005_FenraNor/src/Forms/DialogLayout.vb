''' <summary>Lays out the small code-built dialogs of the client: caption rows top-down, buttons bottom right.</summary>
Friend Class DialogLayout
    Private xForm As Form
    Private xTop As Integer = 12
    Private xButtonRight As Integer

    Public Sub New(ByVal Form As Form, ByVal Title As String, ByVal Width As Integer)
        xForm = Form
        Form.Text = Title
        Form.FormBorderStyle = FormBorderStyle.FixedDialog
        Form.MaximizeBox = False
        Form.MinimizeBox = False
        Form.ShowInTaskbar = False
        Form.StartPosition = FormStartPosition.CenterParent
        Form.ClientSize = New Size(Width, 100)
        Form.BackColor = ColorScheme.modColorScheme.Color_BackColor
    End Sub

    Public ReadOnly Property Top() As Integer
        Get
            Return xTop
        End Get
    End Property

    ''' <summary>A text line across the dialog.</summary>
    Public Function Text(ByVal Caption As String, Optional ByVal Height As Integer = 18) As Label
        Dim l As New Label
        l.Text = Caption
        l.SetBounds(12, xTop, xForm.ClientSize.Width - 24, Height)
        xForm.Controls.Add(l)
        xTop += Height + 4
        Return l
    End Function

    ''' <summary>A caption on the left and the field beside it.</summary>
    Public Function Row(ByVal Caption As String, ByVal Field As Control, Optional ByVal Height As Integer = 0) As Control
        Dim l As New Label
        l.Text = Caption
        l.SetBounds(12, xTop + 3, 120, 18)
        xForm.Controls.Add(l)
        If Height = 0 Then Height = Field.Height
        Field.SetBounds(136, xTop, xForm.ClientSize.Width - 148, Height)
        xForm.Controls.Add(Field)
        xTop += Height + 6
        Return Field
    End Function

    ''' <summary>A control across the whole width.</summary>
    Public Function Full(ByVal Field As Control, ByVal Height As Integer) As Control
        Field.SetBounds(12, xTop, xForm.ClientSize.Width - 24, Height)
        xForm.Controls.Add(Field)
        xTop += Height + 6
        Return Field
    End Function

    ''' <summary>Places the buttons in a row at the bottom right and fixes the dialog height.</summary>
    Public Sub Buttons(ByVal ParamArray List() As Button)
        xTop += 6
        Dim x As Integer = xForm.ClientSize.Width - 12
        For i As Integer = List.Length - 1 To 0 Step -1
            x -= 80
            List(i).SetBounds(x, xTop, 75, 24)
            List(i).FlatStyle = FlatStyle.System
            xForm.Controls.Add(List(i))
            x -= 6
        Next
        xForm.ClientSize = New Size(xForm.ClientSize.Width, xTop + 36)
    End Sub

    Public Shared Function NewButton(ByVal Caption As String, ByVal Result As DialogResult) As Button
        Dim b As New Button
        b.Text = Caption
        b.DialogResult = Result
        Return b
    End Function
End Class
