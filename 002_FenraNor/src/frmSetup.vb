''' <summary>
''' A two-step setup wizard that collects an organization name, server name and description, then
''' stores them and marks the first run as done. All step changes go through the CurrentStep setter,
''' which switches the visible panel and the Back/Next buttons. On Finish, that setter writes the
''' fields to the organization collection, clears the first-run flag, records the registration date
''' and returns OK. Load starts at step 1 and fills the boxes from the current collection values.
''' Any other close asks for confirmation and either ends the whole application or keeps the dialog
''' open.
''' </summary>
Public Class frmSetup
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.Size = New System.Drawing.Size(506, 328)
        Me.Text = Application.ProductName & " Setup"

        ' Swaps the placeholder in the designer-set welcome text for the product name.
        txtWelcome.Text = txtWelcome.Text.Replace("<<ApplicationName>>", Application.ProductName)

        ColorScheme.modColorScheme.DetermineTheme()
        PaintAll()
        modMain.SetIcon(Me)
        dtFunctions.SetFormLocation(Me)
    End Sub

#End Region

    'Current Step
    Dim xCurrentStep As TheCurrentStep = TheCurrentStep.Step1
    Enum TheCurrentStep
        ''' <summary>
        ''' The values are consecutive so Next and Back can step with plus or minus 1.
        ''' </summary>
        Step1 = 4
        Step2 = 5
        Finish = 6
    End Enum
    Public Property CurrentStep() As TheCurrentStep
        Get
            CurrentStep = xCurrentStep
        End Get
        Set(ByVal NewValue As TheCurrentStep)
            ' The screen is updated before xCurrentStep is stored, so the getter still returns the
            ' old step while this block runs.
            Select Case NewValue
                Case TheCurrentStep.Step1
                    ' pnlStep2 is not hidden here; it stays behind pnlStep1 once step 1 is in
                    ' front.
                    pnlStep1.BringToFront()
                    btnBack.Enabled = False
                    btnNext.Enabled = True
                    btnNext.Text = "&Next"
                    btnNext.Select()
                Case TheCurrentStep.Step2
                    pnlStep2.Visible = True
                    ' Placing pnlStep2 exactly over pnlStep1 lets BringToFront alone decide which
                    ' step shows.
                    pnlStep2.Location = pnlStep1.Location
                    pnlStep2.BringToFront()
                    btnBack.Enabled = True
                    btnNext.Enabled = True
                    ' On step 2 the Next button reads Finish, and one more click moves to the
                    ' Finish case.
                    btnNext.Text = "&Finish"
                    txtCompanyName.Select()
                Case TheCurrentStep.Finish
                    'Save the values.
                    DataTrack.Organization.modOrganization.Collection.Organization_Name = txtCompanyName.Text
                    DataTrack.Organization.modOrganization.Collection.Organization_ServerName = txtComputerName.Text
                    DataTrack.Organization.modOrganization.Collection.Organization_Description = txtDescription.Text
                    DataTrack.Organization.modOrganization.ChangeNotSaved()
                    DataTrack.Registration.Registration.SetFirstRun(False)
                    DataTrack.Registration.Registration.SetRegistrationDate()
                    ' Setting DialogResult closes the modal dialog. Because it is OK, the Closing
                    ' handler skips the exit prompt.
                    Me.DialogResult = DialogResult.OK
            End Select

            xCurrentStep = NewValue
        End Set
    End Property

    'Paint the panels
    Public Sub PaintAll()
        pnlHeader.BackColor = ColorScheme.modColorScheme.Color_MainColor
        pnl1.BackColor = ColorScheme.modColorScheme.Color_MainColor
        pnl2.BackColor = ColorScheme.modColorScheme.Color_MainColor
        lbl1.BackColor = ColorScheme.modColorScheme.Color_MiddlePanel
        lbl2.BackColor = ColorScheme.modColorScheme.Color_MiddlePanel
        lbl1.ForeColor = ColorScheme.modColorScheme.Color_MainColor
        lbl2.ForeColor = ColorScheme.modColorScheme.Color_MainColor
        txtWelcome.BackColor = ColorScheme.modColorScheme.Color_BackColor
        Me.BackColor = ColorScheme.modColorScheme.Color_BackColor
    End Sub

    Private Sub frmSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CurrentStep = TheCurrentStep.Step1

        'Get the defaults...
        txtCompanyName.Text = DataTrack.Organization.modOrganization.Collection.Organization_Name
        txtComputerName.Text = DataTrack.Organization.modOrganization.Collection.Organization_ServerName
        txtDescription.Text = DataTrack.Organization.modOrganization.Collection.Organization_Description
    End Sub

    Private Sub frmSetup_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintAll()
    End Sub

    Private Sub frmSetup_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Cancel, the title bar close box and any other close that is not Finish reach this
        ' prompt.
        If Not Me.DialogResult = Windows.Forms.DialogResult.OK Then
            Select Case MessageBox.Show("Are you sure you'd like to exit setup?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case DialogResult.Yes
                    Me.Hide()
                    Application.DoEvents()
                    ' End stops the process at once, so nothing after it in this handler runs.
                    Application.Exit()
                    End
                Case DialogResult.No
                Case Else
                    ' MessageBox with YesNo only returns Yes or No, so this branch leaves the
                    ' close uncancelled only in theory.
                    Exit Sub
            End Select
            e.Cancel = True
        End If
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If btnNext.Enabled = True Then
            ' From Step2 (5), adding 1 gives Finish (6), which saves and closes.
            CurrentStep = CurrentStep + 1
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack.Click
        If btnBack.Enabled = True Then
            ' From Step2 (5), subtracting 1 gives Step1 (4). Back is disabled on Step1, so the
            ' value never drops to 3.
            CurrentStep = CurrentStep - 1
        End If
    End Sub

#Region " Step 1 "
    Private Sub lblPrivacyPolicy_LinkClicked(ByVal Sender As Object) Handles lblPrivacyPolicy.LinkClicked
        Dim frmPrivacy As New frmPrivacyPolicy
        frmPrivacy.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        frmPrivacy.Dispose()
    End Sub
#End Region

End Class
