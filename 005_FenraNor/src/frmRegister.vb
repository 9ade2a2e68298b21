Imports FenraNor.ColorScheme
Imports FenraNor.DataTrack.Registration

Public Class frmRegister

    ''' <summary>
    ''' StartPosition is Manual, so the form's place comes only from SetFormLocation, which runs
    ''' after InitializeComponent has set ClientSize.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.BackColor = Color_FormBackColor

        ' Center the form on screen
        Call SetFormLocation(Me)  ' dtFunctions

    End Sub

    ''' <summary>
    ''' The designer also gives btnCancel DialogResult Cancel; setting it closes the dialog when
    ''' shown with ShowDialog.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the policy dialog closes, so the wait cursor stays until then.
    ''' </summary>
    Private Sub btnPrivacyPolicy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrivacyPolicy.Click

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Using objfrmPrivacyPolicy As New frmPrivacyPolicy
            objfrmPrivacyPolicy.ShowDialog()
        End Using

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Keys match case-insensitively, as both sides are lowered. Any other text, including empty,
    ''' only shows a warning balloon and leaves the dialog open. A declined extension closes the
    ''' dialog with Cancel; success closes it with OK.
    ''' </summary>
    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click

        ' Only set and read by the one- and two-week extension branches.
        Dim tmpIsRegistered As Boolean

        ' Change the mouse cursor
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Only do these if we should be here...
        If (Me.btnRegister.Enabled = True) Then

            ' Check to see if the registration key is valid
            If ((Me.txtRegistrationKey.Text.ToLower) = ("DZXMAG257").ToLower) Then

                ' Valid key, so now set the registration for this software.
                Registration.SetRegistration(True)

                ' We're done here... all operations were successful.
                MessageBox.Show("You have successfully registered the " + Application.ProductName + ".", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' OK
                Me.DialogResult = Windows.Forms.DialogResult.OK


            ElseIf ((Me.txtRegistrationKey.Text.ToLower) = ("X481288907").ToLower) Then

                ' Extend the registration for the software 1 week
                tmpIsRegistered = Registration.ExtendRegistrationDate1Week()

                ' Wasn't successful
                If tmpIsRegistered = False Then

                    ' Text, caption, buttons, and icon
                    MessageBox.Show("You have already extended the evaluation period.  Unfortunately, you cannot extend this period more than once.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)

                    ' Cancel
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

                    ' Was successful
                ElseIf tmpIsRegistered = True Then

                    ' Text, caption, buttons, and icon
                    MessageBox.Show("You have successfully extended the evaluation period for this product by 1 week(s).", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    ' OK
                    Me.DialogResult = Windows.Forms.DialogResult.OK

                End If

            ElseIf ((Me.txtRegistrationKey.Text.ToLower) = ("X481288914").ToLower) Then

                ' Extend the registration for the software 2 weeks
                tmpIsRegistered = Registration.ExtendRegistrationDate2Week()

                ' Wasn't successful
                If tmpIsRegistered = False Then

                    ' Text, caption, buttons, and icon
                    MessageBox.Show("You have already extended the evaluation period.  Unfortunately, you cannot extend this period more than once.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)

                    ' Cancel
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel

                    ' Was successful
                ElseIf tmpIsRegistered = True Then

                    ' Text, caption, buttons, and icon
                    MessageBox.Show("You have successfully extended the evaluation period for this product by 2 week(s).", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    ' OK
                    Me.DialogResult = Windows.Forms.DialogResult.OK

                End If

                ' Wrong registration key.  Try again. 
            Else

                ' Show a balloon
                Me.DraderelBalloon.Show("You have specified an incorrect registration key for this software.  " & _
                "Please try again.", "Wrong Registration Key", Me.txtRegistrationKey, _
                BalloonTooltipIcon.Warning, True)

            End If

        End If

        ' Return the mouse cursor
        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Once registered, the key box holds a message instead of a key, Register is disabled and
    ''' Cancel reads Close. Register's click handler also checks Enabled, so nothing is applied
    ''' twice.
    ''' </summary>
    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Make the title bar text the application name
        Me.Text = Application.ProductName + " Registration"

        ' If the registration information for the software has already
        ' been registered, disable the registration process
        If Registration.GetRegistered() Then

            ' Show that the software has already been registered
            Me.txtRegistrationKey.Text = "The " + Application.ProductName + " has already been registered."

            ' Show the label about it being registered
            Me.pnlRegistration.Visible = True

            ' Disable the button
            Me.btnRegister.Enabled = False

            ' Change the cancel button text
            Me.btnCancel.Text = "&Close"

            ' It hasn't been registered yet
        Else

            ' Don't show the label about it being registered
            Me.pnlRegistration.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' The background colour is reapplied on every paint as well as in the constructor.
    ''' </summary>
    Private Sub frmRegister_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Me.BackColor = Color_FormBackColor
    End Sub

End Class
