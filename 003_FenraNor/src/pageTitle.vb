Imports System.Web

''' <summary>
''' Shows a read-only, printable view of one work order. On load, if the session holds a user, it
''' reads the id from the "WoId" query string and fetches that order from the shared service with
''' the user's credentials. It then deserializes the result and fills the labels, HTML-encoding the
''' plain text fields and passing description and resolution through dtFunctions.DecodeString. The
''' resolution shows only as the server properties allow. Any failure is traced and replaced with a
''' message in the work order label.
''' </summary>
Public Class PageTitle
    Inherits System.Web.UI.Page

    Private designerPlaceholderDeclaration As Object
    Protected WithEvents Label3 As System.Web.UI.WebControls.Label
    Protected WithEvents Label1 As System.Web.UI.WebControls.Label
    Protected WithEvents pnlSubmit As System.Web.UI.WebControls.Panel
    Protected WithEvents tblSubmit As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents Label5 As System.Web.UI.WebControls.Label
    Protected WithEvents Label6 As System.Web.UI.WebControls.Label
    Protected WithEvents Label12 As System.Web.UI.WebControls.Label
    Protected WithEvents lblSummary As System.Web.UI.WebControls.Label
    Protected WithEvents lblDate As System.Web.UI.WebControls.Label
    Protected WithEvents lblRequester As System.Web.UI.WebControls.Label
    Protected WithEvents lblDepartment As System.Web.UI.WebControls.Label
    Protected WithEvents lblDescription As System.Web.UI.WebControls.Label
    Protected WithEvents Label4 As System.Web.UI.WebControls.Label
    Protected WithEvents lblStatus As System.Web.UI.WebControls.Label
    Protected WithEvents Label7 As System.Web.UI.WebControls.Label
    Protected WithEvents lblLocation As System.Web.UI.WebControls.Label
    Protected WithEvents pageTitleElement As System.Web.UI.HtmlControls.HtmlGenericControl

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ID = "PageTitle"
    End Sub

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' Parsed by CInt, so a non-numeric WoId throws and ends in the catch block's message.
    ''' </summary>
    Public WoID As Integer
    Public WorkOrder As DataTrack.Components.WorkOrder
    Protected WithEvents lblWorkOrder As System.Web.UI.WebControls.Label
    Protected WithEvents btnClose As System.Web.UI.WebControls.Button
    Protected WithEvents btnPrint As System.Web.UI.WebControls.Button

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Put user code to initialize the page here
        btnPrint.Attributes.Add("onClick", "JavaScript: window.print();")

        Try
            ' With no user in the session, nothing is loaded and no error text is set.
            If HttpContext.Current.Session("CurrentUser") IsNot Nothing Then

                Me.WoID = CInt(Request.QueryString("WoId"))

                ' The session value is read late-bound for User_Name and User_Password, and the
                ' service result is converted to a string before being deserialized into a
                ' WorkOrder.
                Me.WorkOrder = GetDeserializedClass(CStr(CurrentService.WorkOrder_RetrieveWebClient(HttpContext.Current.Session("CurrentUser").User_Name, HttpContext.Current.Session("CurrentUser").User_Password, Me.WoID)), GetType(DataTrack.Components.WorkOrder))


                ' A Nothing result leaves every label unset.
                If Not Me.WorkOrder Is Nothing Then
                    ' Encoding makes any markup in these fields display as literal text.
                    lblSummary.Text = HttpUtility.HtmlEncode(Me.WorkOrder.WoSummary)
                    ' Long date format follows the server's culture settings.
                    lblDate.Text = FormatDateTime(CDate(Me.WorkOrder.WoDateAssigned), DateFormat.LongDate)
                    lblRequester.Text = HttpUtility.HtmlEncode(Me.WorkOrder.WoRequester)
                    lblDepartment.Text = HttpUtility.HtmlEncode(Me.WorkOrder.WoDepartment)
                    lblLocation.Text = HttpUtility.HtmlEncode(Me.WorkOrder.WoLocation)
                    lblStatus.Text = Me.WorkOrder.WoStatus.ToString
                    lblDescription.Text = dtFunctions.DecodeString(Me.WorkOrder.WoProblemDescription)
                    lblResolution.Text = dtFunctions.DecodeString(Me.WorkOrder.WoProblemResolution)
                    ' The same heading text goes to the visible label and the page title element.
                    lblWorkOrder.Text = "Work Order #" & Me.WoID
                    pageTitleElement.InnerText = "Work Order #" & Me.WoID

                    ' When no properties are set, both resolution labels keep their default
                    ' visibility.
                    If Not CurrentServerProperties Is Nothing Then
                        ' Caption and value share one setting so they appear or hide together.
                        lblResolution.Visible = CurrentServerProperties.Settings_WebClientUserViewResolution
                        lblResolutionLabel.Visible = CurrentServerProperties.Settings_WebClientUserViewResolution
                    End If
                End If
            End If
        Catch ex As Exception
            ' The warning appears only when ASP.NET tracing is enabled. Labels filled before the
            ' failure keep their values.
            Trace.Warn("PageTitle", "Work order load failed", ex)
            lblWorkOrder.Text = "Unable to load the work order."
        End Try
    End Sub

    ''' <summary>
    ''' It has no Handles clause, so no event is wired to it here.
    ''' </summary>
    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Printing happens in the onClick script added in Page_Load, and the button's postback then
    ''' runs this empty handler.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

    End Sub


    Protected WithEvents lblResolutionLabel As System.Web.UI.WebControls.Label
    Protected WithEvents lblResolution As System.Web.UI.WebControls.Label
End Class
