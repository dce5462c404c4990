	
Partial Public Class ASPNETKITDataSet


    Public Function CreateNewOrder(ByVal doc As Xml.XmlDocument) As String
        ' create a brand new connection
        Dim oConn As New System.Data.SqlClient.SqlConnection()

        ' get the connection string from the application settings
        oConn.ConnectionString = Settings.Default.ASPNETKITConnectionString

        ' create the command object
        Dim oCmd As New System.Data.SqlClient.SqlCommand("CreateNewOrder", oConn)

        ' flag it as a stored proc
        oCmd.CommandType = CommandType.StoredProcedure

        ' one input parameter holding the order XML
        Dim pInputInfo As System.Data.SqlClient.SqlParameter
        pInputInfo = oCmd.Parameters.Add("@NewOrderInfo", SqlDbType.Xml)
        ' InnerXml sends the document as markup text, which the Xml parameter type makes the
        ' server parse.
        pInputInfo.Value = doc.InnerXml

        ' open the connection 
        oConn.Open()

        Dim s As String
        Try
            ' the stored procedure returns the new order's value
            s = CStr(oCmd.ExecuteScalar)
        Finally
            ' close the connection 
            oConn.Close()
        End Try
        ' When the procedure returns no row, CStr yields Nothing and the caller receives Nothing.
        Return s

    End Function


    ''' <summary>
    ''' Only orders with no ship date are changed, so a repeat call or an unknown ID changes nothing
    ''' and raises no error.
    ''' </summary>
    Public Sub ShipAndBill(ByVal orderID As String)
        ' create a brand new connection
        Dim oConn As New System.Data.SqlClient.SqlConnection()

        ' get the connection string from the application settings
        oConn.ConnectionString = Settings.Default.ASPNETKITConnectionString

        ' create the command object with an in-line SQL statement
        Dim oCmd As New System.Data.SqlClient.SqlCommand("UPDATE Orders SET ShipDate = GETDATE(), BillDate = GETDATE() WHERE (ShipDate IS NULL) and (OrderID = @orderID)", oConn)

        ' It's not a stored procedure
        oCmd.CommandType = CommandType.Text

        ' Add ensures that the parameter's data type matches the SQL column
        Dim pOrderID As System.Data.SqlClient.SqlParameter
        pOrderID = oCmd.Parameters.Add("@orderID", SqlDbType.UniqueIdentifier)
        ' New Guid throws on a string that is not a GUID, and this happens before any connection
        ' is opened.
        pOrderID.Value = New Guid(orderID)

        ' open the connection 
        oConn.Open()

        Try
            ' even though we are calling ExecuteNonQuery, we don't need a 
            ' rows affected value
            oCmd.ExecuteNonQuery()
        Finally
            ' close the connection 
            oConn.Close()
        End Try

    End Sub


End Class
	
	
