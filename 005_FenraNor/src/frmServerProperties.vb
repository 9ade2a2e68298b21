' Shows a server's company, contact and address details in a dialog, fetching them off the UI
' thread. On load the form colours its two tab pages, disables them and starts a worker thread
' that calls modService.Server_GetServerProperties. That result is passed to ShowServerProperties,
' which moves itself onto the UI thread, fills the fields and re-enables the tabs. Each Paint
' reapplies the tab colours.
Imports System.Threading
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.RemoteAccess.Service
Public Class frmServerProperties
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Call dtFunctions.SetFormLocation(Me)

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub frmIdentification_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Me.PaintForm()
        ' Both tabs stay disabled until ShowServerProperties re-enables them, after the server
        ' call has returned.
        Me.tbServerAddress.Enabled = False
        Me.tbServerDetails.Enabled = False

        ' Call the server and get the properties
        Dim xThread As Thread = New Thread(AddressOf Me.GetServerProperties)
        Call xThread.Start()
    End Sub

    Sub GetServerProperties()
        Call Me.ShowServerProperties(modService.Server_GetServerProperties())
    End Sub

    Private Sub ShowServerProperties(ByVal ServerProperties As FenraNor.DataTrack.Components.ServerProperties)
        ' The worker thread lands here first; Invoke re-runs this method on the UI thread with the
        ' same argument, and the worker then returns without touching any control.
        If Me.InvokeRequired Then
            Try
                Call Me.Invoke(New Action(Of FenraNor.DataTrack.Components.ServerProperties)(AddressOf Me.ShowServerProperties), ServerProperties)
            Catch ex As InvalidOperationException When Not IsHandleCreated OrElse IsDisposed OrElse Disposing
                ' The dialog was closed before the server answered.
            End Try
            Return
        End If

        ' A Nothing result leaves every field as it was, but the tabs below are still re-enabled.
        If ServerProperties Is Nothing = False Then
            ' All was proper
            Me.txtCompany.Text = ServerProperties.xCompanyName
            Me.txtName.Text = ServerProperties.xServerName
            Me.txtDescription.Text = ServerProperties.xServerDescription
            Me.txtPhone1.Text = ServerProperties.xServerPhone1
            Me.txtPhone2.Text = ServerProperties.xServerPhone2
            Me.txtFax.Text = ServerProperties.xServerFax
            Me.txtStreet1.Text = ServerProperties.xServerStreet1
            Me.txtStreet2.Text = ServerProperties.xServerStreet2
            Me.txtCity.Text = ServerProperties.xServerCity
            ' A state is selected only if it is already in the list; a value not found gives
            ' IndexOf -1 and keeps the current selection.
            If Me.lstStates.Items.IndexOf(ServerProperties.xServerState) <> -1 Then
                Me.lstStates.SelectedItem = ServerProperties.xServerState
            End If
            Me.txtZipCode.Text = ServerProperties.xServerZip
            Me.txtCountry.Text = ServerProperties.xServerCountry
        End If

        Me.tbServerAddress.Enabled = True
        Me.tbServerDetails.Enabled = True
    End Sub

    Private Sub frmServerProperties_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Call Me.PaintForm()
    End Sub

    Sub PaintForm()
        ' Called on load and on every Paint, so the tab colours always take the current
        ' colour-scheme value.
        Me.tbServerDetails.BackColor = ColorScheme.modColorScheme.Color_TabBackColor
        Me.tbServerAddress.BackColor = ColorScheme.modColorScheme.Color_TabBackColor

    End Sub
End Class
