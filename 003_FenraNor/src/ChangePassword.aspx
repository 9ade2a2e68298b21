<%@ Page Language="C#" AutoEventWireup="false" Inherits="FenraNor.ChangePassword" %>
<!DOCTYPE HTML PUBLIC "-//W3C//DTD HTML 4.0 Transitional//EN">
<html>
<head>
<title>Change Password</title>
<link href="Styles.css" type="text/css" rel="stylesheet">
</head>
<body>
<form id="Form1" method="post" runat="server">
<table id="tblPassword" runat="server" class="clsPanel" cellspacing="0" cellpadding="4" width="100%">
<tr><td colspan="2" class="clsTitle"><asp:Label id="Label1" runat="server">Change Password</asp:Label></td></tr>
<tr><td width="130"><asp:Label id="Label2" runat="server">Old password:</asp:Label></td><td><asp:TextBox id="txtOld" runat="server" TextMode="Password" /></td></tr>
<tr><td><asp:Label id="Label6" runat="server">New password:</asp:Label></td><td><asp:TextBox id="txtNew" runat="server" TextMode="Password" /></td></tr>
<tr><td><asp:Label id="Label7" runat="server">Confirm password:</asp:Label></td><td><asp:TextBox id="txtNew2" runat="server" TextMode="Password" /></td></tr>
<tr><td></td><td><asp:Button id="btnOK" runat="server" Text="OK" /> <asp:Button id="btnCancel" runat="server" Text="Cancel" /></td></tr>
</table>
<table id="tblMessage" runat="server" class="clsPanel" cellspacing="0" cellpadding="4" width="100%">
<tr><td class="clsTitle"><asp:Label id="Label11" runat="server">Change Password</asp:Label></td></tr>
<tr><td><asp:Label id="lblMessage" runat="server" /></td></tr>
<tr><td><asp:Button id="btnClose" runat="server" Text="Close" /></td></tr>
</table>
</form>
</body>
</html>
