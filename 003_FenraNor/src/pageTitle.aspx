<%@ Page Language="C#" AutoEventWireup="false" Inherits="FenraNor.PageTitle" %>
<!DOCTYPE HTML PUBLIC "-//W3C//DTD HTML 4.0 Transitional//EN">
<html>
<head>
<title id="pageTitleElement" runat="server">Work Order</title>
<link href="Styles.css" type="text/css" rel="stylesheet">
</head>
<body>
<form id="Form1" method="post" runat="server">
<asp:Panel id="pnlSubmit" runat="server">
<table id="tblSubmit" runat="server" class="clsPanel" cellspacing="0" cellpadding="4" width="100%">
<tr><td colspan="2" class="clsTitle"><asp:Label id="lblWorkOrder" runat="server">Work Order</asp:Label></td></tr>
<tr><td width="120"><asp:Label id="Label1" runat="server">Summary:</asp:Label></td><td><asp:Label id="lblSummary" runat="server" /></td></tr>
<tr><td><asp:Label id="Label3" runat="server">Date:</asp:Label></td><td><asp:Label id="lblDate" runat="server" /></td></tr>
<tr><td><asp:Label id="Label4" runat="server">Requester:</asp:Label></td><td><asp:Label id="lblRequester" runat="server" /></td></tr>
<tr><td><asp:Label id="Label5" runat="server">Department:</asp:Label></td><td><asp:Label id="lblDepartment" runat="server" /></td></tr>
<tr><td><asp:Label id="Label6" runat="server">Location:</asp:Label></td><td><asp:Label id="lblLocation" runat="server" /></td></tr>
<tr><td><asp:Label id="Label7" runat="server">Status:</asp:Label></td><td><asp:Label id="lblStatus" runat="server" /></td></tr>
<tr><td valign="top"><asp:Label id="Label12" runat="server">Description:</asp:Label></td><td><asp:Label id="lblDescription" runat="server" /></td></tr>
<tr><td valign="top"><asp:Label id="lblResolutionLabel" runat="server">Resolution:</asp:Label></td><td><asp:Label id="lblResolution" runat="server" /></td></tr>
<tr><td></td><td><asp:Button id="btnPrint" runat="server" Text="Print" /> <asp:Button id="btnClose" runat="server" Text="Close" OnClientClick="window.close(); return false;" /></td></tr>
</table>
</asp:Panel>
</form>
</body>
</html>
