' Runs a wizard that creates an archive on the server. Step 1 takes a name and an optional
' password, Step 2 checks the name and picks the archive type, Step 3 confirms, and Step 4
' submits. Setting CurrentStep runs the matching StepN routine. Next and Back move that value by
' one. The server name check and the creation call each run on a worker thread. Their results come
' back through Invoke to Render and RenderAdded, so the controls are only touched on the window's
' thread.
Imports System.Threading

Imports FenraNor.ToolBox.Components
Imports FenraNor.DataTrack.Components
Imports FenraNor.ColorScheme
Imports FenraNor.DataTrack.Forms
Imports FenraNor.DataTrack.RemoteAccess.Service
Imports FenraNor.DataTrack.Settings


Public Class frmArchiveAddEdit

#Region " Constants "
    Public Const strBackupArchive As String = "Selecting this type of archive creates a global backup of the entire Work Order File System.  This type of backup is not meant for reference, but for reverting back to, in case of system malfunction or data loss."
    Public Const strWorkOrderArchive As String = "Archiving Work Orders can dramatically increase overall performance by allowing you to store obsolete Work Orders in a separate compacted file system on the server." & vbCrLf & vbCrLf & "These Work Orders can later be referred to, and if need be, reinserted into the DataTrack File System. "
#End Region

#Region " Variables "

#Region " Handlers "
#Region " Main Form "
    ''' <summary>
    ''' Holds the step number shown. The CurrentStep setter writes it before running the step, so
    ''' Render and CheckFeatures already see Second while the name check is still running.
    ''' </summary>
    Private xCurrentStep As TheCurrentStep = TheCurrentStep.First
    ''' <summary>
    ''' Back sets this False for the length of its step change, so returning to step 2 goes straight
    ''' to Render(False) without asking the server again.
    ''' </summary>
    Public CheckArchive As Boolean = True
    ''' <summary>
    ''' Plain-text password from frmSetPassword. It is encrypted only in AddArchive, just before it
    ''' is sent.
    ''' </summary>
    Public Password As String
    ''' <summary>
    ''' Copies of control values taken on the window's thread. The worker threads read these fields
    ''' instead of the controls.
    ''' </summary>
    Private xNameToCheck As String
    Private xArchiveName As String
    Private xArchiveDescription As String
    Private xArchiveType As Integer
    Private xUsePassword As Boolean
    ''' <summary>
    ''' Matches Render's signature so xCheckArchiveName can marshal its Boolean result back through
    ''' Invoke.
    ''' </summary>
    Private Delegate Sub del_Standard(ByVal ArchiveUsed As Boolean)

    ''' <summary>
    ''' The warning text in Step2 lists these same characters, so a change here should be made there
    ''' too.
    ''' </summary>
    Public RestrictedCharacters As Char() = New Char() {"\", "/", ":", "*", "?", """", "<", ">", "|"}
#End Region

#Region " Validations "

#End Region

#End Region

#End Region

#Region " Constructor "

    ''' <summary>
    ''' Fixes the window at 506 by 320 and sets its icon and position, all before Load shows step 1.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.Size = New Size(506, 320)
        modForms.SetIcon(Me)
        dtFunctions.SetFormLocation(Me)
    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Assigning this value moves the wizard. For example, Next on step 3 assigns Fourth, which
    ''' submits only if Next is still enabled.
    ''' </summary>
    Public Property CurrentStep() As TheCurrentStep
        Get
            Return xCurrentStep
        End Get

        Set(ByVal Value As TheCurrentStep)
            xCurrentStep = Value

            Select Case Value
                Case TheCurrentStep.First
                    Step1()
                Case TheCurrentStep.Second
                    Step2()
                Case TheCurrentStep.Third
                    Step3()
                Case TheCurrentStep.Fourth
                    If btnNext.Enabled = True Then Step4()
            End Select
        End Set
    End Property

#End Region

#Region " Procedures "

#Region " Step Related "
    ''' <summary>
    ''' Resets to the first panel with Back and Next disabled, then lets CheckFeatures re-enable
    ''' Next if the name and password rules are already met.
    ''' </summary>
    Public Sub Step1()
        btnBack.Enabled = False
        btnNext.Enabled = False

        txtArchiveName.Select()

        pnlStep1.BringToFront()

        btnNext.Text = "&Next >"

        CheckFeatures()

        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Rejects any name that holds a restricted character. For example, "Q1/Old" gives IndexOf("/")
    ''' = 2, which shows the warning and returns to step 1.
    ''' </summary>
    Public Sub Step2()
        For Each i As Char In RestrictedCharacters
            If txtArchiveName.Text.IndexOf(i) > -1 Then
                MessageBox.Show("An archive name cannot contain any of the following characters:" & vbCrLf & vbCrLf & "\ / : * ? "" < > |", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                CurrentStep = TheCurrentStep.First
                Return
            End If
        Next

        Application.DoEvents()

        ' A forward move checks the name against the server. A Back move skips the check, because
        ' the name was already accepted.
        Select Case CheckArchive
            Case False
                Render(False)
            Case True
                CheckArchiveName()
        End Select
    End Sub

    Public Sub Step3()
        ' Without a selected type the wizard falls back to step 2. The Return stops Step3 from
        ' drawing its panel after that.
        If lstArchiveType.SelectedIndex = -1 Then CurrentStep = TheCurrentStep.Second : Return
        btnBack.Enabled = True
        btnNext.Enabled = True

        pnlStep3.Location = pnlStep1.Location
        pnlStep3.Visible = True
        pnlStep3.BringToFront()

        btnNext.Text = "&Finish"

        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Locks the panel and both buttons so the request cannot be sent twice. The control values are
    ''' copied into fields first because AddArchive runs off the window's thread.
    ''' </summary>
    Public Sub Step4()
        pnlStep3.Enabled = False
        btnBack.Enabled = False
        btnNext.Enabled = False

        xArchiveName = txtArchiveName.Text
        xArchiveDescription = txtArchiveDescription.Text
        xArchiveType = lstArchiveType.SelectedIndex
        xUsePassword = chkPassword.Checked

        Dim xThread As New Thread(AddressOf AddArchive)
        xThread.Start()
    End Sub

    Public Sub AddArchive()
        Dim xObject As Object
        ' The type is sent as the list index: 0 is the Work Order archive and 1 is the backup
        ' archive. With no password box ticked, Nothing is sent instead of an encrypted password.
        xObject = modService.Archive_CreateArchive(xArchiveName, xArchiveDescription, xArchiveType, If(xUsePassword = False, Nothing, Encryption.Encrypt(Password, "ENCRYPTION_KEY_PLACEHOLDER")))
        ' This runs on a worker thread: the outcome is shown on the window's thread, as Render is.
        Me.Invoke(New del_Added(AddressOf RenderAdded), New Object() {xObject})
    End Sub

    Private Delegate Sub del_Added(ByVal xObject As Object)
    ''' <summary>
    ''' A non-Nothing result counts as success. The form closes and the returned object is added to
    ''' the main list, which is then refreshed.
    ''' </summary>
    Private Sub RenderAdded(ByVal xObject As Object)
        If xObject Is Nothing = False Then
            Hide()
            MessageBox.Show("Archive successfully created.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Close()
            modForms.frmMain.AddArchiveToListView(xObject)
            dtFunctions.RefreshListView(modForms.frmMain.ctrlMain.lstMain)
        Else
            MessageBox.Show("An error occurred while attempting to process the request.  Please review the information specified.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            ' Sets the field directly rather than the property, so Step3 is not run again. The
            ' controls are re-enabled by hand so the user can edit and press Finish again.
            xCurrentStep = TheCurrentStep.Third
            pnlStep3.Enabled = True
            btnBack.Enabled = True
            btnNext.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Disables the name panel and Next while the lookup runs. Render enables the panel again once
    ''' the answer comes back.
    ''' </summary>
    Public Sub CheckArchiveName()
        pnlStep1.Enabled = False
        btnNext.Enabled = False

        xNameToCheck = txtArchiveName.Text
        Dim xThread As New Thread(AddressOf xCheckArchiveName)
        xThread.Start()
    End Sub

    Public Sub xCheckArchiveName()
        ' Waits half a second before the server query.
        Thread.Sleep(500)
        Dim xArchiveUsed As Boolean = modService.Archive_IsArchiveNameUsed(xNameToCheck)
        Me.Invoke(New del_Standard(AddressOf Render), xArchiveUsed)
    End Sub

    ''' <summary>
    ''' Shows the step 2 panel for an unused name. Next is disabled first and then re-enabled by the
    ''' later CheckFeatures call if a type is already selected.
    ''' </summary>
    Public Sub Render(ByVal ArchiveUsed As Boolean)
        pnlStep1.Enabled = True
        CheckFeatures()
        Select Case ArchiveUsed
            Case False
                lstArchiveType.Select()
                btnBack.Enabled = True
                btnNext.Enabled = False

                pnlStep2.Location = pnlStep1.Location
                pnlStep2.Visible = True
                pnlStep2.BringToFront()

                btnNext.Text = "&Next >"

                CheckFeatures()

                Application.DoEvents()
            Case True
                MessageBox.Show("An archive with the name you've specified already exists on the server.  Please use a different name.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                ' A name already taken sends the wizard back to step 1 so the user can type a
                ' different one.
                CurrentStep = TheCurrentStep.First
                Return
        End Select
    End Sub
#End Region

    ''' <summary>
    ''' Enables Next from the current step's inputs. On step 1 a name that is not blank is needed,
    ''' plus a password that is not blank when the box is ticked. On step 2 a selected type is
    ''' needed. Steps 3 and 4 leave the buttons alone.
    ''' </summary>
    Public Sub CheckFeatures()
        Select Case CurrentStep
            Case TheCurrentStep.First
                If txtArchiveName.Text.Trim.Length > 0 Then
                    If chkPassword.Checked = True Then
                        If Password.Trim.Length > 0 Then
                            btnNext.Enabled = True
                        Else
                            btnNext.Enabled = False
                        End If
                    Else
                        btnNext.Enabled = True
                    End If
                Else
                    btnNext.Enabled = False
                End If

            Case TheCurrentStep.Second
                btnBack.Enabled = True
                If lstArchiveType.SelectedIndex > -1 Then
                    btnNext.Enabled = True
                Else
                    btnNext.Enabled = False
                End If

            Case TheCurrentStep.Third

            Case TheCurrentStep.Fourth

        End Select
    End Sub

    ''' <summary>
    ''' Runs on Load and on every Paint, so the colour-scheme values are applied again each time the
    ''' form is drawn.
    ''' </summary>
    Public Sub PaintForm()
        pnlHeader.BackColor = Color_MainColor
        pnl1.BackColor = Color_MainColor
        pnl2.BackColor = Color_MainColor
        pnl3.BackColor = Color_MainColor
        lbl1.BackColor = Color_MiddlePanel
        lbl2.BackColor = Color_MiddlePanel
        lbl3.BackColor = Color_MiddlePanel
        lbl1.ForeColor = Color_MainColor
        lbl2.ForeColor = Color_MainColor
        lbl3.ForeColor = Color_MainColor
        txtArchiveTypeDescription.BackColor = Color_BackColor
        BackColor = Color_BackColor
    End Sub

#End Region

#Region " Event Handles "

#Region " Main Form "

    ''' <summary>
    ''' Shows the description that goes with each type index, then updates Next for the new
    ''' selection.
    ''' </summary>
    Private Sub lstArchiveType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstArchiveType.SelectedIndexChanged
        Select Case lstArchiveType.SelectedIndex
            Case 1
                txtArchiveTypeDescription.Text = strBackupArchive
            Case 0
                txtArchiveTypeDescription.Text = strWorkOrderArchive
        End Select
        CheckFeatures()
    End Sub

    Private Sub frmArchiveAddEdit_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

    Private Sub frmArchiveAddEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PaintForm()
        CurrentStep = TheCurrentStep.First

        ' Selecting index 0 by default means step 2 starts with the Work Order archive chosen and
        ' Next available.
        lstArchiveType.SelectedIndex = 0

        ' If the stored setting differs from the box, this assignment raises
        ' chkArchiveSendTo_CheckedChanged, which saves the same value and redraws the main form's
        ' menu.
        chkArchiveSendTo.Checked = ModSettings.EnableSendToArchive
    End Sub

    Private Sub chkPassword_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPassword.CheckedChanged
        lblChangePass.Enabled = chkPassword.Checked
        btnChangePassword.Enabled = chkPassword.Checked

        Select Case chkPassword.Checked
            Case True
                ' Ticking the box asks for a password at once. Cancelling clears it and unticks
                ' the box, which raises this handler again with Checked False.
                Dim xForm As New frmSetPassword
                Dim xResult As System.Windows.Forms.DialogResult = xForm.ShowDialog

                Select Case xResult
                    Case DialogResult.OK
                        Password = xForm.Password
                    Case Else
                        Password = Nothing
                        chkPassword.Checked = False
                End Select
        End Select

        CheckFeatures()
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' Ignores clicks while Next is disabled, for example while a worker thread is busy.
        If btnNext.Enabled = False Then Return
        CurrentStep = CurrentStep + 1
    End Sub

    Private Sub txtArchiveName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtArchiveName.TextChanged
        CheckFeatures()
    End Sub

    Private Sub btnChangePassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChangePassword.Click
        If chkPassword.Checked = False Then Return
        If btnChangePassword.Enabled = False Then Return

        Dim xForm As New frmSetPassword

        ' Fills both fields with the current password. Cancelling the dialog keeps the old
        ' password.
        xForm.txtPass1.Text = Password
        xForm.txtPass2.Text = Password
        Dim xResult As System.Windows.Forms.DialogResult = xForm.ShowDialog

        Select Case xResult
            Case DialogResult.OK
                Password = xForm.Password
        End Select
        xForm.Dispose()
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        If btnBack.Enabled = False Then Return
        ' CheckArchive goes False only for the step change below and is set back True right away,
        ' so only this Back move skips the server name check.
        CheckArchive = False
        CurrentStep = CurrentStep - 1
        CheckArchive = True
    End Sub

    Private Sub chkArchiveSendTo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkArchiveSendTo.CheckedChanged
        ' Saves the setting and rebuilds the main form's send-to menu, showing a wait cursor while
        ' it runs.
        Cursor.Current = Cursors.WaitCursor
        ModSettings.EnableSendToArchive = chkArchiveSendTo.Checked
        modForms.frmMain.RenderSendToMenu()
        Cursor.Current = Cursors.Default
    End Sub
#End Region

#End Region

End Class
