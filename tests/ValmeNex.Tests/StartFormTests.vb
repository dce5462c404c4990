Imports System.Text.RegularExpressions
Imports ValmeNex
Imports ValmeNex.TALTANOR_WS

''' <summary>
''' These tests reach no web service. They drive the start form and an OrderLine in process, outside
''' the "StandIns" collection.
''' </summary>
Public Class StartFormTests

    <Fact>
    Public Sub StartFormOpensWithItsPictures()
        ' Show creates the form's controls. Find(Of Button) fetches each of the four buttons by
        ' name, and each must have an image loaded.
        Using form As New ValmeNex.StartForm
            form.Show()
            For Each name As String In {"btnOrder", "btnShip", "btnBill", "btnStock"}
                Assert.NotNull(Find(Of Button)(form, name).Image)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub OrderLineRefusesMoreThanTheStock()
        ' Dialogs gathers the messages shown while it is in scope, readable by index, so no box
        ' waits for a user.
        Using dialogs As New Dialogs
            Dim line As New OrderLine With {.Product = New Product With {.Stock = 3}}
            ' A quantity of 4 against stock 3 is refused: the setter leaves 0 and shows the
            ' refusal. A quantity of 3, equal to the stock, is accepted, so the limit is
            ' inclusive.
            line.Quantity = 4
            Assert.Equal(0, line.Quantity)
            Assert.Equal("在庫以上の発注はできません。", dialogs.Message(0))
            line.Quantity = 3
            Assert.Equal(3, line.Quantity)
        End Using
    End Sub

End Class

''' <summary>
''' StartForm's screens driven through their own controls, against the web application.
''' </summary>
<Collection("StandIns")> _
Public Class StartFormScreenTests

    Private ReadOnly service As New TALTANOR_WebService With {.Url = StandIns.Url("EntryPoint.asmx")}

    ''' <summary>
    ''' Confirms a one-line order (product 1, quantity 1, at a fixed 120.5) and returns its ID. The
    ''' forms list orders by ID text, which is how they find it.
    ''' </summary>
    Private Function NewOrder() As Guid
        Dim master As MasterData = service.GetAllMasterData()
        Dim order As New Order With {.OrderId = Guid.NewGuid, .CustomerId = master.Customers(0).CustomerId, .CustomerIdSpecified = True, _
            .EmployeeId = master.Employees(0).EmployeeId, .EmployeeIdSpecified = True, .OrderDate = Date.Now, _
            .Items = {New OrderItem With {.ProductId = 1, .ProductIdSpecified = True, .Price = 120.5, .PriceSpecified = True, .Quantity = 1}}}
        service.OrderConfirm(order)
        Return order.OrderId
    End Function

    <Fact>
    Public Sub OrderFormRefusesADuplicateLineAndConfirmsTheOrder()
        ' The product at index 1 is set to stock 0 on the server before the form opens, so the
        ' tree loads it as out of stock. Its old stock is restored right after the check.
        Dim outOfStock As Product = service.GetAllProducts()(1)
        Dim stock As Integer = outOfStock.Stock
        outOfStock.Stock = 0
        service.SetProductsStock({outOfStock})
        Using form As New OrderForm, dialogs As New Dialogs
            form.Show()
            Dim tree As TreeView = Find(Of TreeView)(form, "productTree")
            ' A product out of stock can't be added, and the form clears as for any other.
            tree.SelectedNode = tree.Nodes(0).Nodes(1)
            Assert.False(Find(Of Button)(form, "addOrder").Enabled)
            tree.SelectedNode = tree.Nodes(0)
            ' Restoring the stock on the server does not change the Product already held in the
            ' tree's node Tag.
            outOfStock.Stock = stock
            service.SetProductsStock({outOfStock})
            ' The node at index 3 is product 4, as the check on the stored line confirms.
            tree.SelectedNode = tree.Nodes(0).Nodes(3)
            Find(Of NumericUpDown)(form, "txtQuantity").Value = 2
            Find(Of Button)(form, "addOrder").PerformClick()
            ' The second click adds the same product again. It must be refused, and that refusal
            ' is the first message recorded.
            Find(Of Button)(form, "addOrder").PerformClick()
            Assert.Equal("商品が重複しています。編集機能を使ってください。", dialogs.Message(0))
            Find(Of ComboBox)(form, "customer").SelectedIndex = 0
            Find(Of ComboBox)(form, "employee").SelectedIndex = 0
            Find(Of Button)(form, "btnOrder").PerformClick()
            ' The confirmation is the second message and contains the new ID. The pattern takes
            ' the first run of 36 lowercase hex digits and hyphens, which is Guid's default text
            ' form.
            Dim id As New Guid(Regex.Match(dialogs.Message(1), "[0-9a-f-]{36}").Value)
            ' Single proves the refused duplicate line was not sent.
            Dim item As OrderItem = service.GetOrderDetails(id).Single()
            Assert.Equal(4, item.ProductId)
            Assert.Equal(2, item.Quantity)
            ' After confirming, the node's Product Tag holds the stock the service now reports.
            ' This shows the tree is refreshed after an order.
            Assert.Equal(service.GetAllProducts()(3).Stock, CType(tree.Nodes(0).Nodes(3).Tag, Product).Stock)
        End Using
    End Sub

    <Fact>
    Public Sub ShipFormShipsAnOrderAndPreviewsTheInstruction()
        Dim id As Guid = NewOrder()
        Using form As New ShipForm, dialogs As New Dialogs
            form.Show()
            Dim tree As TreeView = Find(Of TreeView)(form, "OrderTree")
            ' The new order is found by its ID text among the first group's nodes. After shipping,
            ' it must appear in the second group.
            tree.SelectedNode = tree.Nodes(0).Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = id.ToString)
            Dim pages As Integer
            ' The handler is attached before the click. Counting PrintPage events shows the
            ' preview rendered exactly one page.
            AddHandler PrintDocumentOf(form).PrintPage, Sub() pages += 1
            Find(Of Button)(form, "shipping").PerformClick()
            Assert.IsType(Of PrintPreviewDialog)(dialogs.Seen.Single())
            Assert.Equal(1, pages)
            Assert.Contains(id.ToString, tree.Nodes(1).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Assert.True(service.GetAllOrders().Single(Function(o) o.OrderId = id).ShipDateSpecified)
            ' The details of an order selected while the service can't be reached: the error is shown.
            Unreachable(Sub() tree.SelectedNode = tree.Nodes(1).Nodes(0))
            ' The two dialogs are the print preview and the error shown for the failed details
            ' load.
            Assert.Equal(2, dialogs.Seen.Count)
        End Using
    End Sub

    <Fact>
    Public Sub BillFormBillsAnOrderAndPreviewsTheInvoice()
        Dim id As Guid = NewOrder()
        Using form As New BillForm, dialogs As New Dialogs
            form.Show()
            Dim tree As TreeView = Find(Of TreeView)(form, "OrderTree")
            ' In BillForm, the new order is likewise found among the first group's nodes by its ID
            ' text.
            tree.SelectedNode = tree.Nodes(0).Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = id.ToString)
            Dim pages As Integer
            AddHandler PrintDocumentOf(form).PrintPage, Sub() pages += 1
            Find(Of Button)(form, "billing").PerformClick()
            Assert.IsType(Of PrintPreviewDialog)(dialogs.Seen.Single())
            Assert.Equal(1, pages)
            Assert.True(service.GetAllOrders().Single(Function(o) o.OrderId = id).BillDateSpecified)
            ' The details of an order selected while the service can't be reached: the error is shown.
            Unreachable(Sub() tree.SelectedNode = tree.Nodes(0).Nodes(0))
            ' The two dialogs are the invoice preview and the error from the unreachable service.
            Assert.Equal(2, dialogs.Seen.Count)
        End Using
    End Sub

    <Fact>
    Public Sub StockFormSavesTheEditedStock()
        Using form As New StockForm, dialogs As New Dialogs
            form.Show()
            Dim grid As DataGrid = Find(Of DataGrid)(form, "StockGrid")
            Dim products As Product() = service.GetAllProducts()
            ' Column 0 of each grid row must hold the product IDs in the same order as
            ' GetAllProducts.
            Assert.Equal(products.Select(Function(p) p.ProductId), Enumerable.Range(0, products.Length).Select(Function(row) CInt(grid(row, 0))))
            ' An edit of the row selected at load is noticed on leaving it.
            grid(0, 2) = products(0).Stock + 1
            grid.CurrentRowIndex = 1
            Assert.True(Find(Of Button)(form, "updateStock").Enabled)
            grid(1, 2) = 4321
            ' Moving to row 2 ends the edit of row 1 before saving. No dialog means no error, and
            ' the service must then report 4321 for product index 1.
            grid.CurrentRowIndex = 2
            Find(Of Button)(form, "updateStock").PerformClick()
            Assert.Empty(dialogs.Seen)
            Assert.Equal(4321, service.GetAllProducts()(1).Stock)
        End Using
    End Sub

End Class
