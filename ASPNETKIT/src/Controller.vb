' Routes each web action to a form page, first loading the data that page reads from session
' state. Lists of products, stock, employees, customers and orders come from StockManager,
' OrderManager, Employees and Customers and are stored under fixed session keys. Order
' confirmation books the order, subtracts each line's quantity from stock, drops the cached order
' list and refreshes the cached products.
Imports System.Web
Imports Models

Public Class Controller

    '注文画面へ
    Public Sub GoOrder()

        Dim context As HttpContext = HttpContext.Current
        Dim manager As New StockManager

        ' Session.Add replaces any value already under the same key, so each visit refreshes these
        ' lists before the transfer hands control to the order form.
        context.Session.Add("Products", manager.GetProducts)
        context.Session.Add("Employees", Employees.GetEmployees)
        context.Session.Add("Customers", Customers.GetCustomers)
        context.Server.Transfer("OrderForm.aspx")

    End Sub

    '在庫確認後の処理（キャッシュ）
    Private Sub ManageOrders()
        Dim context As HttpContext = HttpContext.Current
        Dim om As New OrderManager

        ' Shipping and Billing both read this list, and it stays cached until Order removes it.
        context.Session.Add("Orders", om.GetOrderList)

    End Sub

    '発送依頼へ（キャッシュ）
    Public Sub Shipping()

        ' The list is loaded before the transfer because Server.Transfer ends processing of the
        ' current request.
        ManageOrders()
        HttpContext.Current.Server.Transfer("ShippingForm.aspx")

    End Sub

    '請求へ（キャッシュ）
    Public Sub Billing()

        ManageOrders()
        HttpContext.Current.Server.Transfer("BillingForm.aspx")

    End Sub

    '在庫数へ
    Public Sub ManageStocks()

        Dim context As HttpContext = HttpContext.Current
        Dim sm As New StockManager

        context.Session.Add("Stocks", sm.GetProducts)
        context.Server.Transfer("StockForm.aspx")

    End Sub

    '在庫を追加
    Public Sub StockAdd(ByVal ProductID As Integer, ByVal Count As Integer)

        Dim sm As New StockManager
        ' Unlike StockSet, this leaves the cached "Stocks" list unchanged.
        sm.AddStock(ProductID, Count)

    End Sub

    '在庫を設定
    Public Sub StockSet(ByVal ProductID As Integer, ByVal Count As Integer)
        Dim sm As New StockManager

        sm.SetStock(ProductID, Count)
        HttpContext.Current.Session.Add("Stocks", sm.GetProducts)

    End Sub

    '注文確認（在庫引き落とし付き）
    Public Sub OrderIE(ByVal Orders_ As Orders)

        Order(Orders_)

        Dim context As HttpContext = HttpContext.Current
        Dim sm As New StockManager

        context.Session.Add("Products", sm.GetProducts)
        ' The redirect makes the browser request the order form again, and that page then reads
        ' the refreshed products.
        context.Response.Redirect("OrderForm.aspx")

    End Sub

    '注文確認（在庫引き落とし付き)携帯版
    Public Sub OrderMobile(ByVal Orders_ As Orders)
        Order(Orders_)

        Dim context As HttpContext = HttpContext.Current
        Dim sm As New StockManager

        ' No navigation happens here, so the caller decides which page follows.
        context.Session.Add("Products", sm.GetProducts)
    End Sub

    '注文確認
    Private Sub Order(ByVal Orders_ As Orders)
        Dim om As New OrderManager
        om.OrderConfirm(Orders_)

        For Each od As Orders.Order_DetailsRow In Orders_.Order_Details.Rows
            ' Adding the negated quantity deducts stock: a line of 3 units calls
            ' AddStock(ProductID, -3).
            StockAdd(od.ProductID, od.Quantity * -1)
        Next

        Dim context As HttpContext = HttpContext.Current
        ' Clearing the cached list makes the next Shipping or Billing call load it again from
        ' OrderManager.
        context.Session.Remove("Orders")
    End Sub

    '発送通知
    Public Sub Ship(ByVal OrderID As Guid)

        Dim context As HttpContext
        Dim om As New OrderManager

        om.Ship(OrderID)
        context = HttpContext.Current
        ' The view page can read the order ID from session after the transfer.
        context.Session.Add("OrderID", OrderID)
        context.Server.Transfer("ShipView.aspx")

    End Sub

    '請求
    Public Sub Bill(ByVal OrderID As Guid)

        Dim context As HttpContext
        Dim om As New OrderManager

        om.Bill(OrderID)
        context = HttpContext.Current
        context.Session.Add("OrderID", OrderID)
        context.Server.Transfer("BillView.aspx")

    End Sub

End Class
