' A dialog for choosing up to two optional dates, each switched on by its own checkbox. Callers
' set Date1 and Date2 before showing it to preload the pickers, then read them back after OK,
' where Nothing means that date was left unchecked.
Imports FenraNor.ToolsDateTime
Partial Public Class frmSearchDate

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        dtFunctions.SetFormLocation(Me)
    End Sub

    Dim xDate1 As String
    Dim xDate2 As String
    Public Property Date1() As String
        Get
            Return xDate1
        End Get
        Set(ByVal Value As String)
            xDate1 = Value
            ' Case Nothing also matches an empty string, so "" unchecks the box too. Any other
            ' text goes through CDate, which throws if it cannot be parsed, after xDate1 has
            ' already been stored.
            Select Case Value
                Case Nothing
                    chkDate1.Checked = False
                Case Else
                    lstDate1.Value = CDate(Value)
                    chkDate1.Checked = True
            End Select
        End Set
    End Property
    Public Property Date2() As String
        Get
            Return xDate2
        End Get
        Set(ByVal Value As String)
            xDate2 = Value
            Select Case Value
                Case Nothing
                    chkDate2.Checked = False
                Case Else
                    lstDate2.Value = CDate(Value)
                    chkDate2.Checked = True
            End Select
        End Set
    End Property
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Select Case chkDate1.Checked
            Case False
                Date1 = Nothing
            Case True
                ' CStr formats the picker's Date with the current culture, so CDate in the setter
                ' reads it back the same way.
                Date1 = CStr(lstDate1.Value)
        End Select
        Select Case chkDate2.Checked
            Case False
                Date2 = Nothing
            Case True
                Date2 = CStr(lstDate2.Value)
        End Select
        ' Setting DialogResult on a modal dialog closes it, so no Close call is needed here.
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub chkDate1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDate1.CheckedChanged
        ' The panel shows only while the date is unchecked, and the picker is usable only while it
        ' is checked.
        pnlDate1.Visible = Not chkDate1.Checked
        lstDate1.Enabled = chkDate1.Checked
    End Sub

    Private Sub chkDate2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDate2.CheckedChanged
        pnlDate2.Visible = Not chkDate2.Checked
        lstDate2.Enabled = chkDate2.Checked
    End Sub

End Class
