' Paints a vertical separator: a left panel filled top to bottom with a gradient from
' Color_Gradient to Color_SubColor. The control's own background copies its container's colour on
' each paint. Resizing repaints the panel so the gradient fits the new height.
Option Strict Off
Option Explicit On
Imports FenraNor.ColorScheme.modColorScheme
Public Class ctrlVerticalSeparator

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        SetStyle(ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.UserPaint, True)
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        'Add any initialization after the InitializeComponent() call
        pnlLeft.BackColor = Color_Gradient
    End Sub

#End Region

    Private Sub pnlLeft_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlLeft.Paint
        pnlLeft.BackColor = Color_Gradient

        With e.Graphics
            Dim Rectangle As Rectangle

            Rectangle = New Rectangle(0, 0, pnlLeft.Width, pnlLeft.Height)
            ' Vertical mode runs the gradient from the top edge to the bottom edge. The brush is
            ' disposed straight after the single fill.
            Dim LGB As New Drawing2D.LinearGradientBrush(Rectangle, Color_Gradient, Color_SubColor, Drawing2D.LinearGradientMode.Vertical)
            .FillRectangle(LGB, Rectangle)
            LGB.Dispose()
        End With
    End Sub

    Private Sub ctrlVerticalSeparator_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Me.BackColor = Me.Parent.BackColor
    End Sub

    Private Sub ctrlVerticalSeparator_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.pnlLeft.Refresh()
    End Sub
End Class
