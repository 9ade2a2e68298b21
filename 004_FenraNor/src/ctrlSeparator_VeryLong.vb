' Paints a decorative separator made of two top panels with gradients running in opposite
' directions, plus a bottom panel whose paint handler gives the whole control its container's
' background. Colours come from the shared scheme values in modColorScheme. They are read again on
' every paint, so a scheme change shows up at the next repaint.
Option Strict Off
Option Explicit On
Imports System.Drawing
Imports FenraNor.ColorScheme.modColorScheme

Public Class ctrlSeparator_VeryLong

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Double buffering, all painting in WM_PAINT and user painting together cut flicker when
        ' this control's own surface redraws.
        SetStyle(ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.UserPaint, True)
        'Add any initialization after the InitializeComponent() call
        pnlTopRight.BackColor = Color_Gradient
        pnlTopLeft.BackColor = Color_Gradient
    End Sub

#End Region

    Private Sub pnlTopRight_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlTopRight.Paint
        pnlTopRight.BackColor = Color_Gradient

        With e.Graphics
            Dim Rectangle As Rectangle

            Rectangle = New Rectangle(0, 0, pnlTopRight.Width, pnlTopRight.Height)
            ' Fades from Color_Gradient at the left edge to Color_SubColor at the right edge.
            ' pnlTopLeft below uses the reverse colour order.
            Using LGB As New Drawing2D.LinearGradientBrush(Rectangle, Color_Gradient, Color_SubColor, Drawing2D.LinearGradientMode.Horizontal)
                .FillRectangle(LGB, Rectangle)
            End Using
        End With
    End Sub


    Private Sub pnlTopLeft_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlTopLeft.Paint
        pnlTopLeft.BackColor = Color_Gradient

        With e.Graphics

            Dim Rectangle As Rectangle
            Rectangle = New Rectangle(0, 0, pnlTopLeft.Width, pnlTopLeft.Height)
            Using LGB As New Drawing2D.LinearGradientBrush(Rectangle, Color_SubColor, Color_Gradient, Drawing2D.LinearGradientMode.Horizontal)
                .FillRectangle(LGB, Rectangle)
            End Using

        End With
    End Sub

    Private Sub pnlBottom_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlBottom.Paint
        ' Runs whenever the bottom panel repaints, copying the parent's colour so the control's
        ' uncovered area blends into its container.
        Me.BackColor = Me.Parent.BackColor
    End Sub
End Class
