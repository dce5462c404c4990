<%@ Page Language="C#" Inherits="ASP.NET.KIT.StockForm" %>
<html><body><form runat="server">
<asp:GridView ID="StockGrid" runat="server" />
商品ID <asp:TextBox ID="ProductID" runat="server" />
数 <asp:TextBox ID="Count" runat="server" />
<asp:Button ID="StockAdd" runat="server" Text="追加" OnClick="StockAdd_Click" />
<asp:Button ID="StockSet" runat="server" Text="設定" OnClick="StockSet_Click" />
</form></body></html>
