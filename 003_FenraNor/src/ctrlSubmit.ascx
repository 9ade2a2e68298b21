<%@ Control Language="C#" AutoEventWireup="false" Inherits="FenraNor.ctrlSubmit" %>
<table class="clsPanel" cellspacing="0" cellpadding="4" width="100%">
<tr><td colspan="2" class="clsTitle">Submit a Work Order</td></tr>
<tr><td width="110">Summary:</td><td><asp:TextBox id="txtSummary" runat="server" Width="100%" /></td></tr>
<tr><td>Department:</td><td><asp:TextBox id="txtDepartment" runat="server" Width="100%" /></td></tr>
<tr><td>Location:</td><td><asp:TextBox id="txtLocation" runat="server" Width="100%" /></td></tr>
<tr><td>Priority:</td><td><asp:DropDownList id="lstPriority" runat="server"><asp:ListItem>High</asp:ListItem><asp:ListItem Selected="True">Medium</asp:ListItem><asp:ListItem>Low</asp:ListItem></asp:DropDownList></td></tr>
<tr><td valign="top">Description:</td><td><asp:TextBox id="txtDescription" runat="server" TextMode="MultiLine" Rows="8" Width="100%" /></td></tr>
<tr><td></td><td><asp:Button id="btnSubmit" runat="server" Text="Submit" /> <asp:Button id="btnClear" runat="server" Text="Clear" /></td></tr>
</table>
