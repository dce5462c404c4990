Imports System.Xml.Serialization

Namespace TALTANOR_WS

    ''' <summary>
    ''' The messages of the TALTANOR_WebService, in the shapes and the XML namespace that its
    ''' client proxies read. A value with a Specified flag goes on the wire only when the flag is set.
    ''' </summary>
    <XmlType([Namespace]:=TALTANOR_WebService.DataModel)> _
    Public Class Product
        ''' <summary>
        ''' GetAllProducts fills every field from the Products table, while SetProductsStock reads
        ''' only ProductId and Stock from each incoming Product, so ProductName and Price may be
        ''' left out by callers of that method.
        ''' </summary>
        Public ProductId As Integer
        Public ProductName As String
        Public Price As Double
        Public Stock As Integer
    End Class

    <XmlType([Namespace]:=TALTANOR_WebService.DataModel)> _
    Public Class OrderItem
        Public ProductId As Integer
        Public Price As Double
        Public ProductName As String
        Public Quantity As Integer
        ''' <summary>
        ''' SubTotal is computed by the service's Items function as Price times Quantity and is
        ''' never read from a table: Price 2.5 and Quantity 4 give 10. Both stay 0 when the source
        ''' table has no Price column.
        ''' </summary>
        Public SubTotal As Double
    End Class

    <XmlType([Namespace]:=TALTANOR_WebService.DataModel)> _
    Public Class Ship
        Public EmployeeInCharge As String
        Public EmployeeOfOrder As String
        ''' <summary>
        ''' The Guid is the same key that the Ship and Bill web methods take, so a client can echo
        ''' it back unchanged.
        ''' </summary>
        Public OrderId As Guid
        Public CustomerName As String
        Public CustomerAddress As String
        Public CustomerTel As String
        Public CustomerFax As String
        Public Items() As OrderItem
    End Class

    <XmlType([Namespace]:=TALTANOR_WebService.DataModel)> _
    Public Class Bill
        Public OrderId As Guid
        Public CustomerName As String
        ''' <summary>
        ''' Unlike the Double prices on the items, the total is a Decimal and is copied from the
        ''' Bill document rather than summed from Items.
        ''' </summary>
        Public TotalPrice As Decimal
        Public Items() As OrderItem
    End Class

    <XmlType([Namespace]:=TALTANOR_WebService.DataModel)> _
    Public Class BillAndShipReturn
        Public Bills() As Bill
        Public Ships() As Ship
    End Class

    <XmlType([Namespace]:=TALTANOR_WebService.DataModel)> _
    Public Class BillAndShip
        ''' <summary>
        ''' ShipAndBill skips a missing array and returns an empty one in its place, so either list
        ''' may be omitted by the caller.
        ''' </summary>
        Public IDsToBill() As Guid
        Public IDsToShip() As Guid
    End Class

    <XmlType([Namespace]:=TALTANOR_WebService.DataModel)> _
    Public Class Order
        Public OrderId As Guid
        ''' <summary>
        ''' CustomerId and EmployeeId are read only by OrderConfirm. GetAllOrders fills in the names
        ''' instead and leaves both ids at 0.
        ''' </summary>
        Public CustomerId As Integer
        Public CustomerName As String
        Public EmployeeId As Integer
        Public EmployeeName As String
        Public OrderDate As Date
        Public ShipDate As Date
        ''' <summary>
        ''' GetAllOrders sets this flag to False when the ShipDate column is DBNull, and then
        ''' ShipDate keeps its default value. OrderConfirm ignores both the date and the flag and
        ''' stores no ship date.
        ''' </summary>
        <XmlIgnore()> Public ShipDateSpecified As Boolean
        Public BillDate As Date
        <XmlIgnore()> Public BillDateSpecified As Boolean
        ''' <summary>
        ''' Each array element is written as "Item" rather than under the type name, so renaming it
        ''' changes the XML that clients parse.
        ''' </summary>
        <XmlArrayItem("Item")> Public Items() As OrderItem
    End Class

    <XmlType([Namespace]:=TALTANOR_WebService.DataModel)> _
    Public Class Customer
        Public CustomerId As Integer
        Public CustomerName As String
    End Class

    <XmlType([Namespace]:=TALTANOR_WebService.DataModel)> _
    Public Class Employee
        Public EmployeeId As Integer
        Public EmployeeName As String
    End Class

    <XmlType([Namespace]:=TALTANOR_WebService.DataModel)> _
    Public Class MasterData
        ''' <summary>
        ''' GetAllMasterData fills all three arrays in one call, and the products come from the same
        ''' mapping GetAllProducts uses.
        ''' </summary>
        Public Products() As Product
        Public Employees() As Employee
        Public Customers() As Customer
    End Class

End Namespace
