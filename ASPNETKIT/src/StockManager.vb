' Reads the product list and changes stock counts in the Products table, opening a fresh
' connection on each call from the connection string in the web application's state. GetProducts
' fills a disconnected DataSet, while AddStock and SetStock each run one UPDATE and close their
' connection in Finally.
Imports System
Imports System.Web
Imports System.Data
Imports System.Data.SqlClient

Public Class StockManager
	Public Function GetProducts() As DataSet
		Dim CONNECTION_STRING As String = CType(HttpContext.Current.Application("CONNECTION_STRING"), String)
		Dim connection As New SqlConnection(CONNECTION_STRING)
		Dim command As New SqlCommand("SELECT ProductId, ProductName, Price, Stock FROM Products", connection)
		Dim adapter As New SqlDataAdapter(command)
		Dim dataset As New DataSet()
		connection.Open()
		Try
			' The DataSet table is named Products and stays usable after the connection closes.
			adapter.Fill(dataset, "Products")
		Finally
			connection.Close()
		End Try
		Return dataset
	End Function

	Public Sub AddStock(ByVal ProductID As Integer, ByVal Count As Integer)
		Dim CONNECTION_STRING As String = CType(HttpContext.Current.Application("CONNECTION_STRING"), String)
		Dim Connection As New SqlConnection(CONNECTION_STRING)
		' Adding inside the UPDATE applies Count to the stored value; a negative Count lowers
		' stock, and an unknown ProductID updates no row without raising an error.
		Dim Command As New SqlCommand("UPDATE Products SET Stock = Stock + @count WHERE ProductID = @productID", Connection)
		Command.Parameters.Add("@count", Count)
		Command.Parameters.Add("@productID", ProductID)
		Connection.Open()
		Try
			Command.ExecuteNonQuery()
		Finally
			Connection.Close()
		End Try

	End Sub

	Public Sub SetStock(ByVal ProductID As Integer, ByVal count As Integer)
		Dim CONNECTION_STRING As String = CType(HttpContext.Current.Application("CONNECTION_STRING"), String)
		Dim Connection As New SqlConnection(CONNECTION_STRING)
		' Overwrites the stored value outright, unlike AddStock.
		Dim Command As New SqlCommand("UPDATE Products SET Stock = @count WHERE ProductID = @productID", Connection)
		Command.Parameters.Add("@count", count)
		Command.Parameters.Add("@productID", ProductID)
		Connection.Open()
		Try
			Command.ExecuteNonQuery()
		Finally
			Connection.Close()
		End Try
	End Sub

End Class
