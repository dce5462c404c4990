' Caches the customer list (ID and name) in a shared DataSet and queries the database only while
' that cache is missing or empty, so later callers all receive the same object.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web

Public Class Customers
    Private Shared CustomersSet As DataSet


    Public Shared Function GetCustomers() As DataSet
        ' Once a set with tables exists, it is never reloaded, so customers added afterwards stay
        ' invisible for the life of the application domain.
        If CustomersSet Is Nothing OrElse CustomersSet.Tables().Count <= 0 Then
            Dim connection As New SqlConnection( _
            HttpContext.Current.Application("CONNECTION_STRING"))
            Dim command As New SqlCommand( _
            "SELECT CustomerId, CustomerName FROM Customers", connection)

            Dim dataAdapter As New SqlDataAdapter(command)
            Dim returnDataSet As New DataSet()
            ' Filled before it is shared, so a concurrent caller never gets a set being filled.
            connection.Open()
            Try
                dataAdapter.Fill(returnDataSet, "Customers")
            Finally
                connection.Close()
            End Try
            CustomersSet = returnDataSet
        End If
        Return CustomersSet
    End Function


End Class
