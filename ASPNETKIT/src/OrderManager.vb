' Wraps the order queries and updates: listing orders, reading one order's lines, stamping ship
' and bill dates, and saving a new order with its lines. Each method opens its own connection from
' the application-state connection string and closes it in a Finally block, so no state is kept
' between calls. The Bill method stamps BillDate, which the Bill class needs before it can read an
' order.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web

Public Class OrderManager

    Public Function GetOrderList() As DataSet
        Dim connection As New SqlConnection( _
            HttpContext.Current.Application("CONNECTION_STRING"))
        ' Inner joins leave out orders whose employee or customer row is missing; Name here is the
        ' employee's name.
        Dim command As New SqlCommand( _
        "SELECT OrderID, CustomerName, Name, OrderDate, ShipDate, BillDate " & _
           "FROM Employees " & _
                "INNER JOIN Orders ON Employees.EmployeeID = Orders.EmployeeID " & _
                "INNER JOIN Customers ON Orders.CustomerID = Customers.CustomerID", connection)
        Dim dataAdapter As New SqlDataAdapter(command)
        Dim returnDataSet As New DataSet()
        connection.Open()
        Try
            dataAdapter.Fill(returnDataSet, "Orders")
        Finally
            connection.Close()
        End Try
        Return returnDataSet
    End Function

    Public Function GetOrderDetails(ByVal orderID As Guid) As DataSet
        Dim connection As New SqlConnection( _
            HttpContext.Current.Application("CONNECTION_STRING"))
        ' Unlike the query in the Bill class, this one returns no SubTotal column.
        Dim command As New SqlCommand("SELECT [Order Details].ProductID, ProductName, Quantity, [Order Details].Price " & _
               "FROM [Order Details] " & _
                "INNER JOIN Products ON [Order Details].ProductID = Products.ProductID " & _
                "WHERE OrderID = @orderID", connection)
        Dim dataAdapter As New SqlDataAdapter(command)
        Dim returnDataSet As New DataSet()
        command.Parameters.Add("@orderID", orderID)
        connection.Open()
        Try
            dataAdapter.Fill(returnDataSet, "Order Details")
        Finally
            connection.Close()
        End Try
        Return returnDataSet
    End Function

    Public sub Ship(ByVal OrderID As Guid)
        Dim connection As New SqlConnection( _
            HttpContext.Current.Application("CONNECTION_STRING"))
        ' The IS NULL test keeps the first ship date. A repeat call, or an unknown OrderID,
        ' updates no rows and raises no error.
        Dim command As New SqlCommand( _
        "UPDATE Orders SET ShipDate = GETDATE() WHERE (ShipDate IS NULL) and (OrderID = @orderID)", connection)
        command.Parameters.Add("@orderID", OrderID)
        connection.Open()
        Try
            command.ExecuteNonQuery()
        Finally
            connection.Close()
        End Try
    End Sub

    Public Sub Bill(ByVal OrderID As Guid)
        Dim connection As New SqlConnection( _
            HttpContext.Current.Application("CONNECTION_STRING"))
        ' Uses the same guard as Ship, so BillDate records only the first billing; after it is
        ' set, the Bill class can load the order.
        Dim command As New SqlCommand( _
        "UPDATE Orders SET BillDate = GETDATE() WHERE (BillDate IS NULL) and (OrderID = @orderID)", connection)
        command.Parameters.Add("@orderID", OrderID)
        connection.Open()
        Try
            command.ExecuteNonQuery()
        Finally
            connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Sends only rows in the Added state, orders and details in one transaction. The command
    ''' builders derive their INSERT statements from each SELECT column list, so every column listed
    ''' must exist in the typed tables.
    ''' </summary>
    Public Sub OrderConfirm(ByVal Orders_ As Orders)

        Dim connection As New SqlConnection( _
            HttpContext.Current.Application("CONNECTION_STRING"))
        Dim command As New SqlCommand( _
        "SELECT OrderID, CustomerID, EmployeeID, OrderDate FROM Orders", connection)

        Dim dataAdapter As New SqlDataAdapter(command)
        Dim commandBuilder As New SqlCommandBuilder(dataAdapter)
        
        Dim detailsAdapter As New SqlDataAdapter( _
            New SqlCommand( _
        "SELECT OrderID, ProductID, Quantity, Price FROM [Order Details]", connection))
        Dim detailsCommandBuilder As New SqlCommandBuilder(detailsAdapter)

        ' Brackets let the generated INSERT name the [Order Details] table, whose name contains a
        ' space.
        detailsCommandBuilder.QuotePrefix = "["
        detailsCommandBuilder.QuoteSuffix = "]"

        connection.Open()
        ' The commands the builders make take the transaction of the select commands.
        Dim transaction As SqlTransaction = connection.BeginTransaction()
        dataAdapter.SelectCommand.Transaction = transaction
        detailsAdapter.SelectCommand.Transaction = transaction

        Try
            ' Orders are inserted before details, so the order rows already exist inside the
            ' transaction when their lines are written.
            dataAdapter.Update(Orders_.Orders.Select(Nothing, Nothing, DataViewRowState.Added))
            detailsAdapter.Update(Orders_.Order_Details.Select(Nothing, Nothing, DataViewRowState.Added))
            ' Commit is reached only after both updates succeed; any exception rolls back both
            ' tables and is rethrown to the caller.
            transaction.Commit()
        Catch
            transaction.Rollback()
            Throw
        Finally
            connection.Close()
        End Try

    End Sub

End Class
