' Shows past log-ons from the settings history, followed by the current session as a final row,
' and lets the user clear the stored history. Construction applies the colour scheme and positions
' the form, loading fills the list once, and every repaint reapplies the background colour.
' Clearing empties both the stored history and the list, then disables the clear button.
Imports FenraNor.ColorScheme.modColorScheme
Imports FenraNor.DataTrack.Management.CurrentSession
Imports FenraNor.DataTrack.Settings


Public Class frmLogOnHistory

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        PaintForm()
        dtFunctions.SetFormLocation(Me)
        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Sub PaintForm()
        Me.BackColor = Color_TabBackColor
    End Sub

    Private Sub frmLogOnHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PopulateList()
    End Sub

    Public Sub PopulateList()

        ' Redraw is suspended while rows are added and resumed by EndUpdate below.
        lstHistory.BeginUpdate()

        For Each Item As DataTrack.Components.LogOnInformation In ModSettings.LogOnHistory
            Dim listitem As New ListViewItem
            ' Row numbers are 1-based positions in the stored history, so the third entry shows 3.
            listitem.Text = (ModSettings.LogOnHistory.IndexOf(Item) + 1)
            listitem.SubItems.Add(Item.Log_User)
            listitem.SubItems.Add(Item.Log_TimeLoggedOn)
            listitem.SubItems.Add(Item.Log_TimeLoggedOff)
            lstHistory.Items.Add(listitem)
        Next

        ' The current session is not in the stored history; it continues the numbering, so with 4
        ' stored entries it shows 5.
        Dim LastItem As New ListViewItem
        LastItem.Text = (ModSettings.LogOnHistory.Count + 1)
        LastItem.SubItems.Add(modCurrentSession.LogOnInformation.Log_User)
        LastItem.SubItems.Add(modCurrentSession.LogOnInformation.Log_TimeLoggedOn)
        LastItem.SubItems.Add(modCurrentSession.LogOnInformation.Log_TimeLoggedOff)
        lstHistory.Items.Add(LastItem)


        lstHistory.EndUpdate()
    End Sub

    Private Sub frmLogOnHistory_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        If btnClear.Enabled Then
            Select Case MessageBox.Show("Are you sure you'd like to clear the log on history?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Case DialogResult.Yes
                    ModSettings.LogOnHistory.Clear()
                    ' This also removes the current-session row, which only PopulateList adds
                    ' back.
                    lstHistory.Items.Clear()
                    btnClear.Enabled = False
            End Select
        End If
    End Sub

End Class
