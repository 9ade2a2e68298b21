' Edits this computer's identification details held in ClientProperties. Load copies them into the
' controls, and OK validates the company and computer names, writes the fields back, closes the
' form and saves settings. After the first run, OK also sends the change to the server on a
' background thread. The Closing handler repeats the name checks, so the form cannot be dismissed
' by any route while either name is blank.
Imports FenraNor.ColorScheme
Imports System.Threading
Imports FenraNor.DataTrack
Imports FenraNor.DataTrack.Settings
Imports FenraNor.DataTrack.RemoteAccess.Service
Public Class frmIdentification
    Public Sub New()
        InitializeComponent()
        dtFunctions.SetFormLocation(Me)
    End Sub
    ''' <summary>
    ''' Runs on load and on every Paint event, so the tab page colour is reapplied from the
    ''' ColorScheme value each repaint.
    ''' </summary>
    Public Sub PaintForm()
        tbServerDetails.BackColor = Color_TabBackColor
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmIdentification_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PaintForm()
        With ClientProperties
            txtCompanyName.Text = .Client_CompanyName
            txtName.Text = .Client_Name
            ' The description is kept encoded in ClientProperties; it is decoded here and encoded
            ' again on save.
            txtDescription.Text = dtFunctions.DecodeString(.Client_Description)
            txtPhone1.Text = .Client_Phone1
            txtPhone2.Text = .Client_Phone2
            txtStreet1.Text = .Client_Street1
            txtCity.Text = .Client_City
            lstStates.Text = .Client_State
            txtZipCode.Text = .Client_Zip
            txtCountry.Text = .Client_Country
        End With
        Application.DoEvents()
    End Sub

    Private Sub frmIdentification_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Names are trimmed first, so whitespace-only input such as "  " counts as empty and falls
        ' through to the warning branches below.
        If txtCompanyName.Text.Trim.Length > 0 And txtName.Text.Trim.Length > 0 Then
            Dim EditName As Thread
            With ClientProperties
                .Client_CompanyName = txtCompanyName.Text
                .Client_Name = txtName.Text
                .Client_Description = dtFunctions.EncodeString(txtDescription.Text)
                .Client_Phone1 = txtPhone1.Text
                .Client_Phone2 = txtPhone2.Text
                .Client_Street1 = txtStreet1.Text
                .Client_City = txtCity.Text
                .Client_State = lstStates.Text
                .Client_Zip = txtZipCode.Text
                .Client_Country = txtCountry.Text
            End With
            ' Closing raises frmIdentification_Closing, which passes because both names were just
            ' checked non-empty; DoEvents then processes pending window messages before the
            ' settings are saved.
            Me.Close()
            Application.DoEvents()
            SaveSettings()
            ' The server update runs only when FirstRun is False, on its own thread so the UI
            ' thread does not wait for Server_EditClient.
            If FirstRun = False Then
                EditName = New Thread(AddressOf EditClient)
                EditName.Start()
            End If
        ElseIf txtCompanyName.Text.Trim.Length = 0 Then
            DraderelBalloon.Show("Please specify the name of your company or organization.", Application.ProductName, BalloonTooltipIcon.Warning, txtCompanyName, BalloonAlignment.MiddleCenter, True, False, 10)
        ElseIf txtName.Text.Trim.Length = 0 Then
            DraderelBalloon.Show("Please specify a unique name for this computer.", Application.ProductName, BalloonTooltipIcon.Warning, txtName, BalloonAlignment.MiddleCenter, True, False, 10)
        Else
            DraderelBalloon.Show("Please specify the company and computer names.  These are needed for document printing and network identification.", Application.ProductName, BalloonTooltipIcon.Warning, txtCompanyName, BalloonAlignment.MiddleCenter, True, False, 10)
        End If
    End Sub
    ''' <summary>
    ''' Thread entry point for the server update started from btnOK_Click.
    ''' </summary>
    Sub EditClient()
        modService.Server_EditClient()
    End Sub
    ''' <summary>
    ''' Runs for every close, including Cancel and the close in btnOK_Click; a blank company or
    ''' computer name shows a balloon on the offending box and sets e.Cancel to keep the form open.
    ''' </summary>
    Private Sub frmIdentification_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If txtCompanyName.Text.Trim.Length > 0 And txtName.Text.Trim.Length > 0 Then
        ElseIf txtCompanyName.Text.Trim.Length = 0 Then
            DraderelBalloon.Show("Please specify the name of your company or organization.", Application.ProductName, BalloonTooltipIcon.Warning, txtCompanyName, BalloonAlignment.MiddleCenter, True, False, 10)
            e.Cancel = True
        ElseIf txtName.Text.Trim.Length = 0 Then
            DraderelBalloon.Show("Please specify a unique name for this computer.", Application.ProductName, BalloonTooltipIcon.Warning, txtName, BalloonAlignment.MiddleCenter, True, False, 10)
            e.Cancel = True
        Else
            DraderelBalloon.Show("Please specify the company and computer names.  These are needed for document printing and network identification.", Application.ProductName, BalloonTooltipIcon.Warning, txtCompanyName, BalloonAlignment.MiddleCenter, True, False, 10)
            e.Cancel = True
        End If
    End Sub
End Class
