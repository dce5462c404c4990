Imports CFxUI

''' <summary>
''' The CFxUI handheld client through its own forms and classes, against the SQL Server and web
''' host stand-ins. Each test starts on a device without local databases.
''' </summary>
<Collection("StandIns")> _
Public Class CFxUITests

    ''' <summary>
    ''' xUnit creates a new instance of the class for each test, so this constructor runs before
    ''' every test. Device.Clean deletes both local database files, so no test sees data left by an
    ''' earlier one.
    ''' </summary>
    Public Sub New()
        Device.Clean()
    End Sub

    ''' <summary>
    ''' The device as initialising and choosing the employee leave it.
    ''' </summary>
    Private Shared Sub Initialise(ByVal employee As Integer)
        ' Sets the device up without driving InitForm, for tests that start from a chosen
        ' employee. The later calls read what the earlier ones create. The employee given here is
        ' the one MainForm shows; for example, 2 gives "Sales  Hanako Suzuki".
        Dim db As New SQLCEData
        db.RDAInitDB()
        db.RDAPullDB()
        db.CreateStateTable()
        db.ReplDb()
        db.SetEmployee(employee)
    End Sub

    ''' <summary>
    ''' Shows the form, clicks cmdReset and answers every message box with OK. It returns the texts
    ''' of the boxes shown, in order, so a caller can check how many appeared.
    ''' </summary>
    Private Shared Function Initialising(ByVal form As InitForm) As List(Of String)
        form.Show()
        Return Answering(DialogResult.OK, Sub() Find(Of Button)(form, "cmdReset").PerformClick())
    End Function

    <Fact>
    Public Sub InitialisePullsTheEmployeesAndBuildsTheStatusTable()
        Using form As New InitForm
            ' Assert.Equal compares the two sequences element by element, so a second message box
            ' or a changed text fails this line.
            Assert.Equal({"同期していないデータは全て失われます"}, Initialising(form))
            Dim posts As ComboBox = Find(Of ComboBox)(form, "lstPost")
            Assert.True(posts.Visible)
            ' The departments are sorted before they are compared, so the test does not depend on
            ' the order the bound table holds them in.
            Assert.Equal({"Accounting", "Sales", "Shipping"}, CType(posts.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Post"))).OrderBy(Function(p) p))
            ' The department that binding selects has its names listed at once.
            Assert.True(Find(Of ComboBox)(form, "lstName").Visible)
            ' The expected names come from EmployeeManager for the department currently shown in
            ' lstPost. This check therefore holds whichever department the binding selects first.
            Assert.Equal(New EmployeeManager().GetEmployeeList(posts.Text).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Name"))), CType(Find(Of ComboBox)(form, "lstName").DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Name"))))
        End Using
        ' The pulled employees can still be read after the form is disposed; employee 3 is looked
        ' up by its ID.
        Assert.Equal("Jiro Tanaka", New Employee(3).Name)
        ' No status row yet: GetStatus gives Nothing (and zeros only when it cannot read the table).
        Assert.Null(New SQLCEData().GetStatus())
    End Sub

    <Fact>
    Public Sub PickingAPostListsItsEmployeesAndPickingOneReplicatesAndStoresIt()
        Using form As New InitForm
            Initialising(form)
            Dim posts As ComboBox = Find(Of ComboBox)(form, "lstPost")
            Dim names As ComboBox = Find(Of ComboBox)(form, "lstName")
            ' Selecting two departments in turn checks that lstName is rebound on every change,
            ' not only on the first.
            posts.SelectedValue = "Shipping"
            posts.SelectedValue = "Sales"
            Assert.Equal({"Taro Yamada", "Hanako Suzuki"}, CType(names.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Name"))))
            ' Value 2 is Hanako Suzuki, the ID that the status row must hold after cmdInit.
            names.SelectedValue = 2
            ' cmdInit is expected to finish without showing a message box and to close the form.
            Assert.Empty(Answering(DialogResult.OK, Sub() Find(Of Button)(form, "cmdInit").PerformClick()))
            Assert.True(form.IsDisposed)
        End Using
        ' These checks read the local database after the form is gone. They show that the chosen
        ' employee was stored and that three customers were replicated.
        Assert.Equal(2, New SQLCEData().GetStatus().EmpID)
        Assert.Equal(3, New Customer().GetCustomers().Rows.Count)
    End Sub

    <Fact>
    Public Sub MainScreenShowsTheEmployeeAndTheCustomers()
        Initialise(2)
        Using main As New MainForm
            main.Show()
            ' The handler is called through reflection instead of waiting for a focus event, so
            ' the label and the list are read after it has run.
            Raise(main, "MainForm_GotFocus")
            ' The label joins the department and the name with two spaces.
            Assert.Equal("Sales  Hanako Suzuki", Find(Of Label)(main, "lblEmployeeName").Text)
            Dim customers As ComboBox = Find(Of ComboBox)(main, "lstCustomers")
            Assert.True(customers.Visible)
            Assert.Equal({"Sakura Trading", "Minato Foods", "Kita Stores"}, CType(customers.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("CustomerName"))))
            ' Another employee chosen takes the place of the first; a reset leaves none.
            Call New SQLCEData().SetEmployee(4)
            Raise(main, "MainForm_GotFocus")
            Assert.Equal("Accounting  Keiko Sato", Find(Of Label)(main, "lblEmployeeName").Text)
            ' Rebuilding the state table drops the chosen employee. The test expects the next
            ' GotFocus to hide the label, the customer list and cmdOrder.
            Call New SQLCEData().CreateStateTable()
            Raise(main, "MainForm_GotFocus")
            Assert.False(Find(Of Label)(main, "lblEmployeeName").Visible)
            Assert.False(customers.Visible)
            Assert.False(Find(Of Button)(main, "cmdOrder").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub OrderScreenListsTheProducts()
        Initialise(2)
        Using order As New OrderForm
            order.Show()
            Dim products As ComboBox = Find(Of ComboBox)(order, "lstProducts")
            Assert.True(products.Visible)
            ' The expected products come from the web service's GetAllProducts over SOAP, with an
            ' empty body. They must match the bound list in the same order.
            Assert.Equal(EntryPoint("GetAllProducts", "", "Product", "ProductName"), CType(products.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("ProductName"))))
        End Using
    End Sub

    <Fact>
    Public Sub AReplicationErrorShowsTheErrorsOfTheException()
        Dim shown As List(Of String) = Nothing
        ' Unreachable points SqlCeServer at port 1 with a two-second connect timeout, so ReplDb
        ' fails quickly. Answering records the text of each message box the failure shows.
        Unreachable(Sub() shown = Answering(DialogResult.OK, Sub() Call New SQLCEData().ReplDb()))
        ' Exactly one box is expected. Its text starts with a carriage return and an "Error Code:"
        ' line and also holds a "Message   :" line.
        Assert.StartsWith(vbCr & " Error Code: ", Assert.Single(shown))
        Assert.Contains(vbCr & " Message   : ", shown(0))
    End Sub

End Class
