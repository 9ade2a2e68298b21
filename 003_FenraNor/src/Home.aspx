<%@ Page Language="C#" AutoEventWireup="false" Inherits="FenraNor.Home" %>
<!DOCTYPE HTML PUBLIC "-//W3C//DTD HTML 4.0 Transitional//EN">
<html>
<head>
<title>DataTrack Web Client</title>
<link href="Styles.css" type="text/css" rel="stylesheet">
</head>
<body>
<form id="Form1" method="post" runat="server">
<table id="Table2" runat="server" class="clsHeader" cellspacing="0" cellpadding="4" width="100%">
<tr><td><img id="Img7" runat="server" src="Images/imgSelectionTop.gif" width="8" height="24" alt=""> DataTrack Web Client <img id="Img8" runat="server" src="Images/imgSelectionTop.gif" width="8" height="24" alt=""></td></tr>
</table>
<table id="tblMain" runat="server" cellspacing="0" cellpadding="0">
<tr id="tr" runat="server">
<td id="td1" runat="server" class="clsNavigation" valign="top" width="170">
<table id="tblNavigation" runat="server" cellspacing="0" cellpadding="4" width="100%">
<tr id="trSubmit" runat="server"><td width="8"><img id="imgSubmitVertical" runat="server" src="Images/imgVerticalLine.gif" width="8" height="24" alt=""></td><td><asp:HyperLink id="lblSubmit" runat="server" CssClass="clsLink" NavigateUrl="Home.aspx?CurrentPage=0">Submit a Work Order</asp:HyperLink></td></tr>
<tr id="trHistory" runat="server"><td width="8"><img id="imgHistoryVertical" runat="server" src="Images/imgVerticalLine.gif" width="8" height="24" alt=""></td><td><asp:HyperLink id="lblHistory" runat="server" CssClass="clsLink" NavigateUrl="Home.aspx?CurrentPage=1">History</asp:HyperLink></td></tr>
<tr id="trSettings" runat="server"><td width="8"><img id="imgSettingsVertical" runat="server" src="Images/imgVerticalLine.gif" width="8" height="24" alt=""></td><td><asp:HyperLink id="lblSettings" runat="server" CssClass="clsLink" NavigateUrl="Home.aspx?CurrentPage=2">Settings</asp:HyperLink></td></tr>
<tr id="trAbout" runat="server"><td width="8"><img id="imgAboutVertical" runat="server" src="Images/imgVerticalLine.gif" width="8" height="24" alt=""></td><td><asp:HyperLink id="lblAbout" runat="server" CssClass="clsLink" NavigateUrl="Home.aspx?CurrentPage=3">About</asp:HyperLink></td></tr>
</table>
</td>
<td id="tdCenter" runat="server" class="clsCenter" valign="top"></td>
</tr>
</table>
</form>
</body>
</html>
