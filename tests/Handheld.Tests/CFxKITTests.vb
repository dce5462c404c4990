Imports CFxKIT

''' <summary>
''' The CFxKIT handheld client through its own forms and classes, against the SQL Server and web
''' host stand-ins. Each test starts on a device without local databases.
''' </summary>
<Collection("StandIns")> _
Public Class CFxKITTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so Device.Clean runs before every
    ''' test and no test sees local databases left by an earlier one.
    ''' </summary>
    Public Sub New()
        Device.Clean()
    End Sub

    ''' <summary>
    ''' The device as initialising and choosing the employee leave it.
    ''' </summary>
    Private Shared Sub Initialise(ByVal employee As Integer)
        ' Tests that start on MainForm call this instead of driving InitForm. The steps keep a
        ' fixed order: both RDA calls first, then CreateStateTable and ReplDb, and SetEmployee
        ' last, once the state table has been created.
        Dim db As New SQLCEData
        Dim st As New StatusManager
        db.RDAInitDB()
        db.RDAPullDB()
        st.CreateStateTable()
        db.ReplDb()
        st.SetEmployee(employee)
    End Sub

    ''' <summary>
    ''' The form is shown before cmdInit is clicked. The result is the list Answering returns for
    ''' the click, answered with OK.
    ''' </summary>
    Private Shared Function Initialising(ByVal form As InitForm) As List(Of String)
        form.Show()
        Return Answering(DialogResult.OK, Sub() Find(Of Button)(form, "cmdInit").PerformClick())
    End Function

    <Fact>
    Public Sub InitialisePullsTheEmployeesAndBuildsTheStatusTable()
        Using form As New InitForm
            ' Exactly one string is expected in the list during initialisation.
            Assert.Equal({"同期していないデータは全て失われます"}, Initialising(form))
            Dim posts As ComboBox = Find(Of ComboBox)(form, "lstPost")
            Assert.True(posts.Visible)
            ' The posts are sorted before comparing, so the test does not depend on the row order
            ' of the bound DataTable.
            Assert.Equal({"Accounting", "Sales", "Shipping"}, CType(posts.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Post"))).OrderBy(Function(p) p))
            ' The post that binding selects has its names listed at once.
            Assert.True(Find(Of ComboBox)(form, "lstName").Visible)
            ' lstName must hold the same names, in the same order, that GetEmployeeList returns
            ' for whichever post the binding left in posts.Text.
            Assert.Equal(CType(New EmployeeManager().GetEmployeeList(posts.Text), DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Name"))), CType(Find(Of ComboBox)(form, "lstName").DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Name"))))
        End Using
        Assert.Equal("Jiro Tanaka", New Employee(3).Name)
        Assert.True(New SQLCEData().DoesTableExist("Status"))
        ' No employee has been chosen yet, so EmployeeID reads 0.
        Assert.Equal(0, New StatusData().EmployeeID)
    End Sub

    <Fact>
    Public Sub PickingAPostListsItsEmployeesAndPickingOneReplicatesAndStoresIt()
        Using form As New InitForm
            Initialising(form)
            Dim posts As ComboBox = Find(Of ComboBox)(form, "lstPost")
            Dim names As ComboBox = Find(Of ComboBox)(form, "lstName")
            ' Choosing Shipping and then Sales changes the post at least once, so lstName is
            ' refilled by a change of selection and not only by the first binding.
            posts.SelectedValue = "Shipping"
            posts.SelectedValue = "Sales"
            Assert.Equal({"Taro Yamada", "Hanako Suzuki"}, CType(names.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Name"))))
            ' lstName is selected by value. Here 2 is the employee id that the test later expects
            ' to find stored.
            names.SelectedValue = 2
            ' Setting the employee is expected to show nothing and to close the form.
            Assert.Empty(Answering(DialogResult.OK, Sub() Find(Of Button)(form, "cmdSet").PerformClick()))
            Assert.True(form.IsDisposed)
        End Using
        Assert.Equal(2, New StatusData().EmployeeID)
        Assert.Equal(3, New CustomerManager().GetCustomers().Rows.Count)
    End Sub

    <Fact>
    Public Sub MainScreenShowsTheEmployeeAndTheCustomers()
        Initialise(2)
        Using main As New MainForm
            main.Show()
            ' The test calls the handler named MainForm_Activated directly rather than relying on
            ' Show to raise it.
            Raise(main, "MainForm_Activated")
            ' The label joins the post and the name with two spaces.
            Assert.Equal("Sales  Hanako Suzuki", Find(Of Label)(main, "lblEmployeeName").Text)
            Dim customers As ComboBox = Find(Of ComboBox)(main, "lstCustomers")
            Assert.True(customers.Visible)
            Assert.Equal({"Sakura Trading", "Minato Foods", "Kita Stores"}, CType(customers.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("CustomerName"))))
        End Using
    End Sub

    <Fact>
    Public Sub AnOrderOfTwoProductsIsSavedShowsInTheHistoryAndReachesTheServerOnSynchronise()
        Initialise(2)
        Using main As New MainForm
            main.Show()
            Raise(main, "MainForm_Activated")
            Find(Of ComboBox)(main, "lstCustomers").SelectedValue = 2
            Find(Of Button)(main, "cmdOrder").PerformClick()
            ' Single fails unless cmdOrder left exactly one OrderForm open.
            Using order As OrderForm = Application.OpenForms.OfType(Of OrderForm)().Single()
                Dim products As ComboBox = Find(Of ComboBox)(order, "lstProducts")
                Dim quantity As NumericUpDown = Find(Of NumericUpDown)(order, "intQty")
                ' Two lines are added: product 1 with quantity 2, and product 3 with quantity 5.
                For Each line As Integer() In {New Integer() {1, 2}, New Integer() {3, 5}}
                    products.SelectedValue = line(0)
                    quantity.Value = line(1)
                    Find(Of Button)(order, "btnAdd").PerformClick()
                Next
                Assert.Equal({"注文が完了しました。同期を行ってください。"}, Answering(DialogResult.OK, Sub() Find(Of Button)(order, "btnOrder").PerformClick()))
            End Using
            Dim id As Guid
            Using history As New OrderForm
                history.Show()
                Find(Of TabControl)(history, "TabControl1").SelectedIndex = 1
                Dim orders As ListBox = Find(Of ListBox)(history, "lstOrder")
                ' The empty filter takes every row. Sorting by OrderDate DESC puts the order just
                ' saved first.
                id = CType(CType(orders.DataSource, DataView).Table.Select("", "OrderDate DESC")(0)("OrderID"), Guid)
                orders.SelectedValue = id
                Dim lines As DetailsCollection = CType(Find(Of DataGrid)(history, "DataGrid2").DataSource, DetailsCollection)
                ' Each entry is ProductID, Quantity and Price joined by spaces. For example, "1 2
                ' 120.5" is product 1, quantity 2, price 120.5.
                Assert.Equal({"1 2 120.5", "3 5 98"}, lines.Cast(Of Details)().Select(Function(d) d.ProductID & " " & d.Quantity & " " & d.Price))
                Find(Of TabControl)(history, "TabControl1").SelectedIndex = 2
                ' Choosing product 3 on the catalogue tab must load an image.
                Find(Of ComboBox)(history, "lstCatalogProducts").SelectedValue = 3
                Assert.NotNull(Find(Of PictureBox)(history, "PictureBox1").Image)
            End Using
            Assert.Equal({"SQL Server との同期が完了しました。"}, Answering(DialogResult.OK, Sub() Find(Of Button)(main, "cmdSync").PerformClick()))
            ' The server must list the order with customer 2 (Minato Foods) and employee 2 (Hanako
            ' Suzuki), as chosen above.
            Assert.Contains(id.ToString & " Minato Foods Hanako Suzuki", EntryPoint("GetAllOrders", "", "Order", "OrderId", "CustomerName", "EmployeeName"))
            ' The orderID element is in the services namespace, as the proxy's GetOrderDetails
            ' sends it. The lines are sorted because the server's order is not assumed.
            Assert.Equal({"1 2 120.5", "3 5 98"}, EntryPoint("GetOrderDetails", "<orderID xmlns=""urn:fentelix:zenvorix:services"">" & id.ToString & "</orderID>", "OrderItem", "ProductId", "Quantity", "Price").OrderBy(Function(s) s))
        End Using
    End Sub

    <Fact>
    Public Sub AnOrderWithAProductTwiceIsNotSaved()
        Initialise(2)
        ' The count for customer 3 is taken beforehand, so the check at the end proves that no
        ' order row was added.
        Dim before As Integer = OrderManager.GetOrderHistory(3).Rows.Count
        Using main As New MainForm
            main.Show()
            Raise(main, "MainForm_Activated")
            Find(Of ComboBox)(main, "lstCustomers").SelectedValue = 3
            Find(Of Button)(main, "cmdOrder").PerformClick()
            Using order As OrderForm = Application.OpenForms.OfType(Of OrderForm)().Single()
                Find(Of ComboBox)(order, "lstProducts").SelectedValue = 1
                Find(Of NumericUpDown)(order, "intQty").Value = 2
                Find(Of Button)(order, "btnAdd").PerformClick()
                ' Clicking btnAdd twice adds product 1 twice. Saving must then fail with one
                ' message that starts with a carriage return and " Error Code: ".
                Find(Of Button)(order, "btnAdd").PerformClick()
                Dim shown As List(Of String) = Answering(DialogResult.OK, Sub() Find(Of Button)(order, "btnOrder").PerformClick())
                Assert.StartsWith(vbCr & " Error Code: ", Assert.Single(shown))
            End Using
        End Using
        Assert.Equal(before, OrderManager.GetOrderHistory(3).Rows.Count)
    End Sub

    <Fact>
    Public Sub AReplicationErrorShowsTheErrorsOfTheException()
        Initialise(2)
        Dim shown As List(Of String) = Nothing
        Using main As New MainForm
            main.Show()
            ' The sync click runs inside Unreachable. Because shown is assigned inside the lambda,
            ' it can be read after the Using block ends.
            Unreachable(Sub() shown = Answering(DialogResult.OK, Sub() Find(Of Button)(main, "cmdSync").PerformClick()))
        End Using
        ' Only the first message is checked. It must contain both the error-code part and the
        ' message part.
        Assert.StartsWith(vbCr & " Error Code: ", shown(0))
        Assert.Contains(vbCr & " Message   : ", shown(0))
    End Sub

End Class
