''' <summary>The properties of a connected client (Server_GetClientInformation) by its GUID (xGUID).</summary>
Public Class frmClientProperties
    Inherits System.Windows.Forms.Form

    Public xGUID As String
    Private lstProperties As New ListView

    Public Sub New(ByVal GUID As String)
        xGUID = GUID
        Dim Layout As New DialogLayout(Me, "Client Properties", 380)
        Me.ShowInTaskbar = True
        lstProperties.View = View.Details
        lstProperties.FullRowSelect = True
        lstProperties.HeaderStyle = ColumnHeaderStyle.Nonclickable
        lstProperties.Columns.Add("Property", 120, HorizontalAlignment.Left)
        lstProperties.Columns.Add("Value", 230, HorizontalAlignment.Left)
        Layout.Full(lstProperties, 220)
        Dim btnOK As Button = DialogLayout.NewButton("OK", DialogResult.OK)
        Layout.Buttons(btnOK)
        Me.AcceptButton = btnOK
        Me.CancelButton = btnOK
        AddHandler btnOK.Click, AddressOf btnOK_Click
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Cursor.Current = Cursors.WaitCursor
        Dim Client As DataTrack.Components.ClientProperties = DataTrack.RemoteAccess.Service.modService.Server_GetClientInformation(xGUID)
        Cursor.Current = Cursors.Default
        If Client Is Nothing Then
            AddRow("Client", "The client is no longer connected.")
            Return
        End If
        Me.Text = Client.Client_Name & " Properties"
        AddRow("Name", Client.Client_Name)
        AddRow("Company", Client.Client_CompanyName)
        AddRow("Description", Client.Client_Description)
        AddRow("Operating System", Client.Client_OperatingSystem)
        AddRow("City", Client.Client_City)
        AddRow("State", Client.Client_State)
        AddRow("Zip", Client.Client_Zip)
        AddRow("Country", Client.Client_Country)
        AddRow("Identifier", Client.Client_GUID)
    End Sub

    Private Sub AddRow(ByVal Name As String, ByVal Value As String)
        lstProperties.Items.Add(Name).SubItems.Add(Value & "")
    End Sub
End Class
