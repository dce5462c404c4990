Imports System.Web.Services
Imports System.Web.Services.Description
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace TALTANOR_WS

    ''' <summary>
    ''' EntryPoint.asmx: the order service that the ValmeNex and TorneNix clients call, over
    ''' StockManager, Customers, Employees, OrderManager and the Bill and Ship documents.
    ''' </summary>
    <WebService([Namespace]:=TALTANOR_WebService.Services), _
     WebServiceBinding(Name:="TALTANOR_WebServiceSoap", [Namespace]:=TALTANOR_WebService.Services)> _
    Public Class TALTANOR_WebService
        Inherits WebService

        ''' <summary>
        ''' Services names the SOAP actions (Services &amp; "/MethodName") and the bare Guid
        ''' parameters, while DataModel is the namespace of every data type. Changing either value
        ''' changes the wire contract.
        ''' </summary>
        Public Const Services As String = "urn:fentelix:zenvorix:services"
        Public Const DataModel As String = "urn:fentelix:zenvorix:datamodel"

        ''' <summary>
        ''' With Bare literal style the response body is the array element itself, named "Products"
        ''' in the DataModel namespace, with no wrapper named after the method.
        ''' </summary>
        <WebMethod(), SoapDocumentMethod(Services & "/GetAllProducts", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Bare)> _
        Public Function GetAllProducts() As <XmlArray("Products", [Namespace]:=DataModel), XmlArrayItem([Namespace]:=DataModel)> Product()
            Dim products As New List(Of Product)
            ' Each cell is converted with CInt, CStr or CDbl, so a DBNull cell in any of the four
            ' columns makes the conversion throw, and the whole call fails.
            For Each row As DataRow In New StockManager().GetProducts().Tables("Products").Rows
                products.Add(New Product With {.ProductId = CInt(row("ProductId")), .ProductName = CStr(row("ProductName")), _
                    .Price = CDbl(row("Price")), .Stock = CInt(row("Stock"))})
            Next
            Return products.ToArray()
        End Function

        <WebMethod(), SoapDocumentMethod(Services & "/GetAllMasterData", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Bare)> _
        Public Function GetAllMasterData() As <XmlElement([Namespace]:=DataModel, IsNullable:=True)> MasterData
            Dim master As New MasterData With {.Products = GetAllProducts()}
            Dim employees As New List(Of Employee)
            ' The employee name comes from the column "Name", not "EmployeeName".
            For Each row As DataRow In Global.ASP.NET.KIT.Employees.GetEmployees().Tables("Employees").Rows
                employees.Add(New Employee With {.EmployeeId = CInt(row("EmployeeId")), .EmployeeName = CStr(row("Name"))})
            Next
            Dim customers As New List(Of Customer)
            For Each row As DataRow In Global.ASP.NET.KIT.Customers.GetCustomers().Tables("Customers").Rows
                customers.Add(New Customer With {.CustomerId = CInt(row("CustomerId")), .CustomerName = CStr(row("CustomerName"))})
            Next
            master.Employees = employees.ToArray()
            master.Customers = customers.ToArray()
            Return master
        End Function

        <WebMethod(), SoapDocumentMethod(Services & "/SetProductsStock", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Bare)> _
        Public Sub SetProductsStock(<XmlArrayItem([Namespace]:=DataModel), XmlArray([Namespace]:=DataModel)> ByVal Products() As Product)
            Dim manager As New StockManager
            ' Updates run one product at a time in array order, each through the same StockManager
            ' instance.
            For Each product As Product In Products
                manager.SetStock(product.ProductId, product.Stock)
            Next
        End Sub

        <WebMethod(), SoapDocumentMethod(Services & "/GetAllOrders", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Bare)> _
        Public Function GetAllOrders() As <XmlArray("Orders", [Namespace]:=DataModel), XmlArrayItem([Namespace]:=DataModel)> Order()
            Dim orders As New List(Of Order)
            ' The column names used here are "OrderID" for the id and "Name" for the employee.
            ' CustomerId and EmployeeId are not read and stay 0.
            For Each row As DataRow In New OrderManager().GetOrderList().Tables("Orders").Rows
                Dim order As New Order With {.OrderId = CType(row("OrderID"), Guid), .CustomerName = CStr(row("CustomerName")), _
                    .EmployeeName = CStr(row("Name")), .OrderDate = CDate(row("OrderDate"))}
                ' A DBNull date leaves the flag False, so the serializer omits ShipDate and
                ' clients can tell that an order is not yet shipped from a real date.
                order.ShipDateSpecified = Not IsDBNull(row("ShipDate"))
                If order.ShipDateSpecified Then order.ShipDate = CDate(row("ShipDate"))
                order.BillDateSpecified = Not IsDBNull(row("BillDate"))
                If order.BillDateSpecified Then order.BillDate = CDate(row("BillDate"))
                orders.Add(order)
            Next
            Return orders.ToArray()
        End Function

        <WebMethod(), SoapDocumentMethod(Services & "/GetOrderDetails", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Bare)> _
        Public Function GetOrderDetails(<XmlElement([Namespace]:=Services)> ByVal orderID As Guid) As <XmlArrayItem([Namespace]:=DataModel), XmlArray("OrderItems", [Namespace]:=DataModel)> OrderItem()
            ' The table name contains a space. Price is read by Items only if this table has a
            ' Price column.
            Return Items(New OrderManager().GetOrderDetails(orderID).Tables("Order Details"))
        End Function

        <WebMethod(), SoapDocumentMethod(Services & "/ShipAndBill", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Bare)> _
        Public Function ShipAndBill(<XmlElement([Namespace]:=DataModel, IsNullable:=True)> ByVal IDs As BillAndShip) As <XmlElement([Namespace]:=DataModel, IsNullable:=True)> BillAndShipReturn
            ' Both arrays start empty, so the response always carries both elements even when an
            ' id list is absent.
            Dim result As New BillAndShipReturn With {.Bills = New Bill() {}, .Ships = New Ship() {}}
            ' ConvertAll calls the Bill and Ship web methods directly, so each id really is billed
            ' or shipped, not just looked up. All bills run before any ship, and a failure partway
            ' leaves the earlier ids already processed.
            If IDs.IDsToBill IsNot Nothing Then result.Bills = Array.ConvertAll(IDs.IDsToBill, AddressOf Bill)
            If IDs.IDsToShip IsNot Nothing Then result.Ships = Array.ConvertAll(IDs.IDsToShip, AddressOf Ship)
            Return result
        End Function

        <WebMethod(), SoapDocumentMethod(Services & "/Ship", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Bare)> _
        Public Function Ship(<XmlElement([Namespace]:=Services)> ByVal IDToShip As Guid) As <XmlElement([Namespace]:=DataModel, IsNullable:=True)> Ship
            ' The order is marked shipped through OrderManager first, and the Ship document is
            ' built from the id afterwards.
            Call New OrderManager().Ship(IDToShip)
            Dim document As New Global.ASP.NET.KIT.Ship(IDToShip)
            ' The document's Address, Phone and Fax go into the Customer fields of the message.
            Return New Ship With {.EmployeeInCharge = document.EmployeeInCharge, .EmployeeOfOrder = document.EmployeeOfOrder, _
                .OrderId = IDToShip, .CustomerName = document.CustomerName, .CustomerAddress = document.Address, _
                .CustomerTel = document.Phone, .CustomerFax = document.Fax, .Items = Items(document.OrderDetail)}
        End Function

        <WebMethod(), SoapDocumentMethod(Services & "/Bill", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Bare)> _
        Public Function Bill(<XmlElement([Namespace]:=Services)> ByVal IDToBill As Guid) As <XmlElement([Namespace]:=DataModel, IsNullable:=True)> Bill
            ' As in Ship, OrderManager bills the order before the Bill document is loaded for the
            ' same id.
            Call New OrderManager().Bill(IDToBill)
            Dim document As New Global.ASP.NET.KIT.Bill(IDToBill)
            Return New Bill With {.OrderId = IDToBill, .CustomerName = document.CustomerName, _
                .TotalPrice = document.TotalPrice, .Items = Items(document.OrderDetail)}
        End Function

        ''' <summary>
        ''' Confirms the order and deducts its quantities from stock, as Controller's Order does.
        ''' </summary>
        <WebMethod(), SoapDocumentMethod(Services & "/OrderConfirm", Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Bare)> _
        Public Sub OrderConfirm(<XmlElement([Namespace]:=DataModel, IsNullable:=True)> ByVal Order As Order)
            Dim orders As New Orders
            ' The typed dataset receives a single Orders row with no ship or bill date. Orders(0)
            ' is that row and becomes the parent of every detail row.
            orders.Orders.AddOrdersRow(Order.OrderId, Order.CustomerId, Order.EmployeeId, Order.OrderDate, Nothing, Nothing)
            For Each item As OrderItem In Order.Items
                ' Item Price is a Double and is converted with CDec to match the detail column.
                ' ProductName and SubTotal from the client are not stored.
                orders.Order_Details.AddOrder_DetailsRow(orders.Orders(0), item.ProductId, item.Quantity, CDec(item.Price))
            Next
            Call New OrderManager().OrderConfirm(orders)
            Dim stock As New StockManager
            For Each item As OrderItem In Order.Items
                ' Stock is reduced only after OrderConfirm returns, by adding the negated
                ' quantity: Quantity 3 becomes AddStock(ProductId, -3).
                stock.AddStock(item.ProductId, item.Quantity * -1)
            Next
        End Sub

        ''' <summary>
        ''' Unlike the other methods, this one uses Wrapped style with explicit request and response
        ''' namespaces, so its body sits inside elements named after the method.
        ''' </summary>
        <WebMethod(), SoapDocumentMethod(Services & "/test", RequestNamespace:=Services, ResponseNamespace:=Services, Use:=SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function test() As <XmlElement([Namespace]:=DataModel, IsNullable:=True)> OrderItem
            ' Only ProductName is set. The numeric fields go out as 0.
            Return New OrderItem With {.ProductName = "test"}
        End Function

        ''' <summary>
        ''' Order lines from the ProductID, ProductName, Quantity and (where the table has them)
        ''' Price and SubTotal columns.
        ''' </summary>
        Private Shared Function Items(ByVal lines As DataTable) As OrderItem()
            Dim result As New List(Of OrderItem)
            For Each row As DataRow In lines.Rows
                ' These columns are read in every table, and the id column here is spelled
                ' "ProductID".
                Dim item As New OrderItem With {.ProductId = CInt(row("ProductID")), .ProductName = CStr(row("ProductName")), .Quantity = CInt(row("Quantity"))}
                ' Ship and Bill pass their document's OrderDetail table and GetOrderDetails passes
                ' "Order Details". Only a table with a Price column gets Price and a computed
                ' SubTotal: Price 2.5 and Quantity 4 give SubTotal 10.
                If lines.Columns.Contains("Price") Then
                    item.Price = CDbl(row("Price"))
                    item.SubTotal = item.Price * item.Quantity
                End If
                result.Add(item)
            Next
            Return result.ToArray()
        End Function

    End Class

End Namespace
