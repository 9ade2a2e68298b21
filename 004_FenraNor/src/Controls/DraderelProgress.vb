Imports FenraNor.ColorScheme.modColorScheme

''' <summary>
''' "Working" indicator of unknown length: while Animated is True a block of the scheme's main colour
''' runs along a sub-coloured track; when False the track stays empty.
''' </summary>
Public Class DraderelProgress
    Inherits System.Windows.Forms.Control

    Private WithEvents Timer As New Timer
    Private Position As Integer = 0

    Public Sub New()
        MyBase.New()
        SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        Timer.Interval = 50
        Me.Size = New Size(150, 12)
    End Sub

    Public Property Animated() As Boolean
        Get
            Return Timer.Enabled
        End Get
        Set(ByVal Value As Boolean)
            Timer.Enabled = Value
            Position = 0
            Me.Invalidate()
        End Set
    End Property

    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer.Tick
        Position = (Position + 6) Mod (Me.Width + Me.Width \ 3)
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        e.Graphics.Clear(Color_Gradient)
        Using Border As New Pen(Color_SubColor)
            e.Graphics.DrawRectangle(Border, 0, 0, Me.Width - 1, Me.Height - 1)
        End Using
        If Timer.Enabled Then
            Dim Block As New Rectangle(Position - Me.Width \ 3, 2, Me.Width \ 3, Math.Max(Me.Height - 4, 1))
            If Block.Width > 0 Then
                Using Brush As New Drawing2D.LinearGradientBrush(Block, Color_SubColor, Color_MainColor, Drawing2D.LinearGradientMode.Horizontal)
                    e.Graphics.FillRectangle(Brush, Block)
                End Using
            End If
        End If
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then Timer.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
