''' <summary>Picks one date (monthCalendar); ReturnDate stays Nothing when cancelled.</summary>
Public Class frmDatePicker
    Inherits System.Windows.Forms.Form

    Public monthCalendar As New MonthCalendar
    Public ReturnDate As Date

    Public Sub New()
        Dim Layout As New DialogLayout(Me, "Select a Date", 250)
        monthCalendar.MaxSelectionCount = 1
        Layout.Full(monthCalendar, 160)
        monthCalendar.Left = (Me.ClientSize.Width - monthCalendar.Width) \ 2
        Dim btnOK As Button = DialogLayout.NewButton("OK", DialogResult.OK)
        Layout.Buttons(btnOK, DialogLayout.NewButton("Cancel", DialogResult.Cancel))
        Me.AcceptButton = btnOK
        AddHandler btnOK.Click, AddressOf btnOK_Click
        AddHandler monthCalendar.DateSelected, AddressOf btnOK_Click
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs)
        ReturnDate = monthCalendar.SelectionStart.Date
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
