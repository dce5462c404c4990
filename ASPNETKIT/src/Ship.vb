' Loads one order's header, its product lines and its summed price from SQL Server in the
' constructor, then exposes them through read-only properties. The connection string is read from
' the web application's state under CONNECTION_STRING, so the class needs a live HttpContext.
' Three commands run in turn on one connection: the header row, then the detail rows into a table
' built by CreateDataTable, then the total. Each reader is closed before the next command runs,
' and the connection is closed in Finally even if a read throws.
Imports System
Imports System.Web
Imports System.Data
Imports System.Data.SqlClient

Public Class Ship
	Private OrderID_ As String
	Private OrderDate_ As DateTime
	Private ShipDate_ As DateTime
	Private CustomerName_ As String
	Private Address_ As String
	Private Post_ As String
	Private ContactName_ As String
	Private Phone_ As String
	Private Fax_ As String
	Private OrderDetail_ As DataTable
	Private TotalPrice_ As Decimal
	Private EmployeeInCharge_ As String
	Private EmployeeOfOrder_ As String

	''' <summary>
	''' Column order matches the detail query, because the constructor fills each row by index 0 to
	''' 2.
	''' </summary>
	Private Function CreateDataTable() As DataTable
		Dim dt As New DataTable("OrderDetails")
		dt.Columns.Add(New DataColumn("ProductID", GetType(Integer)))
		dt.Columns.Add(New DataColumn("ProductName", GetType(String)))
		dt.Columns.Add(New DataColumn("Quantity", GetType(Integer)))
		Return dt
	End Function

	''' <summary>
	''' If no order matches, the header fields keep their defaults (Nothing for strings,
	''' DateTime.MinValue for dates), while the detail table is still created, empty.
	''' </summary>
	Public Sub New(ByVal OrderID As Guid)
		Dim CONNECTION_STRING As String = CType(HttpContext.Current.Application("CONNECTION_STRING"), String)
		Dim connection As New SqlConnection(CONNECTION_STRING)
		Dim commandOrder As New SqlCommand( _
			"SELECT OrderID, OrderDate, ShipDate, CustomerName, Address, Customers.Post, " & _
			"ContactName, Customers.Phone, Customers.Fax , Employees.Name As EmployeeOfOrder, E2.Name As EmployeeInCharge " & _
			"FROM Orders INNER JOIN Customers ON Orders.CustomerID = Customers.CustomerID " & _
			"INNER JOIN Employees ON Orders.EmployeeID = Employees.EmployeeID " & _
			"INNER JOIN Employees E2 ON Customers.EmployeeID = E2.EmployeeID " & _
			"WHERE OrderID = @orderID", connection)
		' Each command gets its own @orderID parameter holding the same Guid; the three commands
		' share only the connection.
		commandOrder.Parameters.Add("@orderID", OrderID)

		Dim commandOrderDetail As New SqlCommand( _
			"SELECT [Order Details].ProductID, ProductName, Quantity FROM [Order Details] " & _
			"INNER JOIN Products ON [Order Details].ProductID = Products.ProductID " & _
			"WHERE OrderID = @orderID", connection)
		commandOrderDetail.Parameters.Add("@orderID", OrderID)
		connection.Open()
		Try
			' SingleRow fetches at most the first matching row. Every column read here must be
			' non-null, since GetString and GetDateTime throw on DBNull. E2 is the employee linked
			' to the customer, and the other Employees join is the employee linked to the order.
			Dim reader As SqlDataReader = commandOrder.ExecuteReader(CommandBehavior.SingleRow)
			If reader.Read() Then
				' The Guid is kept as its standard hyphenated string form.
				OrderID_ = reader.GetGuid(0).ToString()
				OrderDate_ = reader.GetDateTime(1)
				ShipDate_ = reader.GetDateTime(2)
				CustomerName_ = reader.GetString(3)
				Address_ = reader.GetString(4)
				Post_ = reader.GetString(5)
				ContactName_ = reader.GetString(6)
				Phone_ = reader.GetString(7)
				Fax_ = reader.GetString(8)
				EmployeeOfOrder_ = reader.GetString(9)
				EmployeeInCharge_ = reader.GetString(10)
			End If
			' The reader must be closed before the next ExecuteReader, because a connection
			' without multiple active result sets allows only one open reader at a time.
			reader.Close()
			Dim readerOrderDetail As SqlDataReader = commandOrderDetail.ExecuteReader()
			OrderDetail_ = CreateDataTable()
			While readerOrderDetail.Read()
				Dim row As DataRow = OrderDetail_.NewRow()
				row(0) = readerOrderDetail.GetInt32(0)
				row(1) = readerOrderDetail.GetString(1)
				row(2) = readerOrderDetail.GetInt32(2)
				OrderDetail_.Rows.Add(row)
			End While
			readerOrderDetail.Close()
			' The total is the sum of the lines' prices, as the bill has it.
			Dim commandTotal As New SqlCommand("SELECT SUM(Quantity * Price) FROM [Order Details] WHERE OrderID = @orderID", connection)
			commandTotal.Parameters.Add("@orderID", OrderID)
			Dim total As Object = commandTotal.ExecuteScalar()
			' SUM yields NULL when the order has no lines, so TotalPrice_ then stays 0. For
			' example, lines of 2 at 150 and 1 at 300 give 600.
			If Not IsDBNull(total) Then TotalPrice_ = CDec(total)
		Finally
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
	''' <summary>
	''' Returns the table held by this object rather than a copy, so a caller's edits show up in
	''' later reads of this property.
	''' </summary>
	Public ReadOnly Property OrderDetail() As DataTable
		Get
			Return OrderDetail_
		End Get
	End Property
	Public ReadOnly Property ShipDate() As DateTime
		Get
			Return ShipDate_
		End Get
	End Property
	Public ReadOnly Property TotalPrice() As Decimal
		Get
			Return TotalPrice_
		End Get
	End Property

	Public ReadOnly Property EmployeeInCharge() As String
		Get
			Return EmployeeInCharge_
		End Get
	End Property

	Public ReadOnly Property EmployeeOfOrder() As String
		Get
			Return EmployeeOfOrder_
		End Get
	End Property


End Class
