' Builds a titled separator from a caption label and a top panel whose first pixel row carries a
' horizontal gradient. Clicks and mouse button events on either child are re-raised through this
' control's own events. Resizing forces the panel to redraw so the gradient spans the new width.
' Scheme colours from modColorScheme are reapplied on each paint.
Option Strict Off
Option Explicit On
Imports FenraNor.ColorScheme.modColorScheme
''' <summary>
''' DefaultEvent makes the designer wire up Click when the control is double-clicked.
''' </summary>
<System.ComponentModel.DefaultEvent("Click")> Public Class ctrlTextSeparator

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        SetStyle(ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.UserPaint, True)
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        pnlTop.BackColor = Color_Gradient
    End Sub

#End Region
    ''' <summary>
    ''' These events are raised with the child label or panel as sender, not the separator itself.
    ''' </summary>
    Public Event MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Event Click(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    ''' <summary>
    ''' Kept only in the label, so reading it returns whatever the label currently shows.
    ''' </summary>
    Public Property SeparatorText() As String
        Get
            Return lblText.Text
        End Get
        Set(ByVal Value As String)
            lblText.Text = Value
        End Set
    End Property

    Private Sub pnlTop_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlTop.Paint
        Try
            ' A zero-width panel is skipped because LinearGradientBrush does not accept an empty
            ' rectangle. Any other exception while painting is discarded, which leaves the panel
            ' unpainted.
            If pnlTop.Width <> 0 Then
                pnlTop.BackColor = Color_Gradient

                With e.Graphics
                    Dim Rectangle As Rectangle

                    ' Only the top one-pixel row gets the gradient. For example, a width of 200
                    ' fills x 0 to 199 at y 0, fading from Color_Gradient to Color_SubColor. The
                    ' rest of the panel shows its Color_Gradient BackColor.
                    Rectangle = New Rectangle(0, 0, pnlTop.Width, 1)
                    Using LGB As New Drawing2D.LinearGradientBrush(Rectangle, Color_Gradient, Color_SubColor, Drawing2D.LinearGradientMode.Horizontal)
                        .FillRectangle(LGB, Rectangle)
                    End Using
                End With
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblText_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblText.Paint
        ' Reapplied on every paint so the caption follows the current scheme colour.
        lblText.ForeColor = Color_LabelText
    End Sub

    Private Sub ctrlTextSeparator_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Try
        Catch ex As Exception
        End Try
        ' Refresh repaints at once, so the gradient row is redrawn across the new width.
        Me.pnlTop.Refresh()
    End Sub

    Private Sub lblText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblText.Click
        RaiseEvent Click(sender, e)
    End Sub

    Private Sub lblText_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblText.MouseDown
        RaiseEvent MouseDown(sender, e)
    End Sub
    Private Sub lblText_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblText.MouseUp
        RaiseEvent MouseUp(sender, e)
    End Sub
    Private Sub pnlTop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlTop.Click
        RaiseEvent Click(sender, e)
    End Sub

    Private Sub pnlTop_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlTop.MouseDown
        RaiseEvent MouseDown(sender, e)
    End Sub
    Private Sub pnlTop_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlTop.MouseUp
        RaiseEvent MouseUp(sender, e)
    End Sub
End Class
