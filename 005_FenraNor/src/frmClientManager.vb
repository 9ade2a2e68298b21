Imports FenraNor.DataTrack.RemoteAccess.Service
Imports FenraNor.DataTrack.Settings.ModSettings
Imports FenraNor.ColorScheme.modColorScheme

Public Class frmClientManager

  ' glue
  Inherits System.Windows.Forms.Form

  ' variables
  Private xClientCollection As Object()

  Private Delegate Sub del_RenderClients()
  Private var_RenderClients As del_RenderClients
  Private tempThread As Threading.Thread
  Public WindowArrayList As New ArrayList

#Region "Form Handeling"

#Region "Load - OK"

  ' load
  Sub New()
    'this used by .NET
    InitializeComponent()

    ' code only methods
    Call DataTrack.Forms.modForms.SetIcon(Me)
    Call dtFunctions.SetFormLocation(Me)
  End Sub
#End Region

  Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
    ' purpose executed on request
    ' close

    ' code only methods
    Me.Close()
  End Sub

  Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
    ' purpose executed on request
    ' refreshes


    If btnRefresh.Enabled = True Then

      ' code only methods
      Call GetClients()

    End If

  End Sub

#Region "Load - OK"
  Private Sub frmClientManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' purpose executed upon opening
    ' see if connected

    Me.BackColor = Color_TabBackColor

    ' When not connected, no fetch starts, so Refresh stays disabled as set in the designer.
    If DataTrack.Management.CurrentSession.modCurrentSession.ConnectedTCP = False Then
      pnlError.BringToFront()
      pnlError.Visible = True
    Else
      Call GetClients()
    End If
  End Sub
#End Region

#End Region

#Region "Get and Render Clients"

#Region "Get Clients From Server - OK"
  Public Sub GetClients()
    ' purpose simple helper
    ' retrieves

    pnlHide.Visible = True
    ctrlProgress.Animated = True

    lstClients.Items.Clear()
    ' Refresh and F5 only act while this button is enabled, so disabling it here stops a second
    ' fetch from starting before RenderClients re-enables it.
    btnRefresh.Enabled = False

    var_RenderClients = New del_RenderClients(AddressOf RenderClients)
    tempThread = New Threading.Thread(AddressOf xGetClients)
    tempThread.Start()
  End Sub

  Private Sub xGetClients()
    ' purpose helper method
    ' retrieves

    ' store value
    xClientCollection = Server_GetClients()

    ' If the server returns Nothing, RenderClients is never invoked, so the loading panel stays up
    ' and Refresh and F5 stay disabled. Invoke is needed because this runs on a worker thread and
    ' must not touch controls directly.
    If Not xClientCollection Is Nothing Then
      ' delay
      System.Threading.Thread.Sleep(500)

      ' render clients, unless the window was closed meanwhile
      Try
        Me.Invoke(var_RenderClients)
      Catch ex As InvalidOperationException When Not IsHandleCreated OrElse IsDisposed OrElse Disposing
      End Try
    End If

  End Sub
#End Region

#Region "Render Clients - OK"
  ''' <summary>
  ''' Runs on the UI thread. Items 0, 1 and 2 of each entry fill the id, computer name and logged
  ''' user columns in that order. Nothing entries are skipped.
  ''' </summary>
  Private Sub RenderClients()
    ' purpose renders client control
    ' purpose executed on request

    ' loop through collection
    Dim xCurrentClient As Object

    For Each xCurrentClient In xClientCollection
      ' checks
      If Not xCurrentClient Is Nothing Then

        ' add into listview
        Dim tempItem As New ListViewItem
        tempItem.Text = xCurrentClient(0)
        tempItem.SubItems.Add(xCurrentClient(1))
        tempItem.SubItems.Add(xCurrentClient(2))
        lstClients.Items.Add(tempItem)

      End If
    Next

    pnlHide.Visible = False
    ctrlProgress.Animated = False
    btnRefresh.Enabled = True
  End Sub
#End Region

#End Region

#Region "Enable Disable Fucntions - OK"

  Private Sub lstClients_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstClients.SelectedIndexChanged
    Select Case lstClients.SelectedItems.Count
      Case 0
        btnMessage.Enabled = False
        btnProperties.Enabled = False
      Case 1
        ' MultiSelect is off, so only 0 or 1 can occur. The row matching this client's own GUID
        ' cannot be messaged or opened.
        If lstClients.SelectedItems.Item(0).Text = ClientProperties.Client_GUID Then
          btnMessage.Enabled = False
          btnProperties.Enabled = False
        Else
          btnMessage.Enabled = True
          btnProperties.Enabled = True
        End If
    End Select
  End Sub
#End Region

#Region "Send Message - OK"
  Private Sub btnMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMessage.Click
    If btnMessage.Enabled = True Then

      Cursor.Current = Cursors.WaitCursor

      If lstClients.SelectedItems.Count = 1 Then

        Dim pFrmMessage As frmMessage
        pFrmMessage = New frmMessage
        pFrmMessage.txtFrom.Text = DataTrack.Management.CurrentSession.modCurrentSession.CurrentUser.User_Name
        ' SubItems(2) is the logged user column, and the item's Text is the client id.
        pFrmMessage.txtTo.Text = lstClients.SelectedItems.Item(0).SubItems(2).Text
        pFrmMessage.Message_ReceiverGUID = lstClients.SelectedItems.Item(0).Text
        pFrmMessage.Message_SenderGUID = ClientProperties.Client_GUID
        pFrmMessage.MinimizeBox = False
        pFrmMessage.ShowDialog()

      End If

      Cursor.Current = Cursors.Default

    End If
  End Sub
#End Region

#Region "Open Client Properties - OK"
  Private Sub btnProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProperties.Click
    If btnProperties.Enabled = True Then
      If lstClients.SelectedItems.Count = 1 Then

        Cursor.Current = Cursors.WaitCursor

        Dim pFrmClientProperty As frmClientProperties
        ' If a properties window is already open for this id, it is brought forward instead of
        ' opening a second one.
        For Each pFrmClientProperty In WindowArrayList
          If pFrmClientProperty.xGUID = lstClients.SelectedItems.Item(0).Text Then
            pFrmClientProperty.BringToFront()
            Cursor.Current = Cursors.Default
            Exit Sub
          End If
        Next

        Dim n_FrmClientProperty As New frmClientProperties(lstClients.SelectedItems.Item(0).Text)
        ' Removing the window from WindowArrayList on close keeps the duplicate check above from
        ' matching a closed window.
        AddHandler n_FrmClientProperty.Closed, AddressOf OnFrmPropertiesClose
        n_FrmClientProperty.Show()

        ' add into collection
        WindowArrayList.Add(n_FrmClientProperty)

        Cursor.Current = Cursors.Default

      End If
    End If
  End Sub

  Public Sub OnFrmPropertiesClose(ByVal sender As Object, ByVal e As System.EventArgs)
    Me.WindowArrayList.Remove(sender)
  End Sub
#End Region

#Region "Refresh Clients - OK"
  Private Sub frmClientManager_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    If e.KeyCode = Keys.F5 Then
      If btnRefresh.Enabled = True Then
        Call GetClients()
      End If
    End If
  End Sub

#End Region

  Private Sub frmClientManager_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
    Me.BackColor = Color_TabBackColor
  End Sub
End Class
