' Collects a feedback submission (summary, description, operating system, type and email), checks
' it and sends it to a remote service without blocking the dialog. On load, the operating system
' list is preselected from the running Windows version, the first type is chosen and the summary
' box gets focus. A submit click validates the fields and then calls Submit, which disables the
' controls and starts a thread running xSubmit. That thread copies the inputs through
' CaptureInputs on the UI thread, calls the service and hands the result back to RenderMessage on
' the UI thread. Colors come from the shared color scheme and are reapplied on every paint.
Option Strict On
Option Explicit On 
Imports System.Threading.Thread
Imports System.ComponentModel
Imports FenraNor.ColorScheme.modColorScheme

Public Class frmFeedback
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' PaintForm must come after InitializeComponent, because it sets properties on the
        ' controls that call creates.
        PaintForm()
        SetFormLocation(Me)

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Called from the constructor and again from every Paint event, so the form's colors follow
    ''' the scheme values whenever it repaints.
    ''' </summary>
    Public Sub PaintForm()

        Me.BackColor = Color_BackColor
        Me.lblheader.ForeColor = Color.White
        Me.lblDescription.ForeColor = Color.White
        Me.pnlHeader.BackColor = Color_MainColor
        Me.pnlSep.BackColor = Color_MainColor
        Me.pnlSide.BackColor = Color_SubColor
        Me.pnlSep.BackColor = Color_SubColor
        Me.CtrlVerticalSeparator1.BackColor = Color_SubColor

    End Sub

    Public Sub SelectOperatingSystem()

        ' If reading the version throws, the Catch falls back to selecting "Other".
        Try

            ' Major 5 with minor 1 selects XP, and 5.0 selects 2000. Major 4 with minor 9, 10 or 0
            ' selects Me, 98 or 95. Any other major version leaves the list unselected.
            Select Case Environment.OSVersion.Version.Major
                ' Example: version 5.1 reaches Case 5, then Case 1, and selects XP, while 5.2
                ' falls to Case Else and selects "Other".
                Case 5
                    Select Case Environment.OSVersion.Version.Minor
                        Case 1
                            lstOperatingSystem.SelectedItem = "Microsoft Windows XP"
                        Case 0
                            lstOperatingSystem.SelectedItem = "Microsoft Windows 2000"
                        Case Else
                            lstOperatingSystem.SelectedItem = "Other"
                    End Select
                Case 4
                    Select Case Environment.OSVersion.Version.Minor
                        Case 9
                            lstOperatingSystem.SelectedItem = "Microsoft Windows Me"
                        Case 10
                            lstOperatingSystem.SelectedItem = "Microsoft Windows 98"
                        Case 0
                            lstOperatingSystem.SelectedItem = "Microsoft Windows 95"
                        Case Else
                            lstOperatingSystem.SelectedItem = "Other"
                    End Select
                Case Else
                    'Do Nothing
            End Select
        Catch ex As Exception
            lstOperatingSystem.SelectedItem = "Other"
        End Try
    End Sub


    ''' <summary>
    ''' A snapshot of the form inputs, written by CaptureInputs on the UI thread and read by xSubmit
    ''' on the worker thread. It is only current after CaptureInputs has run for this submission.
    ''' </summary>
    Private mSummary As String
    Private mDescription As String
    Private mOperatingSystem As String
    Private mType As String
    Private mEmail As String

    Public Sub Submit()

        ' Disabling the button blocks a second submission while one is running, because
        ' btnSubmit_Click checks Enabled. RenderMessage re-enables both controls only on failure.
        pnlSubmit.Enabled = False
        btnSubmit.Enabled = False

        Dim tThread As New System.Threading.Thread(AddressOf xSubmit)
        tThread.Start()

    End Sub

    ''' <summary>
    ''' Reads the controls directly, so it has to run on the UI thread, which is why xSubmit calls
    ''' it through Invoke.
    ''' </summary>
    Private Sub CaptureInputs()
        mSummary = txtSummary.Text
        mDescription = txtDescription.Text
        mOperatingSystem = CStr(lstOperatingSystem.SelectedItem)
        mType = CStr(lstType.SelectedItem)
        mEmail = txtEmail.Text
    End Sub


    Public Sub xSubmit()

        Dim tGood As Boolean
        Dim tMsg As String

        Try
            ' This runs on the worker thread started by Submit, so the dialog stays responsive
            ' while the web service call is in progress. The inputs are read on the UI thread.
            Me.Invoke(New MethodInvoker(AddressOf CaptureInputs))
            ' A True result counts as accepted. Both a False result and an exception end in the
            ' same error message.
            tGood = DataTrack.RemoteAccess.Service.modService.FenraNorService.Products_SubmitRequestOrDefect(mSummary, mDescription, mOperatingSystem, "00000000-0000-0000-0000-000000000000", mType, mEmail, "YOUR_SERVICE_KEY")

            If tGood = True Then
                ' RenderMessage updates controls, so it is marshalled to the UI thread. The
                ' Boolean is boxed to pass through Invoke's argument array.
                Me.Invoke(New del_RenderMessage(AddressOf RenderMessage), CObj(tGood), _
                "Thank you for taking the time to submit.  Your submittal has been successfully received." _
                & vbNewLine & vbNewLine & "Thank You, " & vbNewLine & "FenraNor Software Systems", Application.ProductName)
            Else
                Me.Invoke(New del_RenderMessage(AddressOf RenderMessage), CObj(tGood), "An error occurred while processing the request.  Please try again.", "Error Submitting")
            End If
        Catch ex As Exception
            Try
                Me.Invoke(New del_RenderMessage(AddressOf RenderMessage), False, "An error occurred while processing the request.  Please try again.", "Error Submitting")
            Catch ex2 As Exception
                ' The dialog may already be closed, so there is nothing left to report to.
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Runs on the UI thread. On failure, the controls are re-enabled and a balloon appears at the
    ''' submit button so the user can retry. On success, an information box is shown and the form
    ''' closes.
    ''' </summary>
    Public Sub RenderMessage(ByVal Good As Boolean, ByVal Message As String, ByVal Title As String)

        Dim tGood As Boolean = True 'real boolean is wierd.

        If Good = False Then
            pnlSubmit.Enabled = True
            btnSubmit.Enabled = True
            DraderelBalloon.Show(Message, Title, btnSubmit, BalloonTooltipIcon.Error, True)
        ElseIf Good = tGood Then
            MessageBox.Show(Message, Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        End If

    End Sub

    Private Sub frmRequestOrDefect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SelectOperatingSystem()
        ' Index 0 is the type that requires an email in btnSubmit_Click.
        lstType.SelectedIndex = 0
        txtSummary.Select()
    End Sub

    Private Sub frmRequestOrDefect_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click

        If btnSubmit.Enabled = True Then

            ' Trimming makes whitespace-only input count as empty. Each failed check shows a
            ' balloon at the offending field and returns before Submit.
            If txtSummary.Text.Trim.Length = 0 Then
                DraderelBalloon.Show("Please specify a summary for this submittal.", "Specify Summary", txtSummary, BalloonTooltipIcon.Error, True)
                Exit Sub
            End If

            If txtDescription.Text.Trim.Length = 0 Then
                DraderelBalloon.Show("Please specify a description for this submittal.", "Specify Description", txtDescription, BalloonTooltipIcon.Error, True)
                Exit Sub
            End If

            ' Only the first type requires an email address; for the other types it may be left
            ' blank.
            If lstType.SelectedIndex = 0 And txtEmail.Text.Trim.Length = 0 Then
                DraderelBalloon.Show("Because you are submitting a question or comment regarding the product, please specify your email address.", "Specify Email", txtEmail, BalloonTooltipIcon.Error, True)
                Exit Sub
            End If

            Submit()

        End If
    End Sub

    ''' <summary>
    ''' Matches RenderMessage's signature so the worker thread can pass it to Invoke with the three
    ''' values.
    ''' </summary>
    Public Delegate Sub del_RenderMessage(ByVal Good As Boolean, ByVal Message As String, ByVal Title As String)
End Class
