<%@ Control Language="C#" AutoEventWireup="false" Inherits="FenraNor.ctrlSettings" %>
<table class="clsPanel" cellspacing="0" cellpadding="4" width="100%">
<tr><td colspan="2" class="clsTitle">Settings</td></tr>
<tr><td width="110">First name:</td><td><asp:TextBox id="txtFirstName" runat="server" Width="100%" /></td></tr>
<tr><td>Last name:</td><td><asp:TextBox id="txtLastName" runat="server" Width="100%" /></td></tr>
<tr><td>E-mail:</td><td><asp:TextBox id="txtEmail" runat="server" Width="100%" /></td></tr>
<tr><td>Phone:</td><td><asp:TextBox id="txtPhone" runat="server" Width="100%" /></td></tr>
<tr><td>Department:</td><td><asp:TextBox id="txtDepartment" runat="server" Width="100%" /></td></tr>
<tr><td>Location:</td><td><asp:TextBox id="txtLocation" runat="server" Width="100%" /></td></tr>
<tr><td></td><td><asp:Button id="btnSave" runat="server" Text="Save" /></td></tr>
<tr><td></td><td><asp:HyperLink id="lnkChangePassword" runat="server" CssClass="clsLink">Change your password</asp:HyperLink></td></tr>
</table>
