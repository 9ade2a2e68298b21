Imports FenraNor.ColorScheme.modColorScheme

''' <summary>
''' A task-panel link: a 16-pixel picture (LinkImage) followed by a link (LinkText). A click on the
''' link or on the picture raises LinkClicked with this control as the sender. Font, BackColor and
''' Enabled pass to the parts as they do for any UserControl.
''' </summary>
<System.ComponentModel.DefaultEvent("LinkClicked")> Public Class ctrlLinkLabel
    Inherits System.Windows.Forms.UserControl

    Public Event LinkClicked(ByVal sender As Object)

    Private WithEvents picImage As New PictureBox
    Private WithEvents lblLink As New LinkLabel

    Public Sub New()
        MyBase.New()
        ' Sized before the anchored parts are added, so their anchors keep these distances.
        Me.Size = New Size(180, 16)
        picImage.Size = New Size(16, 16)
        picImage.Location = New Point(0, 0)
        picImage.SizeMode = PictureBoxSizeMode.CenterImage
        picImage.Cursor = Cursors.Hand
        lblLink.Location = New Point(20, 0)
        lblLink.Size = New Size(160, 16)
        lblLink.AutoSize = False
        lblLink.TextAlign = ContentAlignment.MiddleLeft
        lblLink.LinkBehavior = LinkBehavior.HoverUnderline
        lblLink.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
        Me.Controls.Add(picImage)
        Me.Controls.Add(lblLink)
    End Sub

    Public Property LinkText() As String
        Get
            Return lblLink.Text
        End Get
        Set(ByVal Value As String)
            lblLink.Text = Value
        End Set
    End Property

    Public Property LinkImage() As Image
        Get
            Return picImage.Image
        End Get
        Set(ByVal Value As Image)
            picImage.Image = Value
        End Set
    End Property

    Private Sub lblLink_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles lblLink.Paint
        ' Set only on a change: each assignment repaints the link.
        If lblLink.LinkColor.ToArgb <> Color_MainColor.ToArgb Then lblLink.LinkColor = Color_MainColor
    End Sub

    Private Sub lblLink_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lblLink.LinkClicked
        RaiseEvent LinkClicked(Me)
    End Sub

    Private Sub picImage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picImage.Click
        RaiseEvent LinkClicked(Me)
    End Sub
End Class
