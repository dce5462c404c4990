<%@ Page Language="C#" Inherits="ASP.NET.KIT.ShipView" %>
<html><body>
<asp:DetailsView ID="Document" runat="server" />
<asp:GridView ID="Lines" runat="server" />
</body></html>
