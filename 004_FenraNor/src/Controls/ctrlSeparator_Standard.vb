Imports FenraNor.ColorScheme.modColorScheme

''' <summary>
''' Horizontal divider of the task panels, drawn as ctrlSeparator_VeryLong is: a one-pixel line on
''' row 6 whose gradient colour meets in the middle and fades to the sub colour at both ends, over a
''' white line on row 7. The background takes the host's colour.
''' </summary>
Public Class ctrlSeparator_Standard
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()
        SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        Me.Size = New Size(219, 14)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        If Not Me.Parent Is Nothing Then Me.BackColor = Me.Parent.BackColor
        MyBase.OnPaint(e)
        Dim Half As Integer = (Me.Width - 16) \ 2
        If Half <= 0 Then Return
        With e.Graphics
            Dim Left As New Rectangle(8, 6, Half, 1)
            Dim Right As New Rectangle(8 + Half, 6, Half, 1)
            Using LeftBrush As New Drawing2D.LinearGradientBrush(Left, Color_SubColor, Color_Gradient, Drawing2D.LinearGradientMode.Horizontal)
                .FillRectangle(LeftBrush, Left)
            End Using
            Using RightBrush As New Drawing2D.LinearGradientBrush(Right, Color_Gradient, Color_SubColor, Drawing2D.LinearGradientMode.Horizontal)
                .FillRectangle(RightBrush, Right)
            End Using
            .FillRectangle(Brushes.White, 8, 7, Half * 2, 1)
        End With
    End Sub
End Class

''' <summary>
''' The shorter divider of the side panels: the same line as ctrlSeparator_Standard.
''' </summary>
Public Class ctrlSeparator
    Inherits ctrlSeparator_Standard
End Class
