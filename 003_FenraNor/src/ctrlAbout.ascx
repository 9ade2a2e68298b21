<%@ Control Language="C#" AutoEventWireup="false" Inherits="FenraNor.ctrlAbout" %>
<table id="tblSubmit" runat="server" class="clsPanel" cellspacing="0" cellpadding="4" width="100%">
<tr><td class="clsTitle"><asp:Image id="Image1" runat="server" ImageUrl="Images/imgInfo.gif" /> About the DataTrack Web Client</td></tr>
<tr><td id="cellDescription1" runat="server">The DataTrack Web Client lets you submit work orders to your organization's DataTrack Server, follow the work orders you have submitted, and keep your contact details up to date.</td></tr>
<tr><td id="tdVersion" runat="server">Version 1.0.1780.3</td></tr>
<tr><td><asp:HyperLink id="lblID" runat="server" CssClass="clsLink" NavigateUrl="Home.aspx?CurrentPage=0">FenraNor DataTrack Web Client 2003</asp:HyperLink></td></tr>
</table>
