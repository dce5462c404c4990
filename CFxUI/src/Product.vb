''' <summary>
''' Loads every product row from the subscription database into a DataTable, returning Nothing after
''' showing the error if the fill fails.
''' </summary>
Public Class Product

    Public Function GetProducts() As DataTable
        Dim db As New SQLCEData

        Dim strSql As String = "SELECT ProductId,ProductName,Price,Stock FROM Products"
        Dim da As New SqlServerCe.SqlCeDataAdapter(strSql, db.SubscriptionCon)
        Dim dt As New DataTable("Products")

        Try
            ' Fill opens the closed connection itself and closes it again.
            da.Fill(dt)
        Catch e As Exception
            SQLCEData.ShowErrors(e)
            Return Nothing
        Finally
            da.Dispose()
            db.LocalCon.Dispose()
            db.SubscriptionCon.Dispose()
        End Try

        Return dt
    End Function

End Class
