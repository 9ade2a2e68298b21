<%@ Control Language="C#" AutoEventWireup="false" Inherits="FenraNor.ctrlRedirect" %>
<table class="clsPanel" cellspacing="0" cellpadding="6" width="400">
<tr><td valign="top" width="40"><asp:Image id="imgInformation" runat="server" ImageUrl="Images/imgError.gif" /></td>
<td><asp:Label id="lblMessage" runat="server">The request could not be completed.  Press OK to continue.</asp:Label></td></tr>
<tr><td></td><td><a class="clsLinkBold" href="Home.aspx">OK</a></td></tr>
</table>
