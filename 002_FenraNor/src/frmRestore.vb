' Lets the user pick a .dtb backup file and choose whether users and work orders are restored,
' then hands the restore to a modal frmGenerating dialog. Once a restore has been attempted, this
' form closes whether it succeeded or failed. The back colour is read from the colour scheme on
' load and again on every repaint.
Imports System.IO

Public Class frmRestore

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        dtFunctions.SetFormLocation(Me)
    End Sub

    ''' <summary>
    ''' The colour is read fresh on each call, so a changed scheme shows on the next load or
    ''' repaint.
    ''' </summary>
    Public Sub PaintForm()

        Dim theColor As System.Drawing.Color
        theColor = FenraNor.ColorScheme.modColorScheme.Color_TabBackColor
        Me.BackColor = theColor

    End Sub
    Private Sub frmRestore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        PaintForm()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        'New openfile dialog
        Dim theDialog As New OpenFileDialog

        'Set filters for backup files
        theDialog.Filter = "DataTrack Backup Files|*.dtb"
        theDialog.Title = "Restore Backup"

        'Ensure the file exists
        theDialog.CheckFileExists = True

        'Display
        Dim theResult As DialogResult = theDialog.ShowDialog()

        'Put it in the textbox
        If theResult = DialogResult.OK Then
            Me.txtBackupPath.Text = theDialog.FileName
        ElseIf File.Exists(theDialog.FileName) Then
            Me.txtBackupPath.Text = theDialog.FileName
        End If

    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click

        ' The restore runs only while the button is enabled.
        If Me.btnRestore.Enabled Then

            'Ensure the file exists
            If File.Exists(Me.txtBackupPath.Text) Then

                ' The form always closes after a restore attempt, so Cancel is relabelled to Close
                ' first.
                Me.btnCancel.Text = "&Close"

                Try

                    'Go restore backup
                    Dim theForm As New frmGenerating
                    ' frmGenerating gets the path, the restore type and both checkbox flags before
                    ' ShowDialog, which blocks until it is closed.
                    theForm.GeneratePath = Me.txtBackupPath.Text
                    theForm.GenerationType = TheGenerationType.Restore

                    theForm.RestoreUsers = Me.chkRestoreUsers.Checked
                    theForm.RestoreWorkOrders = Me.chkRestoreWorkOrders.Checked
                    theForm.ShowDialog()

                Catch ex As Exception
                    'Error
                    MessageBox.Show("Error 0003: An error occurred while attempting to restore the backup.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

                'Close
                Me.Close()

            Else
                'No backup file
                MessageBox.Show("Please specify a valid backup file to restore.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        End If

    End Sub

    Private Sub frmRestore_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        PaintForm()

    End Sub
End Class
