' A 13-pixel close button that swaps among normal, highlighted and pressed images as the mouse
' moves over it and clips itself to a square with cut corners. It also forwards clicks on its
' image as its own Click event.
<System.ComponentModel.DefaultEvent("Click")> _
Partial Public Class DraderelCloseBox

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        IntitializeRegion()

    End Sub

#Region "Initialize Region"
    Public Sub IntitializeRegion()
        Dim g As New System.Drawing.Drawing2D.GraphicsPath
        ' The eight points trace the 13 by 13 square with each corner cut one pixel diagonally, so
        ' the corners fall outside the control.
        g.AddPolygon(New System.Drawing.PointF() {New System.Drawing.PointF(1.0!, 0.0!), New System.Drawing.PointF(12.0!, 0.0!), New System.Drawing.PointF(13.0!, 1.0!), New System.Drawing.PointF(13.0!, 12.0!), New System.Drawing.PointF(12.0!, 13.0!), New System.Drawing.PointF(1.0!, 13.0!), New System.Drawing.PointF(0.0!, 12.0!), New System.Drawing.PointF(0.0!, 1.0!)})
        Me.Region = New System.Drawing.Region(g)
    End Sub
#End Region

    ''' <summary>
    ''' Clicks land on the child image, not the control, so they are re-raised here.
    ''' </summary>
    Private Sub imgMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgMain.Click
        RaiseEvent Click()
    End Sub

    Private Sub imgMain_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgMain.MouseEnter
        imgMain.Image = imgHighlighted.Image
    End Sub

    Private Sub imgMain_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgMain.MouseLeave
        imgMain.Image = imgNormal.Image
    End Sub

    Private Sub imgMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgMain.MouseDown
        imgMain.Image = imgPressed.Image
    End Sub

    ''' <summary>
    ''' Release always restores the normal image, even while the pointer stays over the button.
    ''' </summary>
    Private Sub imgMain_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgMain.MouseUp
        imgMain.Image = imgNormal.Image
    End Sub

    Event Click()

    ''' <summary>
    ''' Any resize is undone to 13 by 13, keeping the size matched to the region.
    ''' </summary>
    Private Sub DraderelCloseBox_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        MyBase.Size = New Size(13, 13)
    End Sub
End Class
