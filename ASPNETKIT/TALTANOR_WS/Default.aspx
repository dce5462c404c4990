<%@ Page Language="C#" Inherits="ASP.NET.KIT.StartPage" %>
<html><body><form runat="server">
<asp:Button ID="GoOrder" runat="server" Text="注文" CommandName="GoOrder" OnCommand="Go" />
<asp:Button ID="Shipping" runat="server" Text="出荷" CommandName="Shipping" OnCommand="Go" />
<asp:Button ID="Billing" runat="server" Text="請求" CommandName="Billing" OnCommand="Go" />
<asp:Button ID="ManageStocks" runat="server" Text="在庫" CommandName="ManageStocks" OnCommand="Go" />
</form></body></html>
