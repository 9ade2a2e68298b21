Public Class Redirect
    Inherits System.Web.UI.Page

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private designerPlaceholderDeclaration As System.Object

#End Region


    ''' <summary>
    ''' Only Netscape4 gets this message; other browsers see the label's existing text.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Request.Browser.Type = "Netscape4" Then
            lblMessage.Text = "You are currently using an unsupported web browser.  Please use Microsoft Internet Explorer 4 or higher, or Netscape Navigator 6.1 or Higher."
        End If
    End Sub

End Class
