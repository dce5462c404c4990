''' <summary>
''' Returns a DataTable of customer summary columns, including EmployeeID, read through the
''' subscription connection rather than the local one.
''' </summary>
Public Class CustomerManager
    Public Function GetCustomers() As DataTable
        Dim db As New SQLCEData()
        Dim sql As String = "SELECT CustomerID,CustomerName,ContactName,Address,Phone,EmployeeID FROM Customers"

        Dim da As New SqlServerCe.SqlCeDataAdapter(sql, db.SubscriptionCon)

        Dim dt As New DataTable("Customers")

        Try
            da.Fill(dt)
        Catch ex As Exception
            ' Nothing signals failure, so callers must check for it.
            dt = Nothing
        End Try

        Return dt
    End Function
End Class
