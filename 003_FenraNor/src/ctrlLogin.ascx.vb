Imports System.ComponentModel
Imports System.Web
Imports FenraNor.DataTrack
Imports FenraNor.DataTrack.Components

''' <summary>
''' Raises OnAuthenticated with the User once the service accepts the credentials and web access is
''' allowed.
''' </summary>
<DefaultEvent("OnAuthenticated")> _
Public Class ctrlLogin
    Inherits System.Web.UI.UserControl
    Public Event OnMessageGenerated(ByVal Message As String)
    Protected WithEvents txtUsername As System.Web.UI.WebControls.TextBox
    Protected WithEvents btnLogin As System.Web.UI.WebControls.Button
    Protected WithEvents btnClear As System.Web.UI.WebControls.Button

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Protected WithEvents txtPassword As System.Web.UI.WebControls.TextBox

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Public Event OnAuthenticated(ByVal User As User)

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtUsername.Attributes.Add("Style", "WIDTH:100%")
        txtPassword.Attributes.Add("Style", "WIDTH:100%")
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        txtUsername.Text = ""
        txtPassword.Text = ""
    End Sub

    Private Sub btnLogin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        'See if the username has been entered in.
        If (txtUsername.Text.Trim.Length > 0) Then
            Try
                Dim CurrentUser As User = Nothing
                ' The service returns the user as a serialized string; a result of Nothing after
                ' deserializing means the credentials were refused.
                Dim strUser As String = dtMain.CurrentService.User_GetUser(txtUsername.Text, txtPassword.Text)
                CurrentUser = CType(dtFunctions.GetDeserializedClass(strUser, GetType(DataTrack.Components.User)), User)
                If Not (CurrentUser Is Nothing) Then
                    ' Web access is checked before the session entry is made, so a refused user
                    ' never gets Session("CurrentUser").
                    If CurrentUser.User_SecurityRestrictions.Allow_webInterface = True Then
                        HttpContext.Current.Session.Add("CurrentUser", CurrentUser)

                        'Load the server properties into the server properties object.
                        Dim strServerProp As String = dtMain.CurrentService.Server_GetServerProperties()
                        ' Loaded after the session entry and before OnAuthenticated, so handlers
                        ' and the password page can read the server settings.
                        dtMain.CurrentServerProperties = CType(dtFunctions.GetDeserializedClass(strServerProp, GetType(DataTrack.Components.ServerProperties)), ServerProperties)

                        'The user has been authenticated.
                        RaiseEvent OnAuthenticated(CurrentUser)
                    Else
                        ' These RequestType codes are the ones ctrlRedirect turns into messages.
                        Response.Redirect("Home.aspx?CurrentPage=4&RequestType=" & TheRequestType.NoPermission)
                    End If
                Else
                    'The user couldn't be authenticated.
                    Response.Redirect("Home.aspx?CurrentPage=4&RequestType=" & TheRequestType.WrongPassword)
                End If
            Catch ex As Exception When Not TypeOf ex Is System.Threading.ThreadAbortException
                HttpContext.Current.Session.Remove("CurrentUser")
                Response.Redirect("Home.aspx?CurrentPage=4&RequestType=" & TheRequestType.UnknownError)
            End Try
        Else
            Response.Redirect("Home.aspx?CurrentPage=4&RequestType=" & TheRequestType.FillOutAllFields)
        End If
    End Sub


End Class
