<%@ Page Language="C#" AutoEventWireup="false" Inherits="FenraNor.Redirect" %>
<!DOCTYPE HTML PUBLIC "-//W3C//DTD HTML 4.0 Transitional//EN">
<html>
<head>
<title>DataTrack Web Client</title>
<link href="Styles.css" type="text/css" rel="stylesheet">
</head>
<body>
<form id="Form1" method="post" runat="server">
<table class="clsPanel" cellspacing="0" cellpadding="6" width="400">
<tr><td valign="top" width="40"><asp:Image id="imgInformation" runat="server" ImageUrl="Images/imgError.gif" /></td>
<td><asp:Label id="lblMessage" runat="server">Your web browser is supported.  <a class="clsLink" href="Home.aspx">Open the DataTrack Web Client</a>.</asp:Label></td></tr>
</table>
</form>
</body>
</html>
