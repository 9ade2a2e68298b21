' Lets a logged-in web user change their password in a pop-up window by switching between two
' tables, a password form and a message panel. Page_Load chooses which table to show from the
' session user and the server setting Settings_WebClientUserChangePassword. btnOK_Click repeats
' those checks, compares the old password and then asks dtMain.CurrentService to make the change.
' On a postback Page_Load runs before the click handler, so the handler's choice of panel replaces
' the one Page_Load made. btnCancel and btnClose close the window through client-side window.close
' handlers that are added at run time.
Imports FenraNor.DataTrack
Public Class ChangePassword
    Inherits System.Web.UI.Page
    Protected WithEvents btnOK As System.Web.UI.WebControls.Button
    Protected WithEvents btnCancel As System.Web.UI.WebControls.Button
    Protected WithEvents Label6 As System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Shown together with lblMessage, and always in the opposite state to tblPassword.
    ''' </summary>
    Protected WithEvents tblMessage As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents Label1 As System.Web.UI.WebControls.Label
#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    Protected WithEvents Label11 As System.Web.UI.WebControls.Label
    Protected WithEvents lblMessage As System.Web.UI.WebControls.Label
    Protected WithEvents Label2 As System.Web.UI.WebControls.Label
    Protected WithEvents txtOld As System.Web.UI.WebControls.TextBox
    Protected WithEvents txtNew As System.Web.UI.WebControls.TextBox
    Protected WithEvents txtNew2 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label7 As System.Web.UI.WebControls.Label
    Protected WithEvents tblPassword As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents btnClose As System.Web.UI.WebControls.Button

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
    ''' Shows the message table and hides the password form, and DisableMessagePanel does the
    ''' reverse, so after either call exactly one of the two is visible.
    ''' </summary>
    Public Sub EnableMessagePanel(ByVal Message As String)
        tblMessage.Visible = True
        tblPassword.Visible = False
        lblMessage.Text = Message
    End Sub

    Public Sub DisableMessagePanel()
        tblMessage.Visible = False
        tblPassword.Visible = True
    End Sub

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This is added on each request, so Cancel closes the window in the browser.
        btnCancel.Attributes.Add("OnClick", "window.close();")
        If Not (System.Web.HttpContext.Current.Session("CurrentUser") Is Nothing) Then
            Try
                ' An exception anywhere in this block is swallowed, which leaves both tables as
                ' the markup declares them.
                If (dtMain.CurrentServerProperties.Settings_WebClientUserChangePassword = True) Then
                    DisableMessagePanel()
                Else
                    btnClose.Attributes.Add("OnClick", "window.close();")
                    EnableMessagePanel("You do not have permission to change your password.")
                End If
            Catch ex As Exception

            End Try
        Else
            btnClose.Attributes.Add("OnClick", "window.close();")
            EnableMessagePanel("You are not logged in.")
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            If (dtMain.CurrentServerProperties.Settings_WebClientUserChangePassword = True) Then
                ' The server-wide setting is not enough on its own, because the cached user's own
                ' restriction flag must also allow editing its account; both refusals show the
                ' same message.
                If (dtMain.CurrentUser.User_SecurityRestrictions.Allow_usersModifySelfAccount = True) Then
                    ' The old password is checked against the User object held in the session, and
                    ' the service checks it again.
                    If (txtOld.Text = System.Web.HttpContext.Current.Session("CurrentUser").User_Password) Then
                        ' The two new-password boxes must match exactly, and on a mismatch both
                        ' are cleared.
                        If (txtNew.Text = txtNew2.Text) Then
                            ' Arguments are passed as user name, new password, then old password,
                            ' and only TheRequestResponse.True counts as success.
                            Dim Result As TheRequestResponse = dtMain.CurrentService.User_ChangePassword(dtMain.CurrentUser.User_Name, txtNew.Text, txtOld.Text)
                            Select Case Result
                                Case TheRequestResponse.[True]
                                    ' Keeps the password cached on dtMain.CurrentUser in step with
                                    ' the one the service now holds.
                                    dtMain.CurrentUser.User_Password = txtNew.Text
                                    btnClose.Attributes.Add("OnClick", "window.close();")
                                    EnableMessagePanel("The password was changed successfully!")
                                Case Else
                                    ' Any other response becomes a message from
                                    ' dtFunctions.ErrorGenerator, and the new-password boxes are
                                    ' cleared.
                                    EnableMessagePanel(dtFunctions.ErrorGenerator(Result))
                                    txtNew.Text = ""
                                    txtNew2.Text = ""
                            End Select
                        Else
                            EnableMessagePanel("The passwords you typed do not match.  Please re-type them into the text boxes.")
                            txtNew.Text = ""
                            txtNew2.Text = ""
                        End If
                    Else
                        EnableMessagePanel("You haven't specified the correct password.  Please try again.")
                    End If
                Else
                    EnableMessagePanel("You do not have permission to access the selected feature.  Please contact your system administrator.")
                End If
            Else
                EnableMessagePanel("You do not have permission to access the selected feature.  Please contact your system administrator.")
            End If
        Catch ex As Exception
            ' Unlike the refusal branches above, this error path makes Close shut the window.
            btnClose.Attributes.Add("OnClick", "window.close();")
            EnableMessagePanel("An error occurred while processing the request.")
        End Try
    End Sub

    ''' <summary>
    ''' Returns to the password form by hiding the message panel.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DisableMessagePanel()
    End Sub
End Class
