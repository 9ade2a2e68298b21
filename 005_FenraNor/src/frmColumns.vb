' Shows the user which columns of the main form's list view are visible and applies their choices.
' A width of 0 marks a column as hidden. The constructor adds one checkbox per column and places
' them in turn in two panels. Each box starts checked when its column's width is non-zero. OK then
' runs RenderColumns on both panels, which matches each checkbox to columns by header text and
' sets their widths.
Imports FenraNor.DataTrack.Forms

Public Class frmColumns

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        'Temporarily suspend painting
        Me.SuspendLayout()

        ' This flag flips on every pass, so with five columns the first, third and fifth go to
        ' pnlDetails1 and the second and fourth go to pnlDetails2.
        Dim Left As Boolean = True
        For Each clm As ColumnHeader In modForms.frmMain.ctrlMain.lstMain.Columns

            Dim chk As New CheckBox()

            chk.Text = clm.Text
            chk.Height = 25
            chk.FlatStyle = FlatStyle.System
            chk.Dock = DockStyle.Top

            If clm.Width = 0 Then
                chk.Checked = False
            Else
                chk.Checked = True
            End If

            If Left = True Then
                pnlDetails1.Controls.Add(chk)
            Else
                pnlDetails2.Controls.Add(chk)
            End If

            Left = Not Left

        Next

        Me.ResumeLayout()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmColumns_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set Form Icon
        SetIcon(Me)

        'Set Form Location
        SetFormLocation(Me)
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        'Show wait cursor
        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

        RenderColumns(pnlDetails1)
        RenderColumns(pnlDetails2)

        Me.Close()

        'Return cursor to normal
        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
    End Sub

    Public Sub RenderColumns(ByVal Panel As Panel)

        Dim check As CheckBox

        ' Columns are found by header text, so columns with the same text all follow one checkbox.
        For Each check In Panel.Controls

            For Each clm As ColumnHeader In modForms.frmMain.ctrlMain.lstMain.Columns

                If clm.Text = check.Text Then

                    Select Case check.Checked
                        Case True
                            ' A column being shown again gets a width of 100. A column that is
                            ' already visible keeps its current width.
                            If clm.Width = 0 Then clm.Width = 100
                        Case False
                            clm.Width = 0
                    End Select

                End If

            Next

        Next

    End Sub
End Class
