''' <summary>
''' The link label of the task panels (Back, Forward, Refresh in the Help Center; Search in the
''' Desktop Client): a LinkLabel whose link colour follows the colour scheme unless the designer
''' sets its own. The whole label is the link. It draws its image and text itself at ImageAlign and
''' TextAlign: Mono's LinkLabel clips any text not aligned top-left.
''' </summary>
Public Class DataTrackLinkLabel
    Inherits System.Windows.Forms.LinkLabel

    Public Sub New()
        MyBase.New()
        Me.LinkColor = FenraNor.ColorScheme.modColorScheme.Color_MainColor
        Me.LinkBehavior = Windows.Forms.LinkBehavior.HoverUnderline
        Me.Cursor = Cursors.Hand
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        If Not Me.Image Is Nothing Then
            e.Graphics.DrawImage(Me.Image, Place(Me.ImageAlign, Me.Image.Size))
        End If
        Dim TextSize As Size = TextRenderer.MeasureText(Me.Text, Me.Font)
        Dim Colour As Color = Me.LinkColor
        If Not Me.Enabled Then Colour = Me.DisabledLinkColor
        TextRenderer.DrawText(e.Graphics, Me.Text, Me.Font, Place(Me.TextAlign, TextSize).Location, Colour)
    End Sub

    ' Where a box of the given size sits in the label for an alignment.
    Private Function Place(ByVal Align As ContentAlignment, ByVal Box As Size) As Rectangle
        Dim x As Integer = 0, y As Integer = 0
        If (Align And (ContentAlignment.TopCenter Or ContentAlignment.MiddleCenter Or ContentAlignment.BottomCenter)) <> 0 Then x = (Me.Width - Box.Width) \ 2
        If (Align And (ContentAlignment.TopRight Or ContentAlignment.MiddleRight Or ContentAlignment.BottomRight)) <> 0 Then x = Me.Width - Box.Width
        If (Align And (ContentAlignment.MiddleLeft Or ContentAlignment.MiddleCenter Or ContentAlignment.MiddleRight)) <> 0 Then y = (Me.Height - Box.Height) \ 2
        If (Align And (ContentAlignment.BottomLeft Or ContentAlignment.BottomCenter Or ContentAlignment.BottomRight)) <> 0 Then y = Me.Height - Box.Height
        Return New Rectangle(New Point(x, y), Box)
    End Function

    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Left AndAlso Me.Links.Count > 0 AndAlso Me.ClientRectangle.Contains(e.Location) Then
            OnLinkClicked(New LinkLabelLinkClickedEventArgs(Me.Links(0), e.Button))
        End If
    End Sub
End Class
