' Loads one order's header and line items from the database when constructed, and exposes them as
' read-only values for a bill. The constructor runs two parameterised queries over one connection.
' The first reads the order joined to its customer. The second reads the order's lines joined to
' products; each line is copied into a table built by CreateDataTable and its subtotal is added to
' TotalPrice_. All state is set once in the constructor, and the properties only return it. An
' HTTP request must be active, since the connection string comes from application state.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web

Public Class Bill
    Private OrderID_ As String
    Private OrderDate_ As DateTime
    Private BillDate_ As DateTime
    Private CustomerName_ As String
    Private Address_ As String
    Private Post_ As String
    Private ContactName_ As String
    Private Phone_ As String
    Private Fax_ As String
    ''' <summary>
    ''' Filled row by row from the details query; its column positions must match both
    ''' CreateDataTable and the SELECT list.
    ''' </summary>
    Private OrderDetail_ As DataTable
    ''' <summary>
    ''' Starts at zero and accumulates each line's SubTotal, so an order with no lines gives 0.
    ''' </summary>
    Private TotalPrice_ As Decimal

    ''' <summary>
    ''' Columns follow the details SELECT order because the constructor fills rows by index 0 to 4,
    ''' not by name.
    ''' </summary>
    Private Function CreateDataTable() As DataTable
        Dim table As New DataTable("OrderDetails")
        table.Columns.Add(New DataColumn("ProductID", GetType(Integer)))
        table.Columns.Add(New DataColumn("ProductName", GetType(String)))
        table.Columns.Add(New DataColumn("Quantity", GetType(Integer)))
        table.Columns.Add(New DataColumn("Price", GetType(Decimal)))
        table.Columns.Add(New DataColumn("SubTotal", GetType(Decimal)))
        Return table
    End Function

    Sub New(ByVal OrderID As Guid)
        Dim connection As New SqlConnection( _
            HttpContext.Current.Application("CONNECTION_STRING"))

        Dim orderCommand As New SqlCommand( _
             "SELECT OrderID, OrderDate, BillDate, CustomerName, Address, Post, " & _
                "ContactName, Phone, Fax FROM Orders " & _
                "INNER JOIN Customers ON Orders.CustomerID = Customers.CustomerID " & _
                "WHERE OrderID = @orderID", connection)
        ' Both commands bind the same Guid, so the header and the lines always describe the same
        ' order.
        orderCommand.Parameters.Add("@orderID", OrderID)

        ' SubTotal is computed in SQL as Quantity times Price; for example, 3 units at 2.50 give
        ' 7.50, which is added to TotalPrice_.
        Dim orderDetailsCommand As New SqlCommand( _
               "SELECT [Order Details].ProductID, ProductName, Quantity, [Order Details].Price, Quantity * [Order Details].Price AS SubTotal " & _
               "FROM [Order Details] " & _
                "INNER JOIN Products ON [Order Details].ProductID = Products.ProductID " & _
                "WHERE OrderID = @orderID", connection)
        orderDetailsCommand.Parameters.Add("@orderID", OrderID)

        connection.Open()
        Try
        
            ' SingleRow reads at most one row; if no order matches, Read is False and every header
            ' field keeps its default: Nothing for strings and DateTime.MinValue for dates.
            Dim orderReader As SqlDataReader = orderCommand.ExecuteReader(CommandBehavior.SingleRow)
            If orderReader.Read Then
                OrderID_ = orderReader.GetGuid(0).ToString()
                OrderDate_ = orderReader.GetDateTime(1)
                ' GetDateTime throws on a NULL column, so a Bill can only be built for orders
                ' whose BillDate has already been set, as OrderManager.Bill does.
                BillDate_ = orderReader.GetDateTime(2)
                CustomerName_ = orderReader.GetString(3)
                Address_ = orderReader.GetString(4)
                Post_ = orderReader.GetString(5)
                ContactName_ = orderReader.GetString(6)
                Phone_ = orderReader.GetString(7)
                Fax_ = orderReader.GetString(8)
            End If
            ' Closed before the second query runs because the connection allows only one open
            ' reader at a time.
            orderReader.Close()

            Dim detailsReader As SqlDataReader = orderDetailsCommand.ExecuteReader
            Dim detailsRow As DataRow
            ' The table is created even when no lines exist, so after a successful constructor
            ' OrderDetail is an empty table rather than Nothing.
            OrderDetail_ = CreateDataTable()

            While detailsReader.Read()
                detailsRow = OrderDetail_.NewRow()
                detailsRow(0) = detailsReader.GetInt32(0)
                detailsRow(1) = detailsReader.GetString(1)
                detailsRow(2) = detailsReader.GetInt32(2)
                detailsRow(3) = detailsReader.GetDecimal(3)
                Dim subTotal As Decimal = detailsReader.GetDecimal(4)
                detailsRow(4) = subTotal
                TotalPrice_ += subTotal
                OrderDetail_.Rows.Add(detailsRow)
            End While

            detailsReader.Close()
        Finally
            ' Runs even if a read throws, so the connection is never left open by a failed load.
            connection.Close()
        End Try
    End Sub

    Public ReadOnly Property OrderID() As String
        Get
            Return OrderID_
        End Get
    End Property

    Public ReadOnly Property OrderDate() As DateTime
        Get
            Return OrderDate_
        End Get
    End Property

    Public ReadOnly Property Address() As String
        Get
            Return Address_
        End Get
    End Property

    Public ReadOnly Property CustomerName() As String
        Get
            Return CustomerName_
        End Get
    End Property

    Public ReadOnly Property Post() As String
        Get
            Return Post_
        End Get
    End Property
    Public ReadOnly Property ContactName() As String
        Get
            Return ContactName_
        End Get
    End Property
    Public ReadOnly Property Phone() As String
        Get
            Return Phone_
        End Get
    End Property
    Public ReadOnly Property Fax() As String
        Get
            Return Fax_
        End Get
    End Property
    Public ReadOnly Property OrderDetail() As DataTable
        Get
            Return OrderDetail_
        End Get
    End Property

    Public ReadOnly Property BillDate() As DateTime
        Get
            Return BillDate_
        End Get
    End Property

    Public ReadOnly Property TotalPrice() As Decimal
        Get
            Return TotalPrice_
        End Get
    End Property
End Class
