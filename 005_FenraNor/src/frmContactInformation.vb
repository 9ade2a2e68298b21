' A dialog that shows contact details, recolors itself from the shared color scheme, opens a web
' page or a new mail message through the shell when either link label is clicked, and closes on
' OK. The colors are set through PaintForm, which runs both at load and on every Paint event, so
' the form follows the scheme whenever it redraws.
Option Strict On
Option Explicit On 

Imports System.Windows.Forms

Public Class frmContactInformation
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region "   Form Events  "

    Private Sub frmContactInformation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        PaintForm()

        dtFunctions.SetFormLocation(Me)
    End Sub

#End Region

    Public Sub PaintForm()

        Me.BackColor = ColorScheme.modColorScheme.Color_FormBackColor
        pnlSide.BackColor = ColorScheme.modColorScheme.Color_SubColor
        pnlSep.BackColor = ColorScheme.modColorScheme.Color_SubColor
        ' The address box takes the form's background color so it blends into the form.
        txtAddress.BackColor = ColorScheme.modColorScheme.Color_FormBackColor

    End Sub

    Private Sub frmContactInformation_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Close()

    End Sub

    Private Sub lblFenraNor_LinkClicked(ByVal Sender As Object) Handles lblFenraNor.LinkClicked

        ' The wait cursor covers the time Process.Start takes to hand the link to the system's
        ' default handler; it is reset right after the call returns.
        Cursor.Current = Cursors.WaitCursor

        'Open FenraNor Web site
        Process.Start("http://www.vendor.example")

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub lblEmail_LinkClicked(ByVal Sender As Object) Handles lblEmail.LinkClicked

        Cursor.Current = Cursors.WaitCursor

        'Open a new e-mail message
        Process.Start("mailto:contact@vendor.example")

        Cursor.Current = Cursors.Default

    End Sub

End Class
