<%@ Control Language="C#" AutoEventWireup="false" Inherits="FenraNor.ctrlLogin" %>
<table class="clsPanel" cellspacing="0" cellpadding="4" width="320">
<tr><td colspan="2" class="clsTitle">Log in to DataTrack</td></tr>
<tr><td width="100">User name:</td><td><asp:TextBox id="txtUsername" runat="server" /></td></tr>
<tr><td>Password:</td><td><asp:TextBox id="txtPassword" runat="server" TextMode="Password" /></td></tr>
<tr><td></td><td><asp:Button id="btnLogin" runat="server" Text="Log In" /> <asp:Button id="btnClear" runat="server" Text="Clear" /></td></tr>
</table>
