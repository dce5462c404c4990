<%@ Page Language="C#" Inherits="ASP.NET.KIT.OrderListForm" %>
<html><body><form runat="server">
<asp:GridView ID="OrderGrid" runat="server" DataKeyNames="OrderID" OnRowCommand="Order_Command">
<Columns><asp:ButtonField CommandName="Ship" Text="出荷" /></Columns>
</asp:GridView>
</form></body></html>
