Imports System.Web.UI.WebControls
Imports FenraNor.DataTrack
Imports FenraNor.DataTrack.Components

''' <summary>
''' Shows the signed-in user's contact details, saves them where the server allows it, and links to
''' the password page.
''' </summary>
Public Class ctrlSettings
    Inherits System.Web.UI.UserControl
    Protected WithEvents txtFirstName As TextBox
    Protected WithEvents txtLastName As TextBox
    Protected WithEvents txtEmail As TextBox
    Protected WithEvents txtPhone As TextBox
    Protected WithEvents txtDepartment As TextBox
    Protected WithEvents txtLocation As TextBox
    Protected WithEvents btnSave As Button
    Protected WithEvents lnkChangePassword As HyperLink

    Private Function CanChange() As Boolean
        Return Not dtMain.CurrentServerProperties Is Nothing AndAlso dtMain.CurrentServerProperties.Settings_WebClientUserChangeContactInformation AndAlso dtMain.CurrentUser.User_SecurityRestrictions.Allow_usersModifySelfAccount
    End Function

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lnkChangePassword.NavigateUrl = "javascript:void(window.open('ChangePassword.aspx', 'ChangePassword', 'width=420,height=300'));"
        If dtMain.CurrentUser Is Nothing Then Exit Sub
        Dim Editable As Boolean = CanChange()
        For Each Box As TextBox In New TextBox() {txtFirstName, txtLastName, txtEmail, txtPhone, txtDepartment, txtLocation}
            Box.ReadOnly = Not Editable
        Next
        btnSave.Visible = Editable
        If Not IsPostBack Then
            With dtMain.CurrentUser
                txtFirstName.Text = .User_FirstName
                txtLastName.Text = .User_LastName
                txtEmail.Text = .User_Email
                txtPhone.Text = .User_PhoneNumber
                txtDepartment.Text = .User_Department
                txtLocation.Text = .User_Location
            End With
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim Request As TheRequestType = TheRequestType.UnknownError
        If dtMain.CurrentUser Is Nothing Then
        ElseIf Not CanChange() Then
            Request = TheRequestType.NoPermission
        Else
            Try
                ' A copy goes to the server; the session keeps the old details until it accepts.
                Dim Changed As User = dtFunctions.GetDeserializedClass(dtFunctions.GetSerializedClass(dtMain.CurrentUser, GetType(User)), GetType(User))
                Changed.User_FirstName = txtFirstName.Text
                Changed.User_LastName = txtLastName.Text
                Changed.User_Email = txtEmail.Text
                Changed.User_PhoneNumber = txtPhone.Text
                Changed.User_Department = txtDepartment.Text
                Changed.User_Location = txtLocation.Text
                Select Case CType(dtMain.CurrentService.User_Edit(dtMain.CurrentUser.User_Name, dtFunctions.GetSerializedClass(Changed, GetType(User)), dtMain.CurrentUser.User_Password), TheRequestResponse)
                    Case TheRequestResponse.[True]
                        dtMain.CurrentUser = Changed
                        Request = TheRequestType.SettingsSaved
                    Case TheRequestResponse.User_NotFound
                        Request = TheRequestType.UserNotFound
                    Case TheRequestResponse.[False]
                        Request = TheRequestType.NoPermission
                End Select
            Catch ex As Exception
            End Try
        End If
        Response.Redirect("Home.aspx?CurrentPage=4&RequestType=" & Request)
    End Sub
End Class
