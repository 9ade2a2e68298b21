' Collects one or more work order numbers typed into txtWorkOrderID, keeps only the whole-number
' tokens, and passes each one to modForms.frmMain.Open_WorkOrderItem before the form closes. If no
' token qualifies, or any step throws, the form stays open and a DraderelBalloon tip on the text
' box asks for valid input. PaintForm reapplies the header colour on load and on every paint.
Imports FenraNor.DraderelBalloon
Imports FenraNor.ColorScheme
Imports FenraNor.DataTrack.Forms

Public Class frmOpen

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        dtFunctions.SetFormLocation(Me)
        ' Focus starts in the ID box so the user can type straight away.
        Me.txtWorkOrderID.Select()

    End Sub

    Public Sub PaintForm()

        Me.pnlHeader.BackColor = modColorScheme.Color_SubColor
        Me.pnlSep.BackColor = modColorScheme.Color_SubColor

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Close()

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim strArr As String()
        Dim objID As Object
        Dim arrIDs As New ArrayList

        Try

            If txtWorkOrderID.Text.Trim.Length > 0 Then

                If txtWorkOrderID.Text.IndexOf(" ") > -1 Then

                    ' Splitting on single spaces gives empty tokens where spaces repeat; IsNumeric
                    ' rejects those, so they are skipped.
                    strArr = txtWorkOrderID.Text.Split(" "c)

                    If Not (strArr Is Nothing) Then

                        For Each objID In strArr
                            ' A token is kept only if it is a whole number: "12.5" gives Fix 12,
                            ' which is not 12.5, so it is dropped, while "12" is kept.
                            If IsNumeric(objID) AndAlso Fix(CDbl(objID)) = CDbl(objID) Then
                                arrIDs.Add(objID)
                            End If
                        Next

                    End If

                Else

                    If IsNumeric(txtWorkOrderID.Text) AndAlso Fix(CDbl(txtWorkOrderID.Text)) = CDbl(txtWorkOrderID.Text) Then arrIDs.Add(txtWorkOrderID.Text)

                End If

            End If

            If arrIDs.Count > 0 Then

                ' The form is disabled while items open so it takes no further clicks, and
                ' DoEvents lets that state take effect first.
                Me.Enabled = False
                Application.DoEvents()
                Dim strID As String
                For Each strID In arrIDs
                    ' A whole number outside the Integer range passes the check above but makes
                    ' CInt throw here, which lands in the Catch after any earlier IDs have already
                    ' opened.
                    modForms.frmMain.Open_WorkOrderItem(CInt(strID), True)
                Next
                Me.Enabled = True ' Mono does not close a disabled form
                Close()

            Else

                Me.Enabled = True
                Application.DoEvents()

                DraderelBalloon.Show("Please enter a valid work order # or multiple work order numbers separated by spaces.", "Invalid Work Order Number", _
                txtWorkOrderID, BalloonTooltipIcon.Info, True)

            End If

        Catch ex As Exception

            ' Re-enables the form in case the exception was raised inside the opening loop.
            Me.Enabled = True
            Application.DoEvents()

            DraderelBalloon.Show("Please enter a valid work order # or multiple work order numbers separated by spaces.", "Invalid Work Order Number", _
            txtWorkOrderID, BalloonTooltipIcon.Info, True)

        End Try

    End Sub

    Private Sub txtWorkOrderID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWorkOrderID.TextChanged

    End Sub

    Private Sub frmOpen_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        PaintForm()

    End Sub

    Private Sub frmOpen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        PaintForm()

    End Sub

End Class
