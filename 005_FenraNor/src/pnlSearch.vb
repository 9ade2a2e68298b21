''' <summary>
''' The search fields of the search pane, one set per search mode (CurrentSearchMode). pnlMain
''' reads the fields in GenerateSearch and fills them from a stored search. The list orders follow
''' the enums they are cast to (TheWorkOrderStatus, TheWorkOrderPriority, TheDateSearchType, TheUserType).
''' </summary>
Public Class pnlSearch
    Inherits System.Windows.Forms.UserControl

    Public txtWoCriteria As New TextBox
    Public txtArchiveCriteria As New TextBox
    Public txtUserCriteria As New TextBox
    Public txtRecycleBinCriteria As New TextBox
    Public txtWoCharge As New TextBox
    Public txtWoHours As New TextBox
    Public txtWoDates As New TextBox
    Public lstWoStatus As New ComboBox
    Public lstWoPriority As New ComboBox
    Public lstWoApproved As New ComboBox
    Public lstWoDate As New ComboBox
    Public lstUserType As New ComboBox
    Public chkDontRemember As New RadioButton
    Public chkPastWeek As New RadioButton
    Public chkPastMonth As New RadioButton
    Public chkPastYear As New RadioButton
    Public chkSpecify As New RadioButton
    Public pnlWoSearch1 As New ctrlSearchPanel
    Public pnlWoSearch2 As New ctrlSearchPanel
    Public pnlWoSearch3 As New ctrlSearchPanel
    Private pnlArchive As New ctrlSearchPanel
    Private pnlUser As New ctrlSearchPanel
    Private pnlRecycleBin As New ctrlSearchPanel
    Private xCurrentSearchMode As TheSearchMode = TheSearchMode.None

    Public Sub New()
        Me.BackColor = Color.White
        Fill(lstWoStatus, "Completed", "Started", "Pending", "All")
        Fill(lstWoPriority, "High", "Medium", "Low", "All")
        Fill(lstWoApproved, "Yes", "No", "All")
        Fill(lstWoDate, "Date Created", "Date Modified", "Date Assigned", "Date Completed")
        Fill(lstUserType, "Staff", "Administrators", "Technicians", "All Users")
        chkDontRemember.Text = "Don't remember"
        chkPastWeek.Text = "Within the last week"
        chkPastMonth.Text = "Past month"
        chkPastYear.Text = "Within the past year"
        chkSpecify.Text = "Specify dates"

        Section(pnlWoSearch1, "Work Orders", False, Pair("All or part of the description or ID:", txtWoCriteria))
        Section(pnlWoSearch2, "More advanced options", True, Pair("Status:", lstWoStatus), Pair("Priority:", lstWoPriority), _
            Pair("Approved:", lstWoApproved), Pair("Hours:", txtWoHours), Pair("Charge:", txtWoCharge))
        Section(pnlWoSearch3, "When was it modified?", True, Pair("Date:", lstWoDate), chkDontRemember, chkPastWeek, chkPastMonth, chkPastYear, chkSpecify, txtWoDates)
        Section(pnlArchive, "Archives", False, Pair("All or part of the archive name:", txtArchiveCriteria))
        Section(pnlUser, "Users", False, Pair("All or part of the user name:", txtUserCriteria), Pair("User type:", lstUserType))
        Section(pnlRecycleBin, "Recycle Bin", False, Pair("All or part of the description or ID:", txtRecycleBinCriteria))
        pnlWoSearch2.Minimized = True
        pnlWoSearch3.Minimized = True
        Clear()
        ShowMode()
    End Sub

    Private Shared Sub Fill(ByVal List As ComboBox, ByVal ParamArray Items() As String)
        List.DropDownStyle = ComboBoxStyle.DropDownList
        List.Items.AddRange(Items)
    End Sub

    Private Shared Function Pair(ByVal Caption As String, ByVal Field As Control) As Control
        Dim p As New Panel
        Dim l As New Label
        l.Text = Caption
        l.Dock = DockStyle.Top
        l.Height = 16
        Field.Dock = DockStyle.Top
        p.Controls.Add(Field)
        p.Controls.Add(l)
        p.Height = 16 + Field.Height + 4
        Return p
    End Function

    Private Sub Section(ByVal Panel As ctrlSearchPanel, ByVal Caption As String, ByVal Foldable As Boolean, ByVal ParamArray Fields() As Control)
        Dim Height As Integer = 24
        Panel.Caption = Caption
        Panel.EnableHeaderClick = Foldable
        Panel.DockPadding.Left = 6
        Panel.DockPadding.Right = 6
        For Each Field As Control In Fields
            Field.Dock = DockStyle.Top
            If TypeOf Field Is RadioButton Then Field.Height = 20
            Height += Field.Height
        Next
        ' Docked Top controls stand in reverse order of adding.
        For i As Integer = Fields.Length - 1 To 0 Step -1
            Panel.Controls.Add(Fields(i))
        Next
        Panel.MaximumHeight = Height
        Panel.Dock = DockStyle.Top
        AddHandler Panel.SizeChanged, AddressOf OnSectionSizeChanged
    End Sub

    Public Property CurrentSearchMode() As TheSearchMode
        Get
            Return xCurrentSearchMode
        End Get
        Set(ByVal Value As TheSearchMode)
            xCurrentSearchMode = Value
            ShowMode()
        End Set
    End Property

    ''' <summary>The sections of the current mode, in order from the top.</summary>
    Private Function ModeSections() As ctrlSearchPanel()
        Select Case xCurrentSearchMode
            Case TheSearchMode.Archives : Return New ctrlSearchPanel() {pnlArchive}
            Case TheSearchMode.Users : Return New ctrlSearchPanel() {pnlUser}
            Case TheSearchMode.RecycleBin : Return New ctrlSearchPanel() {pnlRecycleBin}
            Case Else : Return New ctrlSearchPanel() {pnlWoSearch1, pnlWoSearch2, pnlWoSearch3}
        End Select
    End Function

    Private Sub ShowMode()
        Me.SuspendLayout()
        Me.Controls.Clear()
        Dim Sections() As ctrlSearchPanel = ModeSections()
        For i As Integer = Sections.Length - 1 To 0 Step -1
            Me.Controls.Add(Sections(i))
        Next
        Me.ResumeLayout()
        FitHeight()
    End Sub

    Private Sub FitHeight()
        Dim Height As Integer = 4
        For Each Panel As ctrlSearchPanel In ModeSections()
            Height += Panel.Height
        Next
        Me.Height = Height
    End Sub

    Private Sub OnSectionSizeChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Me.Controls.Contains(CType(sender, Control)) Then FitHeight()
    End Sub

    ''' <summary>Empties every field and sets the lists back to their defaults.</summary>
    Public Sub Clear()
        For Each t As TextBox In New TextBox() {txtWoCriteria, txtArchiveCriteria, txtUserCriteria, txtRecycleBinCriteria, txtWoCharge, txtWoHours, txtWoDates}
            t.Text = ""
        Next
        lstWoStatus.SelectedIndex = TheWorkOrderStatus.All
        lstWoPriority.SelectedIndex = TheWorkOrderPriority.All
        lstWoApproved.SelectedIndex = 2
        lstWoDate.SelectedIndex = TheDateSearchType.DateModified
        lstUserType.SelectedIndex = TheUserType.AllUsers
        chkDontRemember.Checked = True
    End Sub
End Class
