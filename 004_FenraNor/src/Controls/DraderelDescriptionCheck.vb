Imports FenraNor.ColorScheme.modColorScheme

''' <summary>
''' A check box (CheckText, bold) with a line of description below it (CheckDescription, in the
''' scheme's label colour), as the permission lists show them.
''' </summary>
Public Class DraderelDescriptionCheck
    Inherits System.Windows.Forms.UserControl

    Private chkMain As New CheckBox
    Private WithEvents lblDescription As New Label

    Public Sub New()
        MyBase.New()
        ' Sized before the anchored parts are added, so their anchors keep these distances.
        Me.Size = New Size(200, 48)
        chkMain.Location = New Point(0, 0)
        chkMain.Size = New Size(200, 18)
        chkMain.Font = New Font(Me.Font, FontStyle.Bold)
        chkMain.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        lblDescription.Location = New Point(17, 19)
        lblDescription.Size = New Size(183, 28)
        lblDescription.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
        Me.Controls.Add(chkMain)
        Me.Controls.Add(lblDescription)
    End Sub

    Public Property CheckText() As String
        Get
            Return chkMain.Text
        End Get
        Set(ByVal Value As String)
            chkMain.Text = Value
        End Set
    End Property

    Public Property CheckDescription() As String
        Get
            Return lblDescription.Text
        End Get
        Set(ByVal Value As String)
            lblDescription.Text = Value
        End Set
    End Property

    Public Property Checked() As Boolean
        Get
            Return chkMain.Checked
        End Get
        Set(ByVal Value As Boolean)
            chkMain.Checked = Value
        End Set
    End Property

    Private Sub lblDescription_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles lblDescription.Paint
        If lblDescription.ForeColor.ToArgb <> Color_LabelText.ToArgb Then lblDescription.ForeColor = Color_LabelText
    End Sub

    Private Sub lblDescription_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblDescription.Click
        If chkMain.Enabled Then chkMain.Checked = Not chkMain.Checked
    End Sub
End Class
