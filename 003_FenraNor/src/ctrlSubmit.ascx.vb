Imports System.Web.UI.WebControls
Imports FenraNor.DataTrack
Imports FenraNor.DataTrack.Components

''' <summary>
''' Sends a new work order from the signed-in user to the server; the user is its requester, so it
''' shows in History.
''' </summary>
Public Class ctrlSubmit
    Inherits System.Web.UI.UserControl
    Protected WithEvents txtSummary As TextBox
    Protected WithEvents txtDepartment As TextBox
    Protected WithEvents txtLocation As TextBox
    Protected WithEvents txtDescription As TextBox
    Protected WithEvents lstPriority As DropDownList
    Protected WithEvents btnSubmit As Button
    Protected WithEvents btnClear As Button

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not IsPostBack AndAlso Not dtMain.CurrentUser Is Nothing Then
            txtDepartment.Text = dtMain.CurrentUser.User_Department
            txtLocation.Text = dtMain.CurrentUser.User_Location
        End If
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        txtSummary.Text = ""
        txtDescription.Text = ""
    End Sub

    Private Sub btnSubmit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        Dim CurrentUser As User = dtMain.CurrentUser
        Dim Request As TheRequestType = TheRequestType.UnknownError
        If CurrentUser Is Nothing Then
        ElseIf txtSummary.Text.Trim.Length = 0 OrElse txtDescription.Text.Trim.Length = 0 Then
            Request = TheRequestType.FillOutAllFields
        Else
            Try
                Dim WorkOrder As New WorkOrder
                WorkOrder.WoRequester = CurrentUser.User_Name
                WorkOrder.WoDepartment = txtDepartment.Text
                WorkOrder.WoLocation = txtLocation.Text
                WorkOrder.WoSummary = txtSummary.Text
                ' The work-order page reads the description back with DecodeString.
                WorkOrder.WoProblemDescription = dtFunctions.EncodeString(txtDescription.Text)
                WorkOrder.WoDateAssigned = Now.ToShortDateString
                WorkOrder.WoStatus = TheWorkOrderStatus.Pending
                WorkOrder.WoPriority = CType(lstPriority.SelectedIndex, TheWorkOrderPriority)
                ' The server answers with the new work order's number (50 or more) or an error code.
                Dim Result As Integer = dtMain.CurrentService.WorkOrder_Submit(CurrentUser.User_Name, CurrentUser.User_Password, dtFunctions.GetSerializedClass(WorkOrder, GetType(WorkOrder)))
                If Not dtFunctions.IsError(Result) Then Request = TheRequestType.OK
            Catch ex As Exception
            End Try
        End If
        Response.Redirect("Home.aspx?CurrentPage=4&RequestType=" & Request)
    End Sub
End Class
