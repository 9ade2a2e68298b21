Imports FenraNor.DataTrack
''' <summary>
''' Has no server-side logic; everything it shows comes from its markup.
''' </summary>
Public Class ctrlAbout
    Inherits System.Web.UI.UserControl
    Protected WithEvents tblSubmit As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents cellDescription1 As System.Web.UI.HtmlControls.HtmlTableCell

    Protected WithEvents Image1 As System.Web.UI.WebControls.Image
    Protected WithEvents lblID As System.Web.UI.WebControls.HyperLink
#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    Protected WithEvents tdVersion As System.Web.UI.HtmlControls.HtmlTableCell

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' Nothing is set at run time.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


End Class
