' Loads every row of the Customers table, six columns, into a DataTable named Customers over the
' subscription connection; on a fill error it reports through ShowErrors and returns Nothing.
Imports System.Data.SqlServerCe

Public Class Customer

    Public Function GetCustomers() As DataTable
        Dim CustomerDB As New SQLCEData
        Dim SQLSelect As String = "SELECT CustomerID,CustomerName,ContactName,Address,Phone,EmployeeID FROM Customers"
        Dim ada As New SqlCeDataAdapter( _
            SQLSelect, CustomerDB.SubscriptionCon)
        Dim dtbl As New DataTable("Customers")

        Try
            ada.Fill(dtbl)
        Catch ex As Exception
            SQLCEData.ShowErrors(ex)
            Return Nothing
        End Try

        Return dtbl
    End Function

End Class
