Imports ValmeNex.TALTANOR_WS

''' <summary>
''' The TALTANOR_WS services, called through ValmeNex's own proxies.
''' </summary>
<Collection("StandIns")> _
Public Class EntryPointTests

    ''' <summary>
    ''' Both test classes here are in the "StandIns" collection, and xUnit runs tests of one
    ''' collection one at a time, so one test's orders and stock edits never overlap another test's
    ''' reads.
    ''' </summary>
    Private ReadOnly service As New TALTANOR_WebService With {.Url = StandIns.Url("EntryPoint.asmx")}

    ''' <summary>
    ''' Builds and confirms an order for the first customer and first employee in the master data,
    ''' with one line per product ID given. Each line has the catalog price and quantity 2. The
    ''' *Specified flags are set so the proxy serializes those value fields. The order object is
    ''' returned so callers can look it up by its client-made OrderId.
    ''' </summary>
    Private Function NewOrder(ByVal ParamArray lines() As Integer) As Order
        Dim master As MasterData = service.GetAllMasterData()
        Dim order As New Order With {.OrderId = Guid.NewGuid, .CustomerId = master.Customers(0).CustomerId, .CustomerIdSpecified = True, _
            .EmployeeId = master.Employees(0).EmployeeId, .EmployeeIdSpecified = True, .OrderDate = Date.Now}
        ' First throws if an ID is not in the catalog, so callers must pass existing product IDs.
        ' For example, NewOrder(1, 2) sends two lines, each of quantity 2.
        order.Items = Array.ConvertAll(lines, Function(id) New OrderItem With {.ProductId = id, .ProductIdSpecified = True, _
            .Price = master.Products.First(Function(p) p.ProductId = id).Price, .PriceSpecified = True, .Quantity = 2})
        service.OrderConfirm(order)
        Return order
    End Function

    <Fact>
    Public Sub OrderConfirmStoresTheOrderAndDeductsStock()
        ' The stock is compared by array position. This assumes GetAllProducts lists products 1
        ' and 2 at indexes 0 and 1, in the same order on each call.
        Dim before As Product() = service.GetAllProducts()
        Dim order As Order = NewOrder(1, 2)
        Dim after As Product() = service.GetAllProducts()
        Assert.Equal(before(0).Stock - 2, after(0).Stock)
        Assert.Equal(before(1).Stock - 2, after(1).Stock)
        ' Single fails if the new order is missing or listed twice. A freshly confirmed order must
        ' carry no ship date.
        Dim listed As Order = service.GetAllOrders().Single(Function(o) o.OrderId = order.OrderId)
        Assert.False(listed.ShipDateSpecified)
        ' The detail product IDs are sorted before comparing, so the test does not depend on the
        ' order in which the service returns the lines.
        Assert.Equal({1, 2}, service.GetOrderDetails(order.OrderId).Select(Function(i) i.ProductId).OrderBy(Function(i) i))
        ' A line of a product that does not exist fails after the order row: nothing is kept.
        Dim unknown As New Order With {.OrderId = Guid.NewGuid, .CustomerId = order.CustomerId, .CustomerIdSpecified = True, .EmployeeId = order.EmployeeId, _
            .EmployeeIdSpecified = True, .OrderDate = Date.Now, .Items = {New OrderItem With {.ProductId = 99, .ProductIdSpecified = True, .Quantity = 1}}}
        ' Product 99 is sent with no price and no PriceSpecified. The proxy raises SoapException
        ' for a fault on the server side.
        Assert.Throws(Of Web.Services.Protocols.SoapException)(Sub() service.OrderConfirm(unknown))
        Assert.DoesNotContain(service.GetAllOrders(), Function(o) o.OrderId = unknown.OrderId)
    End Sub

    <Fact>
    Public Sub MasterDataHoldsProductsCustomersAndEmployees()
        Dim master As MasterData = service.GetAllMasterData()
        Assert.NotEmpty(master.Customers)
        Assert.NotEmpty(master.Employees)
        ' The master data must hold exactly as many products as GetAllProducts returns.
        Assert.Equal(service.GetAllProducts().Length, master.Products.Length)
    End Sub

    <Fact>
    Public Sub SetProductsStockSetsTheCount()
        ' The product is sent back whole with only Stock changed. The check rereads it by the same
        ' index, which relies on a stable product order.
        Dim product As Product = service.GetAllProducts()(2)
        product.Stock = 777
        service.SetProductsStock(New Product() {product})
        Assert.Equal(777, service.GetAllProducts()(2).Stock)
    End Sub

    <Fact>
    Public Sub ShipAndBillReturnTheDocumentsAndDateTheOrderOnce()
        ' This gives a single line of product 3 at quantity 2. The bill total must be price × 2; a
        ' price of 98, for example, would give 196.
        Dim order As Order = NewOrder(3)
        Dim ship As Ship = service.Ship(order.OrderId)
        Assert.Equal(order.OrderId, ship.OrderId)
        Assert.Equal(3, ship.Items.Single().ProductId)
        ' This is the ShipDate set by the first Ship call. It is kept so the later ShipAndBill
        ' call can be checked against it.
        Dim shipped As Date = service.GetAllOrders().Single(Function(o) o.OrderId = order.OrderId).ShipDate
        Dim bill As Bill = service.Bill(order.OrderId)
        Assert.Equal(CDec(order.Items(0).Price * 2), bill.TotalPrice)
        ' ShipAndBill takes separate ID lists for billing and shipping and returns one document
        ' per ID. That is why Single is used on each result.
        Dim both As BillAndShipReturn = service.ShipAndBill(New BillAndShip With {.IDsToBill = {order.OrderId}, .IDsToShip = {order.OrderId}})
        Assert.Equal(bill.TotalPrice, both.Bills.Single().TotalPrice)
        Assert.Equal(ship.CustomerName, both.Ships.Single().CustomerName)
        Dim listed As Order = service.GetAllOrders().Single(Function(o) o.OrderId = order.OrderId)
        ' The date still equals the one read after the first Ship, so shipping again does not move
        ' ShipDate. The next check shows that billing did record a date.
        Assert.Equal(shipped, listed.ShipDate)
        Assert.True(listed.BillDateSpecified)
    End Sub

End Class

''' <summary>
''' DALWS returns typed DataSet tables whose columns have Japanese names, not the entity classes
''' used by the EntryPoint proxy.
''' </summary>
<Collection("StandIns")> _
Public Class DALWSTests

    Private ReadOnly service As New ValmeNex.TALTANOR_DALWS.DALWS With {.Url = StandIns.Url("DALWS.asmx")}

    <Fact>
    Public Sub ReadsEveryTable()
        Assert.NotEmpty(service.GetCustomersInfo())
        Assert.NotEmpty(service.GetEmpolyeesInfo())
        Assert.Equal(service.GetProductInfo().Count, service.GetStockInfo().Count)
        ' FindByオーダーID looks the row up by key and yields Nothing if the fixed order is absent,
        ' which makes the next line fail. That order must have exactly two detail lines.
        Dim order As LANDETRA.ASPNETKITDataSet.OrderInfoRow = service.GetOrderInfo().FindByオーダーID(New Guid("10433b39-0fd1-4de8-85bb-23676268d26b"))
        Assert.Equal(2, service.GetOrderDetailInfo(order.オーダーID.ToString).Count)
    End Sub

    <Fact>
    Public Sub CreateNewOrderThenShipAndBilll()
        Dim doc As New Xml.XmlDocument
        ' The new order is passed as XML: customer 1, employee 1, and one line of product 4,
        ' quantity 3, at 380.75. CreateNewOrder returns the new ID as a string.
        doc.LoadXml("<NewOrder><CustomerID>1</CustomerID><EmployeeID>1</EmployeeID><OrderItem ProductID=""4"" Quantity=""3"" Price=""380.75"" /></NewOrder>")
        Dim stock As Integer = service.GetStockInfo().FindBy商品ID(4).在庫
        Dim id As String = service.CreateNewOrder(doc)
        Assert.Equal(3, service.GetOrderDetailInfo(id)(0).数量)
        ' Stock is read before the order is placed. If 50 was in stock before, 47 must remain
        ' after.
        Assert.Equal(stock - 3, service.GetStockInfo().FindBy商品ID(4).在庫)
        ' After ShipAndBilll, both the 出荷日 and 請求日 columns of the order must be non-null.
        service.ShipAndBilll(id)
        Dim order As LANDETRA.ASPNETKITDataSet.OrderInfoRow = service.GetOrderInfo().FindByオーダーID(New Guid(id))
        Assert.False(order.Is出荷日Null)
        Assert.False(order.Is請求日Null)
    End Sub

    <Fact>
    Public Sub UpdateStockInfoSavesTheEditedRow()
        Dim table As LANDETRA.ASPNETKITDataSet.StockDataTable = service.GetStockInfo()
        ' The row is edited in the returned table itself. UpdateStockInfo receives it marked as
        ' modified, and the reread shows the value was stored.
        table(0).在庫 = 555
        service.UpdateStockInfo(table)
        Assert.Equal(555, service.GetStockInfo()(0).在庫)
    End Sub

End Class
