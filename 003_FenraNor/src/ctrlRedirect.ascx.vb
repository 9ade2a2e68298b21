''' <summary>
''' Shows a status message with a matching icon, chosen from the RequestType value in the query
''' string, which is the same value the other controls append to their Home.aspx redirects.
''' Page_Load converts that string with CInt into the public RequestType field. A Select Case then
''' sets imgInformation's image URL and lblMessage's text for each case. OK and SettingsSaved get
''' the information icon, NoPermission gets the restriction icon, and FillOutAllFields,
''' WrongPassword, UnknownError and UserNotFound get the error icon. A value that matches no case
''' leaves the label and image as the markup sets them. The conversion runs before the Try, so the
''' empty Catch covers only the selection.
''' </summary>
Public Class ctrlRedirect
    Inherits System.Web.UI.UserControl

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    Protected WithEvents lblMessage As System.Web.UI.WebControls.Label
    Protected WithEvents imgInformation As System.Web.UI.WebControls.Image
    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub
#End Region


    Public RequestType As TheRequestType

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RequestType = CInt(Request.QueryString("RequestType"))

        Try
            Select Case RequestType
                Case TheRequestType.OK
                    imgInformation.ImageUrl = "Images/imgInfo.gif"
                    lblMessage.Text = "You have successfully submitted this work order.  To continue, press OK."
                Case TheRequestType.FillOutAllFields
                    imgInformation.ImageUrl = "Images/imgError.gif"
                    lblMessage.Text = "You must specify all fields to continue.  Press OK to try again."
                Case TheRequestType.NoPermission
                    imgInformation.ImageUrl = "Images/imgRestriction.gif"
                    lblMessage.Text = "You do not have permission to access the selected feature.  Please contact your DataTrack administrator."
                Case TheRequestType.WrongPassword
                    imgInformation.ImageUrl = "Images/imgError.gif"
                    lblMessage.Text = "Incorrect username or password.  Please press OK to try again."
                Case TheRequestType.UnknownError
                    imgInformation.ImageUrl = "Images/imgError.gif"
                    lblMessage.Text = "An unspecified error has occurred.  Please try again later."
                Case TheRequestType.UserNotFound
                    imgInformation.ImageUrl = "Images/imgError.gif"
                    lblMessage.Text = "The username you specified could not be found.  Please try again."
                Case TheRequestType.SettingsSaved
                    imgInformation.ImageUrl = "Images/imgInfo.gif"
                    lblMessage.Text = "Your user settings were successfully saved."
            End Select
        Catch ex As Exception

        End Try

    End Sub
End Class
