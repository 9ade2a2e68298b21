Imports FenraNor.ColorScheme.modColorScheme

''' <summary>
''' Tip of the day. The program hands in its tips ('|'-separated, its AssemblyTips), the tip to
''' start at (TipID) and its tip-of-the-day setting (ShowAtStartup, the check box); Next Tip steps
''' round the tips. After the window closes, TipID is the tip after the last one shown and
''' ShowAtStartup the box's state, for the program to store.
''' </summary>
Public Class frmTipOfTheDay
    Inherits System.Windows.Forms.Form

    Private lblHeader As New Label
    Private lblTip As New Label
    Private chkShowTips As New CheckBox
    Private WithEvents btnNext As New Button
    Private btnClose As New Button
    Private xTips() As String = New String() {""}
    Private xTipID As Integer = 0

    Public Sub New()
        MyBase.New()
        Me.Text = "Tip of the Day"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(420, 220)
        Me.BackColor = Color_FormBackColor
        lblHeader.Text = "Did you know..."
        lblHeader.Font = New Font(Me.Font.FontFamily, 12, FontStyle.Bold)
        lblHeader.ForeColor = Color_MainColor
        lblHeader.SetBounds(12, 10, 396, 24)
        lblTip.BackColor = Color.White
        lblTip.BorderStyle = BorderStyle.FixedSingle
        lblTip.Padding = New Padding(6)
        lblTip.SetBounds(12, 40, 396, 124)
        chkShowTips.Text = "Show tips at startup"
        chkShowTips.Checked = True
        chkShowTips.SetBounds(12, 184, 200, 20)
        btnNext.Text = "&Next Tip"
        btnNext.SetBounds(252, 182, 75, 24)
        btnClose.Text = "&Close"
        btnClose.DialogResult = DialogResult.Cancel
        btnClose.SetBounds(333, 182, 75, 24)
        AddHandler btnClose.Click, AddressOf btnClose_Click
        Me.Controls.AddRange(New Control() {lblHeader, lblTip, chkShowTips, btnNext, btnClose})
        Me.CancelButton = btnClose
    End Sub

    Public WriteOnly Property Tips() As String
        Set(ByVal Value As String)
            xTips = Value.Split("|"c)
            ShowTip()
        End Set
    End Property

    Public Property TipID() As Integer
        Get
            Return xTipID
        End Get
        Set(ByVal Value As Integer)
            xTipID = Value
            ShowTip()
        End Set
    End Property

    Public Property ShowAtStartup() As Boolean
        Get
            Return chkShowTips.Checked
        End Get
        Set(ByVal Value As Boolean)
            chkShowTips.Checked = Value
        End Set
    End Property

    Private Sub ShowTip()
        If xTipID < 0 OrElse xTipID >= xTips.Length Then xTipID = 0
        lblTip.Text = xTips(xTipID)
    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNext.Click
        xTipID += 1
        ShowTip()
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The next opening starts at the tip after this one.
        xTipID = (xTipID + 1) Mod xTips.Length
        Me.Close()
    End Sub
End Class
