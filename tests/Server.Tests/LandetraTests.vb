Imports LANDETRA
Imports LANDETRA.ASPNETKITDataSetTableAdapters

''' <summary>
''' LANDETRA's dataset and adapters on the SQL Server stand-in, with ALVITRO's CreateNewOrder.
''' </summary>
<Collection("StandIns")> _
Public Class LandetraTests

    ''' <summary>
    ''' An order the database already holds, with a ship date and two detail lines.
    ''' AdaptersFillTheirTables reads it.
    ''' </summary>
    Private Shared ReadOnly SampleOrder As New Guid("10433b39-0fd1-4de8-85bb-23676268d26b")

    ''' <summary>
    ''' The shared constructor runs once, before the class is first used, so every adapter created
    ''' by these tests reads the connection string set here. The settings object is reached by
    ''' reflection through the type name LANDETRA.Settings.
    ''' </summary>
    Shared Sub New()
        ' A test run has no program config for Mono's settings provider to read, so the
        ' connection string that the programs' config files give is set here.
        Dim settings As Configuration.SettingsBase = CType(GetType(ASPNETKITDataSet).Assembly.GetType("LANDETRA.Settings").GetProperty("Default").GetValue(Nothing), Configuration.SettingsBase)
        ' The port is StandIns.SqlPort, so the adapters talk to the SQL server process that the
        ' StandIns fixture started or found listening.
        settings("ASPNETKITConnectionString") = "Data Source=127.0.0.1," & StandIns.SqlPort & ";Initial Catalog=ASPNETKIT;User ID=sa;Password=ASPNETKIT"
    End Sub

    ''' <summary>
    ''' Builds the XML that CreateNewOrder reads: customer 2 and employee 2, product 1 at 120.5 with
    ''' the given quantity, and one unit of a second product at 420. The second product defaults to
    ''' 5, while passing 1 repeats product 1. The returned string is parsed as a Guid by the
    ''' callers.
    ''' </summary>
    Private Shared Function CreateOrder(ByVal quantity As Integer, Optional ByVal second As Integer = 5) As String
        Dim doc As New Xml.XmlDocument
        doc.LoadXml("<NewOrder><CustomerID>2</CustomerID><EmployeeID>2</EmployeeID>" & _
            "<OrderItem ProductID=""1"" Quantity=""" & quantity & """ Price=""120.5"" />" & _
            "<OrderItem ProductID=""" & second & """ Quantity=""1"" Price=""420"" /></NewOrder>")
        Return New ASPNETKITDataSet().CreateNewOrder(doc)
    End Function

    <Fact>
    Public Sub AdaptersFillTheirTables()
        Dim data As New ASPNETKITDataSet
        Call New OrderInfoTableAdapter().Fill(data.OrderInfo)
        Call New CustomersTableAdapter().Fill(data.Customers)
        Call New EmployeesTableAdapter().Fill(data.Employees)
        Call New ProductsTableAdapter().Fill(data.Products)
        Call New StockTableAdapter().Fill(data.Stock)
        ' This Fill takes an order ID, so only the lines of SampleOrder are loaded. That is why
        ' exactly two are expected.
        Call New OrderDetailTableAdapter().Fill(data.OrderDetail, SampleOrder)
        Dim order As ASPNETKITDataSet.OrderInfoRow = data.OrderInfo.FindByオーダーID(SampleOrder)
        Assert.False(order.Is出荷日Null)
        Assert.Contains(data.Customers.Rows.Cast(Of ASPNETKITDataSet.CustomersRow), Function(c) c.CustomerName = order.顧客名)
        Assert.Equal(2, data.OrderDetail.Count)
        ' The stored subtotal of a line must equal its quantity times its unit price.
        Assert.Equal(data.OrderDetail(0).数量 * data.OrderDetail(0).単価, data.OrderDetail(0).小計)
        Assert.NotEmpty(data.Employees)
        ' Each product is expected to have one stock row.
        Assert.Equal(data.Products.Count, data.Stock.Count)
    End Sub

    <Fact>
    Public Sub CreateNewOrderStoresTheLinesAndDeductsStock()
        ' The stock is read before the order so the deduction can be checked against it, whatever
        ' earlier tests left.
        Dim stock As Integer = New ProductsTableAdapter().GetData().FindBy商品ID(1).在庫
        Dim id As String = CreateOrder(4)
        Dim lines As ASPNETKITDataSet.OrderDetailDataTable = New OrderDetailTableAdapter().GetData(New Guid(id))
        Assert.Equal(2, lines.Count)
        ' With quantity 4, the two lines sum to 4 × 120.5 + 420 = 902.
        Assert.Equal(4 * 120.5D + 420D, CDec(lines.Compute("SUM(小計)", Nothing)))
        Assert.Equal(stock - 4, New ProductsTableAdapter().GetData().FindBy商品ID(1).在庫)
        ' A newly created order has no ship date yet.
        Assert.True(New OrderInfoTableAdapter().GetData().FindByオーダーID(New Guid(id)).Is出荷日Null)
        ' A product on two lines fails the second line: nothing of the order is kept.
        Dim orders As Integer = New OrderInfoTableAdapter().GetData().Count
        ' CreateOrder(4, 1) puts product 1 on both lines. The test expects a SqlException, with
        ' the order count and the stock both left as they were, so no part of the failed order
        ' remains.
        Assert.ThrowsAny(Of Data.SqlClient.SqlException)(Function() CreateOrder(4, 1))
        Assert.Equal(orders, New OrderInfoTableAdapter().GetData().Count)
        Assert.Equal(stock - 4, New ProductsTableAdapter().GetData().FindBy商品ID(1).在庫)
    End Sub

    <Fact>
    Public Sub ShipAndBillDatesTheOrderOnce()
        Dim id As String = CreateOrder(1)
        Dim data As New ASPNETKITDataSet
        data.ShipAndBill(id)
        Dim first As ASPNETKITDataSet.OrderInfoRow = New OrderInfoTableAdapter().GetData().FindByオーダーID(New Guid(id))
        ' The 20 ms pause means a second call that dated the order again would most likely store a
        ' different time. Equal dates then show the second call left them unchanged.
        Threading.Thread.Sleep(20)
        data.ShipAndBill(id)
        Dim second As ASPNETKITDataSet.OrderInfoRow = New OrderInfoTableAdapter().GetData().FindByオーダーID(New Guid(id))
        Assert.Equal(first.出荷日, second.出荷日)
        Assert.Equal(first.請求日, second.請求日)
        ' An ID that is not a GUID is expected to raise FormatException.
        Assert.Throws(Of FormatException)(Sub() data.ShipAndBill("not an order"))
    End Sub

End Class
