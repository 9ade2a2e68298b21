' Builds a single-page shell: a navigation table of four links and a centre cell into which one
' user control is loaded. Page_Load reads an integer from the CurrentPage query string and assigns
' it to CurrentPage, whose setter calls SetPage. SetPage first resets every link's highlight. It
' then loads either the login or redirect control when the session has no "CurrentUser", or the
' section control and its highlighting otherwise. Link clicks and a successful login re-run
' Home.aspx through Server.Transfer with a new CurrentPage value.
Imports System.Web.UI

Imports System.Web.UI.HtmlControls

Imports FenraNor.DataTrack.Components

Public Class Home
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()

    End Sub

#End Region

#Region " Constructor "
    ''' <summary>
    ''' Underlying values are Submit=0, History=1, Settings=2, About=3 and Error=4. These integers
    ''' travel in the CurrentPage query string, so reordering members changes what existing links
    ''' select.
    ''' </summary>
    Public Enum TheNavigation
        Submit
        History
        Settings
        About
        [Error]
    End Enum

#End Region

#Region " Page Properties "

    Private xCurrentPage As TheNavigation
    ''' <summary>
    ''' Every assignment, even of the current value, calls SetPage and rebuilds the centre cell.
    ''' </summary>
    Public Property CurrentPage() As TheNavigation
        Get
            Return Me.xCurrentPage
        End Get
        Set(ByVal Value As TheNavigation)
            Me.xCurrentPage = Value
            Me.SetPage(Value)
        End Set
    End Property

    ''' <summary>
    ''' The field initializer loads the login control once, when the page is constructed. Because it
    ''' is declared WithEvents, its OnAuthenticated event reaches LoginControl_OnAuthenticated
    ''' whenever SetPage adds it.
    ''' </summary>
    Public WithEvents LoginControl As ctrlLogin = CType(LoadControl("ctrlLogin.ascx"), ctrlLogin)

#End Region

    Public Sub SetPage(ByVal Page As TheNavigation)
        ' The centre cell is emptied before a control is added, so it never holds more than one
        ' section at a time.
        Me.tdCenter.Controls.Clear()
        For Each z As HtmlTableRow In Me.tblNavigation.Rows
            ClearCellContents(z)
        Next

        lblAbout.CssClass = "clsLink"
        lblHistory.CssClass = "clsLink"
        lblSettings.CssClass = "clsLink"
        lblSubmit.CssClass = "clsLink"


        CType(imgSubmitVertical, HtmlControl).Attributes("src") = "Images/imgVerticalLine.gif"
        CType(imgHistoryVertical, HtmlControl).Attributes("src") = "Images/imgVerticalLine.gif"
        CType(imgSettingsVertical, HtmlControl).Attributes("src") = "Images/imgVerticalLine.gif"
        CType(imgAboutVertical, HtmlControl).Attributes("src") = "Images/imgVerticalLine.gif"


        Dim rdr As ctrlRedirect
        ' An absent "CurrentUser" session entry means no one is logged in. In that case no link is
        ' highlighted, and every value except Error shows the login control.
        If System.Web.HttpContext.Current.Session("CurrentUser") Is Nothing Then

            Select Case Page
                Case TheNavigation.Error
                    rdr = LoadControl("ctrlRedirect.ascx")
                    tdCenter.Controls.Add(rdr)
                Case Else
                    tdCenter.Controls.Add(Me.LoginControl)
            End Select

        Else
            Select Case Page

                Case TheNavigation.Submit
                    tdCenter.Controls.Add(LoadControl("ctrlSubmit.ascx"))

                    lblSubmit.CssClass = "clsLinkBold"


                    ' Submit uses the top selection image for both its row cells and its vertical
                    ' image. The other sections use imgSelection.gif, SetCellContents' default.
                    SetCellContents(trSubmit, "Images/imgSelectionTop.gif")

                    CType(imgSubmitVertical, HtmlControl).Attributes("src") = "Images/imgSelectionTop.gif"

                Case TheNavigation.History
                    tdCenter.Controls.Add(LoadControl("ctrlHistory.ascx"))


                    lblHistory.CssClass = "clsLinkBold"


                    SetCellContents(trHistory)

                    CType(imgHistoryVertical, HtmlControl).Attributes("src") = "Images/imgSelection.gif"


                Case TheNavigation.Settings
                    tdCenter.Controls.Add(LoadControl("ctrlSettings.ascx"))

                    lblSettings.CssClass = "clsLinkBold"


                    SetCellContents(trSettings)

                    CType(imgSettingsVertical, HtmlControl).Attributes("src") = "Images/imgSelection.gif"


                Case TheNavigation.About
                    tdCenter.Controls.Add(LoadControl("ctrlAbout.ascx"))

                    lblAbout.CssClass = "clsLinkBold"


                    SetCellContents(trAbout)

                    CType(imgAboutVertical, HtmlControl).Attributes("src") = "Images/imgSelection.gif"

                Case TheNavigation.Error
                    Dim rd As ctrlRedirect = LoadControl("ctrlRedirect.ascx")
                    tdCenter.Controls.Add(rd)

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Writes a Background attribute onto every cell of the row. ClearCellContents removes it
    ''' again.
    ''' </summary>
    Public Sub SetCellContents(ByVal Row As HtmlTableRow, Optional ByVal BackgroundImage As String = "Images/imgSelection.gif")
        Dim z As HtmlTableCell
        For Each z In Row.Cells
            z.Attributes.Add("Background", BackgroundImage)
        Next
    End Sub

    Public Sub ClearCellContents(ByVal Row As HtmlTableRow)
        Dim z As HtmlTableCell
        For Each z In Row.Cells
            z.Attributes.Remove("Background")
        Next
    End Sub

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' IE4 to IE7 set CurrentPage directly, and Netscape4 is sent to Redirect.aspx. Any other
        ' browser first gets a fixed 700 by 400 main table.
        Select Case Request.Browser.Type
            Case "IE7"
                ' A missing parameter converts from Nothing to 0, which means Submit; for example
                ' "?CurrentPage=2" gives Settings. Non-numeric text throws. A value such as 7
                ' matches no case in SetPage, which leaves the centre cell empty for a logged-in
                ' user.
                CurrentPage = CType(Request.QueryString("CurrentPage"), Integer)
            Case "IE6"
                CurrentPage = CType(Request.QueryString("CurrentPage"), Integer)
            Case "IE5"
                CurrentPage = CType(Request.QueryString("CurrentPage"), Integer)
            Case "IE4"
                CurrentPage = CType(Request.QueryString("CurrentPage"), Integer)
            Case "Netscape4"
                Response.Redirect("Redirect.aspx")
            Case Else
                Me.tblMain.Height = 400
                Me.tblMain.Width = 700
                CurrentPage = CType(Request.QueryString("CurrentPage"), Integer)
        End Select
    End Sub

    Private Sub lblSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Concatenating the enum yields its number, giving "Home.aspx?CurrentPage=0", which
        ' Page_Load parses back. Server.Transfer runs the page on the server, so the browser's
        ' address does not change.
        Server.Transfer("Home.aspx?CurrentPage=" & TheNavigation.Submit)
    End Sub

    Private Sub lblHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Server.Transfer("Home.aspx?CurrentPage=" & TheNavigation.History)
    End Sub

    Private Sub lblSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Server.Transfer("Home.aspx?CurrentPage=" & TheNavigation.Settings)
    End Sub

    Private Sub lblAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Server.Transfer("Home.aspx?CurrentPage=" & TheNavigation.About)
    End Sub

    Private Sub LoginControl_OnAuthenticated(ByVal User As DataTrack.Components.User) Handles LoginControl.OnAuthenticated
        Server.Transfer("Home.aspx?CurrentPage=" & TheNavigation.Submit)
    End Sub
End Class
