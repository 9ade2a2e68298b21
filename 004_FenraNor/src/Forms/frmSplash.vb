Imports FenraNor.ColorScheme.modColorScheme

''' <summary>
''' Start-up window of the Server and the Desktop Client: the product name over a gradient of the
''' scheme's colours, with the loading progress (progMain, lblPercent) the Server advances.
''' </summary>
Public Class frmSplash
    Inherits System.Windows.Forms.Form

    Public progMain As New ProgressBar
    Public lblPercent As New Label
    Private lblTitle As New Label

    Public Sub New()
        MyBase.New()
        Me.FormBorderStyle = FormBorderStyle.None
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ShowInTaskbar = False
        Me.ClientSize = New Size(400, 160)
        Me.Text = Application.ProductName
        lblTitle.BackColor = Color.Transparent
        lblTitle.ForeColor = Color.White
        lblTitle.Font = New Font("Tahoma", 16, FontStyle.Bold)
        lblTitle.Text = Application.ProductName
        lblTitle.TextAlign = ContentAlignment.MiddleLeft
        lblTitle.SetBounds(16, 24, 368, 70)
        progMain.SetBounds(16, 116, 320, 16)
        lblPercent.BackColor = Color.Transparent
        lblPercent.ForeColor = Color.White
        lblPercent.TextAlign = ContentAlignment.MiddleRight
        lblPercent.SetBounds(340, 116, 44, 16)
        Me.Controls.AddRange(New Control() {lblTitle, progMain, lblPercent})
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim Area As New Rectangle(0, 0, Math.Max(Me.Width, 1), Math.Max(Me.Height, 1))
        Using Brush As New Drawing2D.LinearGradientBrush(Area, Color_MainColor, Color_SubColor, Drawing2D.LinearGradientMode.ForwardDiagonal)
            e.Graphics.FillRectangle(Brush, Area)
        End Using
    End Sub
End Class
