<%@ Control Language="C#" AutoEventWireup="false" Inherits="FenraNor.ctrlHistory" %>
<script type="text/javascript">
function itemSelect(id) { window.open('pageTitle.aspx?WoId=' + id, 'WorkOrder' + id, 'width=640,height=560,scrollbars=yes,resizable=yes'); }
</script>
<table id="tblSubmit" runat="server" class="clsPanel" cellspacing="0" cellpadding="4" width="100%">
<tr><td id="Td1" runat="server" class="clsTitle">Work Order History</td></tr>
<tr><td>
<table id="Table1" runat="server" cellspacing="0" cellpadding="0" width="100%"><tr><td>
<asp:DataGrid id="lstMain" runat="server" AutoGenerateColumns="True" CssClass="clsGrid" Width="100%" CellPadding="3">
<HeaderStyle CssClass="clsGridHeader" />
<Columns><asp:TemplateColumn><ItemTemplate><asp:LinkButton id="btnSelect" runat="server" CssClass="clsLink">View</asp:LinkButton></ItemTemplate></asp:TemplateColumn></Columns>
</asp:DataGrid>
</td></tr></table>
</td></tr>
</table>
