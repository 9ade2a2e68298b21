' A dialog for editing the three TCP/IP port settings kept on Collection. Load copies the stored
' ports into the text boxes. OK checks their range, shows a restart notice, writes the numeric
' entries back, sets DialogResult to OK and calls ChangeNotSaved. Default only refills the boxes,
' and Cancel closes without writing anything.
#Region " Namespace Imports "

Imports FenraNor.DataTrack.Organization.modOrganization

#End Region

Public Class frmConfigTcp : Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When set to False before the dialog is shown, OK saves without the restart notice.
    ''' </summary>
    Public ShowNotification As Boolean = True

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        dtFunctions.SetFormLocation(Me)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub frmConfigTcp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The boxes start from the stored values, so an untouched box saves its value back
        ' unchanged.
        Me.txtAuxPort.Text = Collection.Settings_AuxiliarTCPipPort
        Me.txtDefaultPort.Text = Collection.Settings_DefaultTCPipPort
        Me.txtWebClient.Text = Collection.Settings_WebClientTCPipPort

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' All three boxes must pass before anything is saved, so one bad entry blocks saving all
        ' of them.
        If Not (PortInRange(Me.txtAuxPort.Text) AndAlso PortInRange(Me.txtDefaultPort.Text) AndAlso PortInRange(Me.txtWebClient.Text)) Then
            MessageBox.Show("Each TCP/IP port must be a number from 1 to 65535.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If ShowNotification Then MessageBox.Show("You have changed the TCP/IP connection settings for this server.  These changes will not take effect until you have restarted the application.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' Save changes.
        If IsNumeric(Me.txtAuxPort.Text) Then Collection.Settings_AuxiliarTCPipPort = CInt(Me.txtAuxPort.Text)
        ' Non-numeric text passes PortInRange, so these guards skip it and leave that stored
        ' setting unchanged.
        If IsNumeric(Me.txtDefaultPort.Text) Then Collection.Settings_DefaultTCPipPort = CInt(Me.txtDefaultPort.Text)
        If IsNumeric(Me.txtWebClient.Text) Then Collection.Settings_WebClientTCPipPort = CInt(Me.txtWebClient.Text)

        Me.DialogResult = Windows.Forms.DialogResult.OK
        ChangeNotSaved()
    End Sub

    Private Function PortInRange(ByVal text As String) As Boolean
        ' Non-numeric text counts as valid here. Numbers are rounded first, so "0.4" becomes 0 and
        ' is rejected, while "65535.4" becomes 65535 and is accepted.
        If Not IsNumeric(text) Then Return True
        Dim value As Double = Math.Round(CDbl(text))
        Return value >= 1 AndAlso value <= 65535
    End Function

    Private Sub btnDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefault.Click

        Select Case MessageBox.Show("Are you sure you'd like to reset the current TCP/IP settings to their default values?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Case Windows.Forms.DialogResult.Yes
                ' These defaults only fill the boxes and are saved only if the user then clicks
                ' OK.
                Me.txtWebClient.Text = 80
                Me.txtAuxPort.Text = 1989
                Me.txtDefaultPort.Text = 1988
            Case Windows.Forms.DialogResult.No
        End Select

    End Sub
End Class
