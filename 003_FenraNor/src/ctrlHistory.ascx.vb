' Lists the logged-in user's work orders in a DataGrid and rebuilds the list on every load.
' GetHistory fetches the orders from dtMain.CurrentService as arrays and copies four chosen
' elements of each into a DataTable of strings. It then binds that table and gives every row's
' btnSelect link a client-side itemSelect call. A missing session user, or a failure outside the
' per-row guards, sends the browser to Home.aspx with TheRequestType.UnknownError.
Imports FenraNor.DataTrack
Imports System.Data
Imports System.Web.UI.WebControls
Imports System.Web

Public Class ctrlHistory
    Inherits System.Web.UI.UserControl
    Protected WithEvents lstMain As System.Web.UI.WebControls.DataGrid
#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    Protected WithEvents tblSubmit As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents Table1 As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents Td1 As System.Web.UI.HtmlControls.HtmlTableCell

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Public Sub GetHistory()
        Try

            If (HttpContext.Current.Session("CurrentUser") Is Nothing) Then
                Response.Redirect("Home.aspx?CurrentPage=4&RequestType=" & TheRequestType.UnknownError)
                Exit Sub
            End If

            ' Each element is itself an object array, and indexes 1, 2, 3 and 7 become Summary,
            ' WO#, Date and Status; an item with fewer than eight elements therefore throws and is
            ' skipped by the inner Catch.
            Dim enumWorkOrders As Object() = CType(dtMain.CurrentService.WorkOrder_GetWorkOrdersFromUser(CType(HttpContext.Current.Session("CurrentUser").User_Name, String)), Object())

            ' If the service returns Nothing, the grid is never bound and nothing is listed.
            If Not (enumWorkOrders Is Nothing) Then
                Dim tblHistory As New DataTable
                tblHistory.Columns.Add(New DataColumn("Summary", GetType(String)))
                tblHistory.Columns.Add(New DataColumn("WO#", GetType(String)))
                tblHistory.Columns.Add(New DataColumn("Date", GetType(String)))
                tblHistory.Columns.Add(New DataColumn("Status", GetType(String)))

                Dim Item As Object()
                For Each Item In enumWorkOrders
                    Try
                        Dim rowTemp As DataRow = tblHistory.NewRow
                        rowTemp.Item(0) = Item(1)
                        rowTemp.Item(1) = Item(2)
                        rowTemp.Item(2) = Item(3)
                        rowTemp.Item(3) = Item(7)
                        tblHistory.Rows.Add(rowTemp)
                    Catch ex As Exception

                    End Try
                Next


                Dim myDataView As New DataView(tblHistory)
                lstMain.DataSource = myDataView
                lstMain.DataBind()

                Dim lstItem As DataGridItem
                For Each lstItem In lstMain.Items

                    Try
                        Dim btnSelect As LinkButton = lstItem.Cells(0).FindControl("btnSelect")
                        ' The third cell's rendered text is written unquoted into the script call,
                        ' and a row where btnSelect is not found throws and is skipped.
                        btnSelect.Attributes.Add("onClick", "JavaScript: itemSelect(" + lstItem.Cells(2).Text + ");")
                    Catch ex As Exception

                    End Try

                Next
            End If

        Catch ex As Exception When Not TypeOf ex Is System.Threading.ThreadAbortException
            ' The When filter lets the ThreadAbortException raised by Response.Redirect pass
            ' through, so the redirect for a missing user is not caught and repeated here.
            Response.Redirect("Home.aspx?CurrentPage=4&RequestType=" & TheRequestType.UnknownError)
        End Try

    End Sub

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This runs on every request, postbacks included, so the grid is always fetched and bound
        ' again.
        GetHistory()
    End Sub

End Class
