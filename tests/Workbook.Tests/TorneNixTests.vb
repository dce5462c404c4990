Imports TorneNix.TALTANOR_WS

''' <summary>
''' Each test copies the TorneNix workbook into its own Host folder and plays a script. Cache files
''' written during one Host's plays stay available to its later plays.
''' </summary>
<Collection("StandIns")>
Public Class TorneNixTests

    Private Const Bin As String = "TorneNix/src/bin/Debug/net48"

    <Fact>
    Public Sub OrderSheetLoadsMasterDataFromTheServiceThenFromTheCacheAndConfirmsAnOrder()
        Using book As New Host(Bin, "TorneNix")
            ' B3 and C3 take customer 3 and employee 2, and B4 and C4 take product 4 and quantity
            ' 7, as the database checks confirm. After confirming, the sheet is left and activated
            ' again, and Yes answers the prompt.
            Dim output As String = book.Play("activate 注文フォーム", "type B3 3", "type C3 2", "type B4 4", "type C4 7",
                                             "click OrderConfirm", "type J6 x", "activate メニュー", "activate 注文フォーム", "answer Yes", "close")
            ' The first activation shows the master data with no message box, so that data came
            ' from the service.
            Assert.Contains("2:  |  |  |  | 1 | Sakura Trading | 1 | Taro Yamada | 1 | Green Tea 500ml", Host.After(output, "activate 注文フォーム"))
            Assert.DoesNotContain("message box", Host.After(output, "activate 注文フォーム"))
            Dim confirmed As String = Host.After(output, "click OrderConfirm")
            ' The label before the ID is 7 characters long, so the 36 characters after it are the
            ' order ID.
            Dim orderId As New Guid(confirmed.Substring(confirmed.IndexOf("注文番号 : ") + 7, 36))
            Dim order As DataRow = Host.Query("SELECT CustomerID, EmployeeID FROM Orders WHERE OrderID = @id", orderId).Rows(0)
            Assert.Equal({3, 2}, {CInt(order(0)), CInt(order(1))})
            Dim item As DataRow = Host.Query("SELECT ProductID, Quantity FROM [Order Details] WHERE OrderID = @id", orderId).Rows(0)
            Assert.Equal({4, 7}, {CInt(item(0)), CInt(item(1))})
            ' LastIndexOf selects the second activation. There the prompt appears, and after Yes,
            ' row 6 still lists product 5, so the lists come from the cache.
            Dim cached As String = output.Substring(output.LastIndexOf("> activate 注文フォーム"))
            Assert.Contains("message box: 顧客、社員、商品の各データが", cached)
            Assert.Contains("> answer Yes", cached)
            Assert.Contains("6:  |  |  |  |  |  |  |  | 5 | Miso Paste", cached)
        End Using
    End Sub

    <Fact>
    Public Sub StockSheetMarksTheEditedStockAndSavesIt()
        ' A random stock value is used so a value left over from an earlier run cannot pass by
        ' chance. Typing stock − 1 first makes the second edit a real change.
        Dim stock As Integer = New Random().Next(100, 10000)
        Using book As New Host(Bin, "TorneNix")
            Dim output As String = book.Play("activate 在庫メンテナンス", "type D3 " & stock - 1, "type D3 " & stock, "click UpdateStock", "close")
            Assert.Contains("3: 2 | Rice Crackers | 250 | " & stock & " #更新済み", Host.After(output, "type D3 " & stock))
            Assert.DoesNotContain("error", Host.After(output, "type D3 " & stock))
            ' After saving, the line ends right after the value, so the mark is cleared. The
            ' database must then hold the typed stock.
            Assert.Contains("3: 2 | Rice Crackers | 250 | " & stock & vbLf, Host.After(output, "click UpdateStock"))
            Assert.Equal(stock, CInt(Host.Query("SELECT Stock FROM Products WHERE ProductID = @id", 2).Rows(0)(0)))
        End Using
    End Sub

    <Fact>
    Public Sub BillShipSheetBillsAndShipsTheTickedOrderAndWritesTheDocuments()
        ' This proxy keeps its default Url and does not use StandIns.Url.
        Dim service As New TALTANOR_WebService
        Dim order As New Order With {.OrderId = Guid.NewGuid, .CustomerId = 2, .CustomerIdSpecified = True, .EmployeeId = 1, .EmployeeIdSpecified = True, .OrderDate = Date.Now,
                                     .Items = {New OrderItem With {.ProductId = 3, .ProductIdSpecified = True, .Quantity = 5, .Price = 98, .PriceSpecified = True}}}
        service.OrderConfirm(order)
        ' FindIndex gives a zero-based position, and adding 2 gives the sheet row. This assumes
        ' the sheet lists orders from row 2 in GetAllOrders order.
        Dim row As Integer = Array.FindIndex(service.GetAllOrders(), Function(o) o.OrderId = order.OrderId) + 2
        Using book As New Host(Bin, "TorneNix")
            Dim output As String = book.Play("activate 請求書・出庫指示書", "tick B" & row, "tick S" & row, "click BillShip", "close")
            Assert.Contains(row & ": " & order.OrderId.ToString & " | Minato Foods | Taro Yamada", Host.After(output, "activate 請求書・出庫指示書"))
            Assert.Contains("[ ] 請求 {B" & row & "}", Host.After(output, "activate 請求書・出庫指示書"))
            ' Once billed, the order's bill checkbox on that row is no longer shown.
            Assert.DoesNotContain("{B" & row & "}", Host.After(output, "click BillShip"))
            Dim dates As DataRow = Host.Query("SELECT BillDate, ShipDate FROM Orders WHERE OrderID = @id", order.OrderId).Rows(0)
            Assert.False(IsDBNull(dates(0)) OrElse IsDBNull(dates(1)))
            ' The documents are written into the Host folder, named by a prefix plus the order ID,
            ' beside the templates Host copied there.
            Dim bill As String = File.ReadAllText(Path.Combine(book.Folder, "請求" & order.OrderId.ToString & ".doc"))
            Assert.Contains("<b:CustomerName>Minato Foods</b:CustomerName>", bill)
            Assert.Contains("<td>Instant Ramen</td><td>5</td>", bill)
            Dim ship As String = File.ReadAllText(Path.Combine(book.Folder, "出荷指示" & order.OrderId.ToString & ".doc"))
            Assert.Contains("<s:OrderId>" & order.OrderId.ToString & "</s:OrderId>", ship)
            Assert.Contains("<td>3</td><td>Instant Ramen</td><td>5</td>", ship)
        End Using
    End Sub

    <Fact>
    Public Sub MenuButtonsSwitchSheets()
        Using book As New Host(Bin, "TorneNix")
            ' Saved with another sheet active, the workbook opens on that sheet.
            book.Play("activate 在庫メンテナンス", "save", "close")
            ' This second play starts from the workbook saved by the first. Each click's output
            ' must begin with the target sheet's name in brackets, and the menu is reactivated
            ' before each click.
            Dim output As String = book.Play("activate メニュー", "click GoOrderButton", "activate メニュー", "click GoStockButton", "activate メニュー", "click GoBillShipButton", "close")
            Assert.StartsWith("> click GoOrderButton" & vbLf & "[注文フォーム]", Host.After(output, "click GoOrderButton"))
            Assert.StartsWith("> click GoStockButton" & vbLf & "[在庫メンテナンス]", Host.After(output, "click GoStockButton"))
            Assert.StartsWith("> click GoBillShipButton" & vbLf & "[請求書・出庫指示書]", Host.After(output, "click GoBillShipButton"))
        End Using
    End Sub

End Class
