' Builds printable HTML pages for a work order, a folder listing or a user record, then either
' shows them in a print window or saves them, along with XML and offline work order files, to a
' path the user picks. Each print method follows the same path: a generate builder returns the
' page as one string, the page is written to "Work Order.htm" in the startup folder, and
' GenerateMainPrintForm then writes and launches "Print Form.hta" from the shared strWorkOrder
' template. That HTA page loads "Work Order.htm" by relative name in an iframe, so both files must
' sit in the same folder and the page must be written before the window opens. The export methods
' reuse the same builders but send the text to a SaveFileDialog path instead. All markup is built
' by string concatenation, and most text that comes from the user is encoded on the way in.
Imports System.IO
Imports System.Net
Namespace DataTrack.Components
    ''' <summary>
    ''' All members are Shared, so callers use the class without an instance; the only shared state
    ''' is strWorkOrder, and no method here assigns to it.
    ''' </summary>
    Public Class PrintExport
        ''' <summary>
        ''' Template for the print window. The text between the title tags is a marker that
        ''' GenerateMainPrintForm swaps for the encoded window title. The iframe named frmPrint
        ''' loads "Work%20Order.htm", the URL-escaped form of the file name the print methods write,
        ''' and the Print button's DoPrint focuses that frame so only the report is printed, then
        ''' closes the window.
        ''' </summary>
        Public Shared strWorkOrder As String = "<!DOCTYPE HTML PUBLIC '-//W3C//DTD HTML 4.0 Transitional//EN'><html><head><title>{[[[[[]]]]}</title>" & _
                          "<meta http-equiv=""MSThemeCompatible"" content=""Yes"">" & _
                         "<HTA:Application Applicationname='Printer Work Order' Icon='print.ico' Scrollflat='yes' Border='thick' Caption='yes'" & _
                         "			Sysmenu='yes' Showintaskbar='yes' Selection='yes' Scroll='no' Contextmenu='no' Windowstate='normal'>" & _
                        "						<script language=""javascript"">" & _
                        "						function DoPrint(){" & _
                        "	self.frames[""frmPrint""].focus();" & _
                        "		self.frames[""frmPrint""].print(); " & _
                        "	window.close();" & _
                    "	}" & _
                    "		</script></head>" & _
   "<body ms_positioning=""GridLayout"" bgcolor=""buttonface""><table id=""Table1"" cellspacing=""5"" cellpadding=""0"" width=""100%"" border=""0"" height=""100%"">" & _
  "	<tr height=""100%"">" & _
  "		<td colspan=2>" & _
  "		<iframe name=""frmPrint"" src=""Work%20Order.htm"" width=""100%"" height=""100%"" application=""yes"">" & _
   "		</iframe>" & _
   "</td>" & _
   "	</tr>" & _
"	<tr>" & _
"	<td align=right>" & _
		"		<input id=""btnOK"" style=""FONT-WEIGHT: bold; FONT-SIZE: 8.25pt; WIDTH: 90px; FONT-FAMILY: Tahoma; HEIGHT: 23px"" onclick=""window.close()"" type=""button"" value=""Close"" name=""btnOK"" runat=""server"">&nbsp;" & _
		"		<input id=""btnPrint"" runat=""server"" value=""Print"" type=""button"" onclick=""DoPrint()"" style=""FONT-SIZE: 8pt; WIDTH: 90px; FONT-FAMILY: 'Microsoft Sans Serif'; HEIGHT: 23px""></input></td>" & _
	"	</tr></table></body></html>"
        ''' <summary>
        ''' Declared without a return type, so it returns Nothing and is called only for its side
        ''' effects: writing the filled-in HTA file and starting it.
        ''' </summary>
        Public Shared Function GenerateMainPrintForm(ByVal Title As String)
            ' The wait cursor covers the file write and process start; the default cursor is
            ' restored after Process.Start returns, which does not wait for the window to close.
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
            ' Replace returns a new string, so strWorkOrder keeps its marker for the next call.
            ' For example, a title of "Folder Listing for C:\R&D" reaches the page as "Folder
            ' Listing for C:\R&amp;D", so a title holding markup characters cannot break the title
            ' element.
            Dim DivisionTitle As String = strWorkOrder.Replace("{[[[[[]]]]}", WebUtility.HtmlEncode(Title))
            ' StreamWriter(path) creates the file or overwrites it, so each print replaces the
            ' previous "Print Form.hta"; the startup folder must be writable or this throws.
            Dim writer As TextWriter = New StreamWriter(Application.StartupPath & "\Print Form.hta")
            writer.Write(DivisionTitle)
            ' Close flushes the text to disk, and it has to happen before Process.Start so that
            ' the HTA host reads a complete file.
            writer.Close()
            ' Opening the .hta file goes through the shell's file association for that extension
            ' rather than through a named executable.
            Process.Start(Application.StartupPath & "\Print Form.hta")
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        End Function
        ''' <summary>
        ''' The printed content comes from WorkOrder; DraderelListBox is only passed on to
        ''' generate_WorkOrder.
        ''' </summary>
        Public Shared Function print_WorkOrder(ByVal WorkOrder As WorkOrder, ByVal DraderelListBox As FenraNor.DraderelListBox)
            ' Only the caller's wait cursor is set here; GenerateMainPrintForm sets and resets its
            ' own around the second file.
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
            ' The report must be written first because the HTA's iframe loads this exact file name
            ' from the same folder as soon as the window opens.
            Dim writer As TextWriter = New StreamWriter(Application.StartupPath & "\Work Order.htm")
            writer.Write(generate_WorkOrder(WorkOrder, DraderelListBox))
            writer.Close()
            ' The window title is built from the work order id, for example "Print Work Order
            ' #42"; GenerateMainPrintForm encodes it.
            GenerateMainPrintForm("Print Work Order #" & WorkOrder.WoId)
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        End Function
        ''' <summary>
        ''' It writes to the same "Work Order.htm" as the work order print because the HTA
        ''' template's iframe source is fixed, so a folder listing and a work order cannot be open
        ''' in print windows at the same time with different contents.
        ''' </summary>
        Public Shared Function print_DirectoryListing(ByVal ListView As Windows.Forms.ListView, ByVal Path As String)
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
            Dim writer As TextWriter = New StreamWriter(Application.StartupPath & "\Work Order.htm")
            writer.Write(generate_DirectoryListing(ListView, Path))
            writer.Close()
            ' The raw path goes into the title here; GenerateMainPrintForm does the HTML encoding.
            GenerateMainPrintForm("Folder Listing for " & Path)
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        End Function
        ''' <summary>
        ''' DirectoryListView must be a ListView or a DraderelListBox, because generate_User picks the
        ''' lower half of the page from its type.
        ''' </summary>
        Public Shared Function print_User(ByVal User As User, ByVal Filter As String, ByVal DirectoryListView As Object)
            ' Unlike the other print methods, this one does not set the wait cursor around its own
            ' file write.
            Dim writer As TextWriter = New StreamWriter(Application.StartupPath & "\Work Order.htm")
            writer.Write(generate_User(User, Filter, DirectoryListView))
            writer.Close()
            ' The user name appears both in this window title and in the page itself; each place
            ' encodes it separately.
            GenerateMainPrintForm("Print User: " & User.User_Name)
        End Function
#Region "Generate"
        ''' <summary>
        ''' Builds a complete page: a header with title, current date and time, company name and
        ''' folder, then a bordered table mirroring the ListView's columns and visible rows, then a
        ''' small table of hour and charge totals.
        ''' </summary>
        Private Shared Function generate_DirectoryListing(ByVal ListView As Windows.Forms.ListView, ByVal Path As String)
            ' This sets the wait cursor again even when print_DirectoryListing has already set it,
            ' so export_DirectoryListing also gets the busy cursor while the page is built.
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

            ' Tracks row shading; it starts False so the first row written gets the grey
            ' background.
            Dim CurrentBackColor As Boolean = False

            ' The folder path is encoded in both places it appears, while FormatDateTime(Now) with
            ' no format argument gives the general date and time, unlike the long date used by the
            ' other pages.
            Dim strHTML As String = "<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.0 Transitional//EN""><html xmlns:o xmlns:st1>" & _
                "	<head>" & _
              " <title>Folder Listing: " & WebUtility.HtmlEncode(Path) & "</title>" & _
             "<meta name='GENERATOR' content='Microsoft Visual Studio .NET 7.1'>" & _
             "<meta name='vs_targetSchema' content='http://schemas.microsoft.com/intellisense/ie5'>" & _
             "<meta content='Microsoft Visual Studio .NET 7.1' name='GENERATOR'>" & _
             "<meta content='Visual Basic .NET 7.1' name='CODE_LANGUAGE'>" & _
             "<meta content='JavaScript' name='vs_defaultClientScript'>" & _
             "<meta content='http://schemas.microsoft.com/intellisense/ie5' name='vs_targetSchema'>" & _
             "<META HTTP-EQUIV='MSThemeCompatible' CONTENT='Yes'>" & _
            "		</head>" & _
	            " <body style=""FONT-SIZE: 8pt; FONT-FAMILY: Tahoma"">" & _
                    "<TABLE id='Table1' height='100%' cellSpacing='1' cellPadding='1' width='100%' border='0'>" & _
	                "<TR>" & _
		            "<TD vAlign='top'>" & _
				    "<TABLE id='Table2' cellSpacing='3' cellPadding='3' width='100%' border='0'>" & _
		                "<TR>" & _
			            "<TD width='50%' colSpan='4'>" & _
				        "<P><FONT face='Tahoma' size='4'><STRONG>" & _
						"<TABLE id='Table3' cellSpacing='1' cellPadding='1' width='100%' border='0'>" & _
							"<TR>" & _
								"<TD>" & _
									"<P><FONT face='Tahoma' size='4'><STRONG>Folder Listing</STRONG></FONT></P>" & _
								"</TD>" & _
								"<TD align='right'>" & FormatDateTime(Now) & "</TD>" & _
							"</TR>" & _
							"<TR>" & _
								"<TD>" & WebUtility.HtmlEncode(DataTrack.Settings.ModSettings.ClientProperties.Client_CompanyName) & "</TD>" & _
								"<TD></TD>" & _
							"</TR>" & _
						"</TABLE>" & _
					"</STRONG></FONT>" & _
				"</P>" & _
			"</TD>" & _
		"</TR>" & _
		"<TR>" & _
			"<TD style='HEIGHT: 1px' colSpan='4'>" & _
					"<HR style='BACKGROUND-COLOR: green' width='100%' noShade SIZE='3'>" & _
				"</TD>" & _
		"</TR>" & _
		"<TR>" & _
			"<TD style='HEIGHT: 1px' colSpan='4'>" & _
					"<p><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma""><b>Folder:</b> " & WebUtility.HtmlEncode(Path) & "</FONT>" & _
				"</TD>" & _
		"</TR>         </TABLE>"
            'End of main described above

            Dim ListingHTML As String = "<TABLE id=""Table2"" style=""HEIGHT: 48px"" borderColor=""lightgrey"" cellSpacing=""0"" borderColorDark=""lightgrey""	cellPadding=""0"" width=""100%"" borderColorLight=""lightgrey"" border=""1"">"
            ' The header row holds one cell per column in the ListView.Columns collection order,
            ' with each header's text written as it stands.
            ListingHTML += "<TR style=""HEIGHT: 20px"">"
            Dim ColumnHeader As Windows.Forms.ColumnHeader
            Dim ListItem As Windows.Forms.ListViewItem
            For Each ColumnHeader In ListView.Columns
                ListingHTML &= "<TD height=""22""><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma""><STRONG>" & ColumnHeader.Text & "</STRONG></FONT></TD>"
            Next
            ListingHTML &= "</TR>"
            Dim totalHours As Double = 0
            Dim totalCharge As Double = 0
            Dim text As Windows.Forms.ListViewItem.ListViewSubItem
            ' Only rows whose ImageIndex is not 0 are printed. A row with no image has ImageIndex
            ' -1 and is kept, so only rows that show the first image in the list are dropped.
            For Each ListItem In ListView.Items
                If ListItem.ImageIndex <> 0 Then

                    ' Shading alternates over printed rows only, so skipped rows do not break the
                    ' pattern: printed rows 1 and 3 get the #edeeef background and row 2 stays
                    ' plain.
                    If CurrentBackColor = True Then
                        ListingHTML &= "<TR style=""HEIGHT: 20px"">"
                    Else
                        ListingHTML &= "<TR style=""HEIGHT: 20px"" bgColor=""#edeeef"">"
                    End If
                    ' Flips the flag: False becomes True and True becomes False.
                    CurrentBackColor = (CurrentBackColor = False)

                    ' SubItems(0) holds the item's own text, so the first cell is the main column
                    ' and the rest follow in sub-item order.
                    For Each text In ListItem.SubItems
                        ' A blank or whitespace-only value is shown as a centred "---" so that
                        ' empty cells still keep their borders in the printed grid.
                        If text.Text.Trim.Length > 0 Then
                            ' Non-blank values go through dtFunctions.FormatDataBaseText rather
                            ' than WebUtility.HtmlEncode, the same as in the user job history
                            ' table.
                            ListingHTML &= "<TD><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & dtFunctions.FormatDataBaseText(text.Text) & "</FONT></TD>"
                        Else
                            ListingHTML &= "<TD align=center><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">---</FONT></TD>"
                        End If
                    Next

                    ' Once this runs, any runtime error for the rest of the method resumes at the
                    ' next statement. A missing sub-item or text that CDbl cannot parse therefore
                    ' leaves that total unchanged for that row instead of stopping the page.
                    On Error Resume Next
                    ' The hours come from the eighth column (index 7) and the charge from the
                    ' eleventh (index 10). For example, rows showing "1.5" and "2" hours give a
                    ' total of 3.5, printed as "3.5 Hr(s)". CDbl parses with the current culture.
                    totalHours += CDbl(ListItem.SubItems(7).Text)
                    totalCharge += CDbl(ListItem.SubItems(10).Text)

                    ' Closes the row only for printed rows, which keeps each TR paired with its
                    ' own cells.
                    ListingHTML += "</TR>"
                End If
            Next
            ListingHTML += "</TABLE>"
            ' The totals sit in a right-hand cell 239 pixels wide. CStr prints the hour sum as a
            ' plain number, and Format with "currency" applies the current culture's money format,
            ' for example 125.5 shown as "$125.50" under an en-US culture.
            ListingHTML &= "<table border=""0"" width=""100%"" id=""table12"">" & _
                        "<tr>" & _
                        "<td>&nbsp;</td>" & _
                        "<td width=""239"">&nbsp;</td>" & _
                    "</tr>" & _
                    "<tr>" & _
                        "<td>&nbsp;</td>" & _
                        "<td width=""239"">" & _
            "<font face=""Tahoma"" size=""4"">" & _
            "<table border=""0"" width=""100%"" id=""table13"" cellpadding=""2"">" & _
                            "<tr>" & _
                                "<td><strong><span style=""font-size: 8.25pt"">" & _
                                "Total Hours:</span></strong></td>" & _
                                "<td>" & _
                                "<font style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"" face=""Tahoma"" size=""4"">" & CStr(totalHours) & " Hr(s)</font></td>" & _
                            "</tr>" & _
                            "<tr>" & _
                                "<td><strong><span style=""font-size: 8.25pt"">" & _
                                "Total Charge:</span></strong></td>" & _
                                "<td>" & _
                                "<font style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"" face=""Tahoma"" size=""4"">" & Format(totalCharge, "currency") & "</font></td>" & _
                            "</tr>" & _
                        "</table>" & _
                            "</font>" & _
                        "</td>" & _
                    "</tr>" & _
		"</table>"

            ' Restores the cursor before returning; print_DirectoryListing resets it again after
            ' the HTA is launched.
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default

            ' The header block and the listing are joined in that order to form the whole page
            ' text.
            Return strHTML & ListingHTML
        End Function
        ''' <summary>
        ''' Returns the full work order page: a header with id, long date and company, a two-column
        ''' grid of the work order's fields, the job description and resolution, the charge total,
        ''' and then the itemized task list from generate_ItemizedTaskList.
        ''' </summary>
        Private Shared Function generate_WorkOrder(ByVal WorkOrder As WorkOrder, ByVal DraderelListBox As FenraNor.DraderelListBox)
            ' Free-text fields such as summary, path, requester, department and location are
            ' HTML-encoded, while the multi-line description and resolution go through
            ' dtFunctions.EncodeToHTML. Status and priority use their ToString text. The dates,
            ' hours and technician string are concatenated as returned.
            Return "<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.0 Transitional//EN""><html xmlns:o xmlns:st1>" & _
                "	<head>" & _
                "		<title>Work Order Print Out</title>" & _
                "		<meta content=""Microsoft Visual Studio .NET 7.1"" name=""GENERATOR"">" & _
                "		<meta content=""http://schemas.microsoft.com/intellisense/ie5"" name=""vs_targetSchema"">" & _
                "		<meta content=""Microsoft Visual Studio .NET 7.1"" name=""GENERATOR"">" & _
                "		<meta content=""Visual Basic .NET 7.1"" name=""CODE_LANGUAGE"">" & _
                "		<meta content=""JavaScript"" name=""vs_defaultClientScript"">" & _
                "		<meta content=""http://schemas.microsoft.com/intellisense/ie5"" name=""vs_targetSchema"">" & _
                "		<META http-equiv=""MSThemeCompatible"" content=""Yes"">" & _
                "	</head>" & _
                "	<body>" & _
                "		<TABLE id=""Table1"" height=""100%"" cellSpacing=""1"" cellPadding=""1"" width=""100%"" border=""0"">" & _
                "			<TR>" & _
                "				<TD vAlign=""top"">" & _
                "					<TABLE id=""Table2"" cellSpacing=""3"" cellPadding=""3"" width=""100%"" border=""0"">" & _
                "						<TR>" & _
                "							<TD width=""50%"">" & _
                "								<P><FONT size=""4""><STRONG>" & _
                "											<TABLE id=""Table3"" cellSpacing=""1"" cellPadding=""1"" width=""100%"" border=""0"">" & _
                "												<TR>" & _
                "													<TD>" & _
                "														<P><FONT face=""Tahoma"" size=""4""><STRONG>Work Order " & WorkOrder.WoId & "</STRONG></FONT></P>" & _
                "													</TD>" & _
                "													<TD align=""right""><FONT face=""Tahoma"">" & FormatDateTime(Now, DateFormat.LongDate) & "</FONT></TD>" & _
                "												</TR>" & _
                "												<TR>" & _
                "													<TD><FONT face=""Tahoma"">" & WebUtility.HtmlEncode(DataTrack.Settings.ModSettings.ClientProperties.Client_CompanyName) & "</FONT></TD>" & _
                "													<TD><FONT face=""Tahoma""></FONT></TD>" & _
                "												</TR>" & _
                "											</TABLE>" & _
                "										</STRONG></FONT>" & _
                "								</P>" & _
                "							</TD>" & _
                "						</TR>" & _
                "						<TR>" & _
                "							<TD style=""HEIGHT: 1px""><FONT face=""Tahoma"">" & _
                "									<HR style=""BACKGROUND-COLOR: green"" width=""100%"" noShade SIZE=""3"">" & _
                "								</FONT>" & _
                "							</TD>" & _
                "						</TR>" & _
                "					</TABLE>" & _
                "					<table id=""table14"" height=""100%"" cellSpacing=""1"" cellPadding=""1"" width=""100%"" border=""0"">" & _
                "						<tr>" & _
                "							<td vAlign=""top"">" & _
                "					<TABLE id=""table15"" cellSpacing=""3"" cellPadding=""3"" width=""100%"" border=""0"">" & _
                "						<TR>" & _
                "							<TD style=""WIDTH: 124px"" width=""124""><STRONG>" & _
                "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Summary:</FONT></STRONG></TD>" & _
                "							<TD width=""50%"" colSpan=""3"">" & _
                "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & WebUtility.HtmlEncode(WorkOrder.WoSummary) & "</FONT></TD>" & _
                "						</TR>" & _
                "						<TR>" & _
                "							<TD style=""WIDTH: 124px"" width=""124""><STRONG>" & _
                "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Folder:</FONT></STRONG></TD>" & _
                "							<TD width=""50%"" colSpan=""3"">" & _
                "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & WebUtility.HtmlEncode(WorkOrder.WoPath) & "</FONT></TD>" & _
                "						</TR>" & _
                "						<TR>" & _
                "							<TD style=""WIDTH: 124px"" width=""124"">&nbsp;</TD>" & _
                "							<TD width=""50%"">&nbsp;</TD>" & _
                "							<TD style=""WIDTH: 115px"">&nbsp;</TD>" & _
                "							<TD>&nbsp;</TD>" & _
                "						</TR>" & _
                "						<TR>" & _
                "							<TD style=""WIDTH: 124px"" width=""124""><STRONG>" & _
                "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Technician(s):</FONT></STRONG></TD>" & _
                "							<TD width=""50%"">" & _
                "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & WorkOrder.GenerateTechnicianString(True) & "</FONT></TD>" & _
                "							<TD style=""WIDTH: 115px""><STRONG>" & _
                "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Status:</FONT></STRONG></TD>" & _
                "							<TD><FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & WorkOrder.WoStatus.ToString & "</FONT></TD>" & _
                "						</TR>" & _
                "						<TR>" & _
                "							<TD style=""WIDTH: 124px; HEIGHT: 21px""><STRONG>" & _
                "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Requester:</FONT></STRONG></TD>" & _
                "							<TD style=""HEIGHT: 21px""><FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & WebUtility.HtmlEncode(WorkOrder.WoRequester) & "</FONT></TD>" & _
                "							<TD style=""WIDTH: 115px; HEIGHT: 21px""><STRONG>" & _
                "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Priority:</FONT></STRONG></TD>" & _
                "							<TD style=""HEIGHT: 21px"">" & _
                "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & WorkOrder.WoPriority.ToString & "</FONT></TD>" & _
                "						</TR>" & _
                "						<TR>" & _
                "							<TD style=""WIDTH: 124px""><STRONG>" & _
                "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Department:</FONT></STRONG></TD>" & _
                "							<TD><FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & WebUtility.HtmlEncode(WorkOrder.WoDepartment) & "</FONT></TD>" & _
                "							<TD style=""WIDTH: 115px""><STRONG>" & _
                "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Date Assigned:</FONT></STRONG></TD>" & _
                "							<TD><FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & WorkOrder.WoDateAssigned & "</FONT></TD>" & _
                "						</TR>" & _
                "						<TR>" & _
                "							<TD style=""WIDTH: 124px""><STRONG>" & _
                "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Location:</FONT></STRONG></TD>" & _
                "							<TD><FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & WebUtility.HtmlEncode(WorkOrder.WoLocation) & "</FONT></TD>" & _
                "							<TD style=""WIDTH: 115px""><STRONG>" & _
                "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Date Completed:</FONT></STRONG></TD>" & _
                "							<TD><FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & WorkOrder.WoDateCompleted & "</FONT></TD>" & _
                "						</TR>" & _
                "						<TR>" & _
                "							<TD style=""WIDTH: 124px""><STRONG>" & _
                "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Hours:</FONT></STRONG></TD>" & _
                "							<TD><FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & WorkOrder.WoHours & "</FONT></TD>" & _
                "							<TD style=""WIDTH: 115px"">&nbsp;</TD>" & _
                "							<TD>&nbsp;</TD>" & _
                "						</TR>" & _
                "						<TR>" & _
                "							<TD style=""WIDTH: 124px"">&nbsp;</TD>" & _
                "							<TD>&nbsp;</TD>" & _
                "							<TD style=""WIDTH: 115px"">&nbsp;</TD>" & _
                "							<TD>&nbsp;</TD>" & _
                "						</TR>" & _
                "						<TR>" & _
                "							<TD style=""WIDTH: 124px"" valign=""top""><STRONG>" & _
                "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Job Description:</FONT></STRONG></TD>" & _
                "							<TD vAlign=""top"" colSpan=""3"">" & _
                "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & dtFunctions.EncodeToHTML(WorkOrder.WoProblemDescription) & "</FONT>" & _
                "							</TD>" & _
                "						</TR>" & _
                "						<TR>" & _
                "							<TD style=""WIDTH: 124px"">&nbsp;</TD>" & _
                "							<TD>&nbsp;</TD>" & _
                "							<TD style=""WIDTH: 115px"">&nbsp;</TD>" & _
                "							<TD>&nbsp;</TD>" & _
                "						</TR>" & _
                "						<TR>" & _
                "							<TD style=""WIDTH: 124px"" valign=""top""><STRONG>" & _
                "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Job Resolution:</FONT></STRONG></TD>" & _
                "							<TD vAlign=""top"" colSpan=""3"">" & _
                "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & dtFunctions.EncodeToHTML(WorkOrder.WoProblemResolution) & "</FONT>" & _
                "							</TD>" & _
                "						</TR>" & _
                "						<TR>" & _
                "							<TD colSpan=""4"">" & _
                "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">&nbsp;</FONT></TD>" & _
                "						</TR>" & _
                "						<TR>" & _
                "							<TD style=""WIDTH: 124px""><STRONG>" & _
                "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Charge Total:</FONT></STRONG></TD>" & _
                "							<TD>&nbsp;</TD>" & _
                "							<TD style=""WIDTH: 115px"">&nbsp;</TD>" & _
                "							<TD><EM><STRONG>" & _
                "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & Format(WorkOrder.WoCharge, "currency") & "</FONT></STRONG></EM></TD>" & _
                "						</TR>" & _
                "						<TR>" & _
                "							<TD style=""WIDTH: 124px"">&nbsp;</TD>" & _
                "							<TD>&nbsp;</TD>" & _
                "							<TD style=""WIDTH: 115px"">&nbsp;</TD>" & _
                "							<TD>&nbsp;</TD>" & _
                "						</TR>" & _
                "					</TABLE>							" & _
                            generate_ItemizedTaskList(WorkOrder) & _
                "						</td>" & _
                "						</tr>" & _
                "					</table>" & _
                "				</TD>" & _
                "			</TR>" & _
                "		</TABLE>" & _
                "	</body></html>"
        End Function
        ''' <summary>
        ''' Assembles a user page from a fixed shell with two marker tags. The general information
        ''' table always fills the first marker, and the lower section depends on the runtime type
        ''' of DirectoryListView, as the comment below the shell describes.
        ''' </summary>
        Private Shared Function generate_User(ByVal User As User, ByVal Filter As String, ByVal DirectoryListView As Object)
            ' The shell holds the user name, long date and company name, each encoded, above a
            ' green rule, then the two markers separated by a second rule.
            Dim returnString As String = "<html><head><meta http-equiv=""Content-Language"" content=""en-us"">" & _
"<meta http-equiv=""Content-Type"" content=""text/html; charset=windows-1252"">" & _
"<title>User: " & WebUtility.HtmlEncode(User.User_Name) & "</title></head><body>" & _
"<table id=""table4"" height=""100%"" cellspacing=""1"" cellpadding=""1"" width=""100%"" border=""0"">" & _
	"	<tr>" & _
		"		<td valign=""top"">" & _
		"		<table id=""table5"" cellspacing=""3"" cellpadding=""3"" width=""100%"" border=""0"">" & _
			"			<tr>" & _
				"				<td width=""50%""><font face=""Tahoma"" size=""4"">" & _
				"				<table id=""table6"" cellspacing=""1"" cellpadding=""1"" width=""100%"" border=""0"">" & _
					"					<tr>" & _
						"						<td><b><font size=""4"">" & WebUtility.HtmlEncode(User.User_Name) & "</font></b></td>" & _
						"						<td align=""right"">" & FormatDateTime(Now, DateFormat.LongDate) & "</td>" & _
					"					</tr>" & _
					"					<tr>" & _
						"						<td colspan=""2"">" & WebUtility.HtmlEncode(DataTrack.Settings.ModSettings.ClientProperties.Client_CompanyName) & "</td>" & _
					"					</tr>" & _
					"					<tr>" & _
						"						<td style=""height: 1px"" colspan=""4"">" & _
						"						<hr style=""background-color: green"" width=""100%"" noshade size=""3"">" & _
						"						</td>" & _
					"					</tr>" & _
				"				</table>" & _
				"				</font></td>" & _
			"			</tr>" & _
		"		</table>" & _
		"		<GeneralInfoGoesHere>" & _
		"		<hr style=""background-color: green"" width=""98%"" noshade size=""3"">" & _
		"		<OtherInfoGoesHere></td>" & _
	"	</tr></table></body></html>"
            ' The runtime type of DirectoryListView picks the lower section. A ListView gives the
            ' job history table with the filter text, and a DraderelListBox gives the notes. Both
            ' branches replace the two marker tags, which are not real HTML and must not be left
            ' in the output.
            If TypeOf DirectoryListView Is Windows.Forms.ListView Then
                Return returnString.Replace("<GeneralInfoGoesHere>", generate_UserGeneralInformationTable(User)).Replace("<OtherInfoGoesHere>", generate_UserJobHistoryTable(DirectoryListView, Filter))
            ElseIf TypeOf DirectoryListView Is FenraNor.DraderelListBox Then
                Return returnString.Replace("<GeneralInfoGoesHere>", generate_UserGeneralInformationTable(User)).Replace("<OtherInfoGoesHere>", generate_UserNotes(DirectoryListView))
            End If

        End Function
        ''' <summary>
        ''' Lays out the user's fields in a four-column grid. Single-line values are HTML-encoded,
        ''' while User_Comments goes through dtFunctions.EncodeToHTML in a cell spanning ten rows
        ''' and three columns, so long comments have room to run downward.
        ''' </summary>
        Private Shared Function generate_UserGeneralInformationTable(ByVal User As User)
            Return "<table border=""0"" width=""100%"" id=""table9"" cellspacing=""3"" cellpadding=""3"">" & _
			"			<tr>" & _
				"				<td style=""width: 124px"" width=""124""><strong>" & _
				"				<font face=""Tahoma"" style=""font-size: 8pt"">Username:</font></strong></td>" & _
				"				<td width=""50%"" colSpan=""3"">" & _
				"				<font face=""Tahoma"" style=""font-size: 8pt"">" & WebUtility.HtmlEncode(User.User_Name) & "</font></td>" & _
			"			</tr>" & _
			"			<tr>" & _
				"				<td style=""width: 124px"" width=""124""><strong>" & _
				"				<font face=""Tahoma"" style=""font-size: 8pt"">First Name:</font></strong></td>" & _
				"				<td width=""50%""><font face=""Tahoma"" style=""font-size: 8pt"">" & WebUtility.HtmlEncode(User.User_FirstName) & "</font></td>" & _
				"				<td style=""width: 115px""><strong>" & _
				"				<font face=""Tahoma"" style=""font-size: 8pt"">Last Name:</font></strong></td>" & _
				"				<td><font face=""Tahoma"" style=""font-size: 8pt"">" & WebUtility.HtmlEncode(User.User_LastName) & "</font></td>" & _
			"			</tr>" & _
			"			<tr>" & _
				"				<td style=""width: 124px; height: 21px""><strong>" & _
				"				<font face=""Tahoma"" style=""font-size: 8pt"">Phone #:</font></strong></td>" & _
				"				<td style=""height: 21px"">" & _
				"				<font face=""Tahoma"" style=""font-size: 8pt"">" & WebUtility.HtmlEncode(User.User_PhoneNumber) & "</font></td>" & _
				"				<td style=""width: 115px; height: 21px""><strong>" & _
				"				<font face=""Tahoma"" style=""font-size: 8pt"">Email:</font></strong></td>" & _
				"				<td style=""height: 21px"">" & _
				"				<font face=""Tahoma"" style=""font-size: 8pt"">" & WebUtility.HtmlEncode(User.User_Email) & "</font></td>" & _
			"			</tr>" & _
			"			<tr>" & _
				"				<td style=""width: 124px""><strong>" & _
				"				<font face=""Tahoma"" style=""font-size: 8pt"">Department:</font></strong></td>" & _
				"				<td><font face=""Tahoma"" style=""font-size: 8pt"">" & WebUtility.HtmlEncode(User.User_Department) & "</font></td>" & _
				"				<td style=""width: 115px""><strong>" & _
				"				<font face=""Tahoma"" style=""font-size: 8pt"">Location:</font></strong></td>" & _
				"				<td><font face=""Tahoma"" style=""font-size: 8pt"">" & WebUtility.HtmlEncode(User.User_Location) & "</font></td>" & _
			"			</tr>" & _
			"			<tr>" & _
				"				<td style=""width: 124px"" vAlign=""top"">" & _
				"				<font face=""Tahoma"" style=""font-size: 8pt; font-weight:700"">" & _
				"				Comments:</td>" & _
				"				<td vAlign=""top"" colSpan=""3"" rowSpan=""10"">" & _
				"				<font face=""Tahoma"" style=""font-size: 8pt"">" & dtFunctions.EncodeToHTML(User.User_Comments) & "</font></td>" & _
			"			</tr>" & _
					"					</table>"
        End Function
        ''' <summary>
        ''' Returns a table whose first row shows the filter text and whose second row holds a
        ''' listing built from the ListView by the same rules as generate_DirectoryListing: rows
        ''' with ImageIndex 0 are skipped, shading alternates, blank cells show "---", and hours and
        ''' charge are summed from sub-items 7 and 10.
        ''' </summary>
        Private Shared Function generate_UserJobHistoryTable(ByVal DirectoryListView As Windows.Forms.ListView, ByVal Filter As String)
            ' The filter string is encoded and shown above the grid so the printout records which
            ' subset of jobs it lists. The TD opened at the end is closed in the Return line.
            Dim ListingHTML As String = "<table border=""0"" width=""100%"" id=""table8"" cellspacing=""3"" cellpadding=""3"">" & _
                    "<tr>" & _
                                "<td width=100%><font style=""font-size: 8.25pt; FONT-FAMILY: Tahoma"">" & WebUtility.HtmlEncode(Filter) & "</font></td>" & _
                            "</tr>" & _
            "<tr>" & _
            "<td>"

            ' The table id "Table2" matches the one used in generate_DirectoryListing; the two
            ' never appear in the same page.
            ListingHTML += "<TABLE id=""Table2"" style=""HEIGHT: 48px"" borderColor=""lightgrey"" cellSpacing=""0"" borderColorDark=""lightgrey""	cellPadding=""0"" width=""100%"" borderColorLight=""lightgrey"" border=""1"">"
            ListingHTML += "<TR style=""HEIGHT: 20px"">"
            Dim ColumnHeader As Windows.Forms.ColumnHeader
            Dim ListItem As Windows.Forms.ListViewItem
            For Each ColumnHeader In DirectoryListView.Columns
                ListingHTML &= "<TD height=""22""><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma""><STRONG>" & ColumnHeader.Text & "</STRONG></FONT></TD>"
            Next
            ListingHTML &= "</TR>"
            ' Starts False so the first printed row is shaded grey, matching the folder listing.
            Dim CurrentBackColor As Boolean = False
            Dim totalHours As Double = 0
            Dim totalCharge As Double = 0
            Dim text As Windows.Forms.ListViewItem.ListViewSubItem
            For Each ListItem In DirectoryListView.Items
                ' As in the folder listing, a row is left out only when it shows the image at
                ' index 0.
                If ListItem.ImageIndex <> 0 Then

                    If CurrentBackColor = True Then
                        ListingHTML &= "<TR style=""HEIGHT: 20px"">"
                    Else
                        ListingHTML &= "<TR style=""HEIGHT: 20px"" bgColor=""#edeeef"">"
                    End If
                    CurrentBackColor = (CurrentBackColor = False)

                    For Each text In ListItem.SubItems
                        If text.Text.Trim.Length > 0 Then
                            ListingHTML &= "<TD><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & dtFunctions.FormatDataBaseText(text.Text) & "</FONT></TD>"
                        Else
                            ListingHTML &= "<TD align=center><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">---</FONT></TD>"
                        End If
                    Next

                    ' From here on, a row whose hours or charge cell is missing or not numeric
                    ' adds nothing to the totals, and the loop goes on with the next row.
                    On Error Resume Next
                    ' For example, charges of "40" and "25.50" in the eleventh column give a total
                    ' of 65.5, printed in currency format.
                    totalHours += CDbl(ListItem.SubItems(7).Text)
                    totalCharge += CDbl(ListItem.SubItems(10).Text)

                    ListingHTML += "</TR>"
                End If
            Next
            ListingHTML += "</TABLE>"

            ListingHTML &= "<table border=""0"" width=""100%"" id=""table12"">" & _
                        "<tr>" & _
                        "<td>&nbsp;</td>" & _
                        "<td width=""239"">&nbsp;</td>" & _
                    "</tr>" & _
                    "<tr>" & _
                        "<td>&nbsp;</td>" & _
                        "<td width=""239"">" & _
            "<font face=""Tahoma"" size=""4"">" & _
            "<table border=""0"" width=""100%"" id=""table13"" cellpadding=""2"">" & _
                            "<tr>" & _
                                "<td><strong><span style=""font-size: 8.25pt"">" & _
                                "Total Hours:</span></strong></td>" & _
                                "<td>" & _
                                "<font style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"" face=""Tahoma"" size=""4"">" & CStr(totalHours) & " Hr(s)</font></td>" & _
                            "</tr>" & _
                            "<tr>" & _
                                "<td><strong><span style=""font-size: 8.25pt"">" & _
                                "Total Charge:</span></strong></td>" & _
                                "<td>" & _
                                "<font style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"" face=""Tahoma"" size=""4"">" & Format(totalCharge, "currency") & "</font></td>" & _
                            "</tr>" & _
                        "</table>" & _
                            "</font>" & _
                        "</td>" & _
                    "</tr>" & _
		"</table>"

            ' Closes the cell, row and table opened in the first string, so the fragment is
            ' balanced when it replaces the marker in generate_User.
            Return ListingHTML & "</td></tr></table>"
        End Function
        ''' <summary>
        ''' Builds one block per note from the DraderelListBox items, each followed by a grey rule.
        ''' </summary>
        Private Shared Function generate_UserNotes(ByVal DirectoryListView As FenraNor.DraderelListBox)
            ' The notes are collected in a single cell of a full-width table, and the closing tags
            ' are added in the Return line.
            Dim TempString As String = "<Table width=100%><tr><td>"
            ' The control is read through its ListBox items, and each item is read as a string in
            ' the form title|author|comment.
            For Each ListItem As String In CType(DirectoryListView, ListBox).Items
                Dim array As String()
                Try
                    ' For example, "Call back|tech1|Left a message" splits into a title, an author
                    ' and the comment text; any parts after the third are ignored.
                    array = ListItem.Split("|")
                    ' An item with fewer than two "|" separators makes one of these indexes throw,
                    ' and the empty Catch below drops just that note.
                    Dim title As String = array(0)
                    Dim by As String = array(1)
                    Dim comment As String = array(2)
                    Dim Comment_String As String = "<table border=""0"" width=""100%"" id=""table13"" bordercolor=""#D3D3D3"" bordercolorlight=""#C0C0C0"" bordercolordark=""#C0C0C0"">" & _
			"			<tr>" & _
				"				<td height=""20""><font face=""Tahoma"">" & _
				"				<span style=""font-size: 8.25pt; font-weight: 700"">" & WebUtility.HtmlEncode(title) & _
				"				</span><span style=""font-size: 8.25pt"">(" & WebUtility.HtmlEncode(by) & ")</span></font></td>" & _
			"			</tr>" & _
			"			<tr>" & _
				"				<td><font face=""Tahoma"" style=""font-size: 8.25pt"">" & dtFunctions.EncodeToHTML(comment) & "</font></td>" & _
			"			</tr>" & _
		"		</table>" & _
		"		<hr style=""background-color: green"" width=""98%"" noshade color=""#D3D3D3"">"
                    ' The note's title is shown bold with the author in brackets, then the comment
                    ' through EncodeToHTML, then a thin grey rule.
                    TempString &= Comment_String
                Catch ex As Exception

                End Try
            Next
            ' With no items or only malformed ones, the result is just the empty wrapper table.
            Return TempString & "</td></tr></table>"
        End Function
        ''' <summary>
        ''' Builds one small table per work order item, each holding a rule, a bold task name with
        ''' its time span and date, and a "Performed By" line with the optional details.
        ''' </summary>
        Private Shared Function generate_ItemizedTaskList(ByVal WorkOrder As WorkOrder)
            ' The outer Try turns any failure outside a single item, such as enumerating WoItems,
            ' into an empty string, so the work order page still renders without a task list.
            Try
                Dim returnString As String
                Dim WoItem As WorkOrderItem
                ' Items are written in the order WoItems enumerates them.
                For Each WoItem In WorkOrder.WoItems
                    Try
                        Dim theDate As String
                        Dim theTask As String
                        Dim theTechnician As String
                        Dim theDetails As String
                        Dim time1 As String
                        Dim time2 As String

                        ' Empty start or finish times print as "None". For example, a start of
                        ' "9:00" and an empty finish give "Start Time: (9:00)  Finish: (None) for
                        ' " followed by the long date.
                        If WoItem.Item_Time1 = "" Then time1 = "None" Else time1 = WoItem.Item_Time1
                        If WoItem.Item_Time2 = "" Then time2 = "None" Else time2 = WoItem.Item_Time2
                        ' An empty technician prints as "None" so that "Performed By:" never
                        ' stands alone.
                        If WoItem.Item_Technician = "" Then theTechnician = "None" Else theTechnician = WoItem.Item_Technician
                        ' Details get a " - " prefix only when present, so an item without details
                        ' ends right after the technician name.
                        If WoItem.Item_Details = "" Then theDetails = "" Else theDetails = " - " & WoItem.Item_Details

                        ' FormatDateTime with LongDate formats Item_Date in the current culture's
                        ' long date pattern.
                        theDate = "Start Time: (" & time1 & ") " & " Finish: (" & time2 & ") for " & FormatDateTime(WoItem.Item_Date, DateFormat.LongDate)

                        Dim TempString As String
                        ' The task name and the assembled date text are HTML-encoded, and the
                        ' technician is encoded separately from the details, which go through
                        ' EncodeToHTML.
                        TempString = "<table id=""table16"" borderColor=""#d3d3d3"" borderColorDark=""#C0C0C0"" width=""100%"" borderColorLight=""#C0C0C0"" border=""0"">" & _
								"								<tr>" & _
									"									<td height=""20"">" & _
									"									<hr style=""BACKGROUND-COLOR: green"" width=""98%"" color=""#d3d3d3"" noShade>" & _
									"									</td>" & _
								"								</tr>" & _
								"								<tr>" & _
									"									<td height=""20"">" & _
									"									<font face=""Tahoma"" style=""font-size: 8.25pt"">" & _
									"									<span style=""font-weight: 700"">" & WebUtility.HtmlEncode(WoItem.Item_Task) & " - </span>" & WebUtility.HtmlEncode(theDate) & "</font></td>" & _
								"								</tr>" & _
								"								<tr>" & _
									"									<td>" & _
									"									<font face=""Tahoma"" style=""font-size: 8.25pt"">" & _
									"									Performed By: " & WebUtility.HtmlEncode(theTechnician) & dtFunctions.EncodeToHTML(theDetails) & "</font></td>" & _
								"								</tr>" & _
							"							</table>"
                        ' returnString starts as Nothing, and in Visual Basic concatenating onto
                        ' Nothing yields the other string, so the first item needs no special
                        ' case.
                        returnString += TempString
                    Catch ex As Exception

                    End Try

                Next
                ' With no items, this returns Nothing, which the & concatenation in
                ' generate_WorkOrder treats as an empty string.
                Return returnString
            Catch ex As Exception
                ' Any exception outside the per-item Try drops the whole task list rather than
                ' failing the page.
                Return ""
            End Try
        End Function
#End Region

#Region "Export"
        ''' <summary>
        ''' Saves the same page that print_DirectoryListing shows, but to a file the user chooses.
        ''' Cancelling writes nothing and shows no message, and the cursor is restored on both
        ''' paths.
        ''' </summary>
        Public Shared Function export_DirectoryListing(ByVal ListView As Windows.Forms.ListView, ByVal Path As String)
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

            Dim sfd As New Windows.Forms.SaveFileDialog
            ' The filter is a description and a pattern separated by "|"; the dialog appends
            ' ".html" when the user types a name without an extension.
            sfd.Filter = "HTML Files|*.html"
            sfd.Title = "Export Folder Listing"

            Dim SaveFileDialogResult As DialogResult = sfd.ShowDialog()

            ' Only OK writes a file; Cancel or closing the dialog skips straight to restoring the
            ' cursor.
            If SaveFileDialogResult = Windows.Forms.DialogResult.OK Then
                ' An existing file at the chosen path is overwritten; SaveFileDialog asks the user
                ' to confirm overwriting by default.
                Dim writer As TextWriter = New StreamWriter(sfd.FileName)
                writer.Write(generate_DirectoryListing(ListView, Path))
                writer.Close()
                ' The caption comes from Application.ProductName, so it follows the assembly's
                ' product name.
                Windows.Forms.MessageBox.Show("Export occurred successfully!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        End Function
        ''' <summary>
        ''' Returns True only when the file was written. Cancelling the dialog and any exception,
        ''' whether in building the page or writing the file, both return False, so callers cannot
        ''' tell those cases apart.
        ''' </summary>
        Public Shared Function export_WorkOrderHTML(ByVal WorkOrder As WorkOrder, ByVal DraderelListBox As FenraNor.DraderelListBox) As Boolean
            Try
                Dim sfd As New Windows.Forms.SaveFileDialog
                sfd.Filter = "HTML Files|*.html"
                sfd.Title = "Export Work Order #" & WorkOrder.WoId
                ' The suggested name is "Work Order #" plus the id, for example "Work Order #42",
                ' and the dialog adds ".html".
                sfd.FileName = "Work Order #" & WorkOrder.WoId

                Dim SaveFileDialogResult As DialogResult = sfd.ShowDialog()

                If SaveFileDialogResult = Windows.Forms.DialogResult.OK Then
                    Dim writer As TextWriter = New StreamWriter(sfd.FileName)
                    ' The page text is the same as print_WorkOrder's preview, so printed and
                    ' exported work orders match.
                    writer.Write(generate_WorkOrder(WorkOrder, DraderelListBox))
                    writer.Close()
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Writes the work order's serialized XML to a chosen .xml file and returns True on
        ''' success, or False on cancel or on any exception.
        ''' </summary>
        Public Shared Function export_WorkOrderXML(ByVal WorkOrder As WorkOrder) As Boolean
            Try
                Dim sfd As New Windows.Forms.SaveFileDialog
                sfd.Filter = "XML Files|*.xml"
                sfd.Title = "Export Work Order #" & WorkOrder.WoId
                sfd.FileName = "Work Order #" & WorkOrder.WoId

                Dim SaveFileDialogResult As DialogResult = sfd.ShowDialog()

                If SaveFileDialogResult = Windows.Forms.DialogResult.OK Then
                    Dim writer As TextWriter = New StreamWriter(sfd.FileName)
                    ' The declaration is rewritten from utf-16 to utf-8 because StreamWriter(path)
                    ' encodes text as UTF-8 by default, so the declaration then matches the bytes
                    ' on disk. If the serialized text does not contain that exact declaration,
                    ' Replace leaves it unchanged.
                    writer.Write(dtFunctions.GetSerializedClass(WorkOrder, WorkOrder.GetType).Replace("<?xml version=""1.0"" encoding=""utf-16""?>", "<?xml version=""1.0"" encoding=""utf-8""?>"))
                    writer.Close()
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Packs the work order together with the given user into an OfflineExtension, serializes
        ''' that pair, passes the text through dtFunctions.Encode, and writes the result to a .dtw
        ''' file. The return value follows the same True and False rules as the other exports.
        ''' </summary>
        Public Shared Function export_WorkOrder(ByVal WorkOrder As WorkOrder, ByVal User As User) As Boolean
            Try
                Dim sfd As New Windows.Forms.SaveFileDialog
                sfd.Filter = "Offline Work Order Files|*.dtw"
                sfd.Title = "Export Work Order #" & WorkOrder.WoId
                sfd.FileName = "Work Order #" & WorkOrder.WoId

                Dim SaveFileDialogResult As DialogResult = sfd.ShowDialog()

                If SaveFileDialogResult = Windows.Forms.DialogResult.OK Then

                    ' Both the user and the work order go into one object so that a single
                    ' serialized document carries both.
                    Dim offW As New OfflineExtension
                    offW.User = User
                    offW.WorkOrder = WorkOrder

                    Dim writer As TextWriter = New StreamWriter(sfd.FileName)
                    ' What lands on disk is the output of dtFunctions.Encode, called with the
                    ' fixed string as its second argument, applied to the serialized text, so the
                    ' .dtw file is not the plain XML that export_WorkOrderXML writes.
                    writer.Write(dtFunctions.Encode(dtFunctions.GetSerializedClass(offW, offW.GetType), "YOUR_ASSEMBLY_SECURITY_KEY"))
                    writer.Close()
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Shared Function export_OfflineExtension(ByVal WorkOrder As WorkOrder) As Boolean
            Try
                Dim OfflineFile As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\My Offline Work Orders.dt"

                '****Disabled****

            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region

    End Class
End Namespace
