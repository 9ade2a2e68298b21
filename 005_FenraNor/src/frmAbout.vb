' An About dialog that shows the product name, a version line and a fixed release date, coloured
' from the shared colour scheme. Colours are set in the constructor and again on Load, then set
' again on every Paint of the form, header panel and side panel, so the scheme values current at
' paint time are used. The contact button opens a contact form modally.
Imports FenraNor.ColorScheme
Imports FenraNor.DataTrack.Forms

Public Class frmAbout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        SetIcon(Me)

        pnlHeader.BackColor = Color_MainColor
        pnlSepTop.BackColor = Color_MainColor
        pnlSide.BackColor = Color_SubColor
        pnlSep.BackColor = Color_SubColor

        dtFunctions.SetFormLocation(Me)
    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = Application.ProductName
        Me.lblAppName.Text = Application.ProductName

        Me.BackColor = Color_FormBackColor
        lblReleasedDate.BackColor = Color_FormBackColor
        lblVersion.BackColor = Color_FormBackColor
        txtLegalNotice.BackColor = Color_FormBackColor

        ' If building the version text throws, the label falls back to text without the product
        ' version, and the release date label keeps whatever text it already had.
        Try
            lblVersion.Text = "Desktop Client Version 2003 " & Application.ProductVersion
            lblReleasedDate.Text = "Released " & FormatDateTime(#8/19/2003#, DateFormat.LongDate)
        Catch ex As Exception
            lblVersion.Text = "Desktop Client Version 2003"
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Close()

    End Sub

    Private Sub pnlSide_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlSide.Paint

        ' The separator panels are coloured inside the side and header panels' Paint handlers
        ' because they have no Paint handlers of their own.
        pnlSide.BackColor = Color_SubColor
        pnlSep.BackColor = Color_SubColor

    End Sub

    Private Sub pnlHeader_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlHeader.Paint

        pnlHeader.BackColor = Color_MainColor
        pnlSepTop.BackColor = Color_MainColor

    End Sub

    Private Sub frmAbout_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        Me.BackColor = Color_FormBackColor
        lblReleasedDate.BackColor = Color_FormBackColor
        lblVersion.BackColor = Color_FormBackColor
        txtLegalNotice.BackColor = Color_FormBackColor

    End Sub

    Private Sub btnContactInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContactInfo.Click

        Cursor.Current = Cursors.WaitCursor

        ' ShowDialog blocks until the contact form closes, so the wait cursor covers only the
        ' form's construction, and Dispose is needed because a form shown modally is not disposed
        ' when it closes.
        Dim frm As New frmContactInformation
        frm.ShowDialog()
        frm.Dispose()

        Cursor.Current = Cursors.Default

    End Sub

End Class
