<%@ Page Language="C#" Inherits="ASP.NET.KIT.OrderForm" %>
<html><body><form runat="server">
顧客 <asp:DropDownList ID="CustomerList" runat="server" DataTextField="CustomerName" DataValueField="CustomerId" />
担当者 <asp:DropDownList ID="EmployeeList" runat="server" DataTextField="Name" DataValueField="EmployeeId" />
<asp:GridView ID="ProductGrid" runat="server" AutoGenerateColumns="false" DataKeyNames="ProductId,Price">
<Columns>
<asp:BoundField DataField="ProductId" HeaderText="商品ID" />
<asp:BoundField DataField="ProductName" HeaderText="商品名" />
<asp:BoundField DataField="Price" HeaderText="単価" />
<asp:BoundField DataField="Stock" HeaderText="在庫" />
<asp:TemplateField HeaderText="数量"><ItemTemplate><asp:TextBox ID="Quantity" runat="server" /></ItemTemplate></asp:TemplateField>
</Columns>
</asp:GridView>
<asp:Button ID="ConfirmOrder" runat="server" Text="注文確定" OnClick="Confirm_Click" />
</form></body></html>
