Imports FenraNor.ColorScheme.modColorScheme

''' <summary>
''' Title bar of a task panel: the title in bold over a gradient from white to the scheme's sub
''' colour (Inverted: from the main colour to the sub colour, white text), and a DraderelCloseBox at
''' the right when ShowCloseBox is set. A click on the bar raises TitleClicked (the owner collapses
''' or expands its DataTrackPanel); a click on the close box raises CloseBoxClicked.
''' </summary>
<System.ComponentModel.DefaultEvent("TitleClicked")> Public Class ctrlPanelHeader
    Inherits System.Windows.Forms.UserControl

    Public Event TitleClicked()
    Public Event CloseBoxClicked()

    Private WithEvents CloseBox As New DraderelCloseBox
    Private xTitle As String = ""
    Private xInverted As Boolean = False

    Public Sub New()
        MyBase.New()
        SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        Me.Size = New Size(228, 30)
        CloseBox.Visible = False
        CloseBox.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        CloseBox.Location = New Point(Me.Width - 21, 9)
        Me.Controls.Add(CloseBox)
        Me.Cursor = Cursors.Hand
    End Sub

    Public Property Title() As String
        Get
            Return xTitle
        End Get
        Set(ByVal Value As String)
            xTitle = Value
            Me.Invalidate()
        End Set
    End Property

    Public Property Inverted() As Boolean
        Get
            Return xInverted
        End Get
        Set(ByVal Value As Boolean)
            xInverted = Value
            Me.Invalidate()
        End Set
    End Property

    Public Property ShowCloseBox() As Boolean
        Get
            Return CloseBox.Visible
        End Get
        Set(ByVal Value As Boolean)
            CloseBox.Visible = Value
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim Bar As New Rectangle(0, 0, Math.Max(Me.Width, 1), Math.Max(Me.Height, 1))
        Dim StartColor As Color = Color.White
        Dim TextColor As Color = Color_MainColor
        If xInverted Then
            StartColor = Color_MainColor
            TextColor = Color.White
        End If
        Using Brush As New Drawing2D.LinearGradientBrush(Bar, StartColor, Color_SubColor, Drawing2D.LinearGradientMode.Horizontal)
            e.Graphics.FillRectangle(Brush, Bar)
        End Using
        Dim TitleFont As New Font(Me.Font, FontStyle.Bold)
        Dim Format As New StringFormat
        Format.LineAlignment = StringAlignment.Center
        Format.Trimming = StringTrimming.EllipsisCharacter
        Format.FormatFlags = StringFormatFlags.NoWrap
        Dim Right As Integer = Me.Width - Me.DockPadding.Left
        If CloseBox.Visible Then Right = CloseBox.Left - 4
        Using TextBrush As New SolidBrush(TextColor)
            e.Graphics.DrawString(xTitle, TitleFont, TextBrush, New RectangleF(Me.DockPadding.Left, 0, Math.Max(Right - Me.DockPadding.Left, 1), Me.Height), Format)
        End Using
        TitleFont.Dispose()
    End Sub

    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
        MyBase.OnClick(e)
        RaiseEvent TitleClicked()
    End Sub

    Private Sub CloseBox_Click() Handles CloseBox.Click
        RaiseEvent CloseBoxClicked()
    End Sub
End Class
