' Lets the user edit general settings held on Collection: shadow-copy and log-entry limits,
' recycle-bin options, the archive folder and the default incoming work-order folder. Load copies
' the stored values into the controls. OK writes them back, closes the form and marks the
' organization as changed; Cancel closes without writing anything. Both Load and OK replace a
' missing archive folder with "My Archives" under My Documents, creating it if needed. Folders are
' picked through the main form's shared FolderBrowser or a frmBrowse dialog.
#Region "Imports's"
Imports System.IO
Imports FenraNor.ToolboxItems
Imports FenraNor.DataTrack.Forms.ToolboxItems
Imports FenraNor.ColorScheme
Imports FenraNor.DataTrack.Organization
Imports FenraNor.DataTrack.Forms
#End Region

Public Class frmConfigOther
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Placement is left to dtFunctions.SetFormLocation and runs only after InitializeComponent
        ' has created the controls.
        dtFunctions.SetFormLocation(Me)
        'Add any initialization after the InitializeComponent call

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each numeric box is checked on its own, so a bad entry in one still lets the others and the
    ''' checkboxes be saved.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor.Current = Cursors.WaitCursor
        ' Non-numeric text leaves the stored value unchanged; text such as "2.5" passes IsNumeric
        ' and is rounded to 2, and a number beyond Integer range is ignored.
        If IsIntegerText(txtMaxShadowCopies.Text) = True Then
            Collection.Settings_MaxShadowCopies = CType(txtMaxShadowCopies.Text, Integer)
        End If
        If IsIntegerText(txtMaxLogEntries.Text) = True Then
            Collection.Settings_MaxLogEntries = CType(txtMaxLogEntries.Text, Integer)
        End If

        Collection.Settings_EnableRecycleBin = chkEnableRecycle.Checked
        Collection.Settings_RecycleBinClearOnQuit = chkClearRecyleBin.Checked

        If IsIntegerText(txtRecycleBinMax.Text) = True Then
            Collection.Settings_RecycleBinMaxValue = CType(txtRecycleBinMax.Text, Integer)
        End If
        ' A typed archive path that does not exist is never created; for example, a missing
        ' "D:\Arch" is replaced by the My Archives folder.
        If Directory.Exists(txtArchivePath.Text) = False Then
            Dim strArchivesFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\My Archives"
            If Directory.Exists(strArchivesFolder) = True Then
                Collection.Settings_ArchiveFolder = strArchivesFolder
            Else
                Dim MyArchives As DirectoryInfo = Directory.CreateDirectory(strArchivesFolder)
                Collection.Settings_ArchiveFolder = strArchivesFolder
            End If


        Else
            Collection.Settings_ArchiveFolder = txtArchivePath.Text
        End If

        ' The incoming folder is stored exactly as typed, with no existence check.
        Collection.Settings_DefaultIncomingWorkOrder = txtDefaultIncomingFolder.Text
        Cursor.Current = Cursors.Default
        Me.Close()
        ' Cancel never reaches this call, so only OK flags the organization as having unsaved
        ' changes.
        modOrganization.ChangeNotSaved()
    End Sub

    ''' <summary>
    ''' The range check runs on the rounded value, so the CType conversion in btnOK cannot overflow.
    ''' For example, "2147483647.4" rounds to 2147483647 and passes, while "2147483648" fails.
    ''' </summary>
    Private Function IsIntegerText(ByVal strValue As String) As Boolean
        If IsNumeric(strValue) = False Then Return False
        Dim dblValue As Double = Math.Round(CDbl(strValue))
        Return dblValue >= Integer.MinValue AndAlso dblValue <= Integer.MaxValue
    End Function

    Private Sub frmConfigOther_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim bMyboolean As Boolean = True
        Me.BackColor = Color_TabBackColor
        Cursor.Current = Cursors.WaitCursor

        txtMaxShadowCopies.Text = CType(Collection.Settings_MaxShadowCopies, String)
        txtMaxLogEntries.Text = CType(Collection.Settings_MaxLogEntries, String)

        txtRecycleBinMax.Text = CType(Collection.Settings_RecycleBinMaxValue, String)
        ' Only one of the two options is checked from the stored flag. btnOK saves just
        ' chkClearRecyleBin, so chkMaxRecycleBin is never written back itself.
        Select Case Collection.Settings_RecycleBinClearOnQuit
            Case False
                chkMaxRecycleBin.Checked = True
            Case True
                chkClearRecyleBin.Checked = True
        End Select
        ' Setting Checked raises chkEnableRecycle_CheckedChanged only when the value differs from
        ' the designer default, and that handler syncs the dependent controls.
        chkEnableRecycle.Checked = Collection.Settings_EnableRecycleBin

        txtArchivePath.Text = CType(Collection.Settings_ArchiveFolder, String)

        ' Opening the form alone can create the My Archives folder when the stored path is
        ' missing.
        If Directory.Exists(txtArchivePath.Text) = False Then
            Dim strArchivesFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\My Archives"
            If Directory.Exists(strArchivesFolder) = True Then
                txtArchivePath.Text = strArchivesFolder
            Else
                Dim MyArchives As DirectoryInfo = Directory.CreateDirectory(strArchivesFolder)
                txtArchivePath.Text = strArchivesFolder
            End If
        End If
        txtDefaultIncomingFolder.Text = Collection.Settings_DefaultIncomingWorkOrder

        ' Show and DoEvents draw the form before the wait cursor is cleared.
        Me.Show()
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' The clear and max options and the max value box are usable only while the recycle bin is
    ''' enabled.
    ''' </summary>
    Private Sub chkEnableRecycle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableRecycle.CheckedChanged
        chkClearRecyleBin.Enabled = chkEnableRecycle.Checked
        chkMaxRecycleBin.Enabled = chkEnableRecycle.Checked
        txtRecycleBinMax.Enabled = chkEnableRecycle.Checked

    End Sub

    ''' <summary>
    ''' The background color is applied again on every repaint, not only at load.
    ''' </summary>
    Private Sub frmConfigOther_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Me.BackColor = Color_TabBackColor
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The FolderBrowser belongs to the main form, so its description and start path are
    ''' overwritten on every use. If the chosen path does not exist, the My Archives path is shown
    ''' without being created, and OK then applies its own fallback. Any exception is swallowed and
    ''' leaves the text box unchanged.
    ''' </summary>
    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        Try

            DataTrack.Forms.modForms.frmMain.FolderBrowser.Description = "Archiving requires you to specify a folder on this computer into which new archives will be placed when they are created."
            DataTrack.Forms.modForms.frmMain.FolderBrowser.SelectedPath = txtArchivePath.Text
            Dim rct As Windows.Forms.DialogResult = DataTrack.Forms.modForms.frmMain.FolderBrowser.ShowDialog
            If rct = Windows.Forms.DialogResult.OK Then
                If Directory.Exists(DataTrack.Forms.modForms.frmMain.FolderBrowser.SelectedPath) = True Then
                    txtArchivePath.Text = DataTrack.Forms.modForms.frmMain.FolderBrowser.SelectedPath
                Else
                    txtArchivePath.Text = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\My Archives"

                End If
            Else
                Exit Sub
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnChange2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange2.Click
        ' ReturnDirectory carries the current folder into the dialog and the selection back out.
        ' Using disposes the dialog even on Exit Sub.
        Using MyBrowse As New frmBrowse
        MyBrowse.ReturnDirectory = txtDefaultIncomingFolder.Text
        Dim rct As Windows.Forms.DialogResult = MyBrowse.ShowDialog
        If rct = Windows.Forms.DialogResult.OK Then
            txtDefaultIncomingFolder.Text = MyBrowse.ReturnDirectory
        Else
            Exit Sub
        End If
        End Using
    End Sub
End Class
