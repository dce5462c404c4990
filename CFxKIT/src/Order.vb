' Builds, loads and saves customer orders in the local SQL Server CE database reached through
' SQLCEData.SubscriptionCon. OrderManager is the entry point. CreateOrder pairs the status
' object's customer and employee with a DetailsCollection of lines, and SaveOrder writes that
' Order as one Orders row plus one Order Details row per line. GetOrder rebuilds an Order by
' reading its lines back by OrderID. SQL CE errors are shown through SQLCEData.ShowErrors rather
' than thrown to the caller.
Imports System.Data.Common
Imports System.Data.SqlServerCe

Public Class OrderManager
     ''' <summary>
     ''' Copies the status object's current CustomerID and EmployeeID into the new Order and keeps
     ''' the given details collection as the same instance.
     ''' </summary>
     Public Shared Function CreateOrder(ByVal stat As StatusData, ByVal details As DetailsCollection) As Order
          Return New Order(stat.CustomerID, stat.EmployeeID, details)
     End Function

     ''' <summary>
     ''' Only the order's lines are loaded, from Order Details by OrderID; the Orders header row is
     ''' not read.
     ''' </summary>
     Public Shared Function GetOrder(ByVal oid As System.Guid) As Order
          Return New Order(oid)
     End Function

     ''' <summary>
     ''' Returns OrderID and OrderDate for every order of the customer, or Nothing after a
     ''' SqlCeException. Fill opens and closes the connection as needed, so there is no explicit
     ''' Open here.
     ''' </summary>
     Public Shared Function GetOrderHistory(ByVal cid As Integer) As DataTable
          Dim data As New SQLCEData
          Dim selectsql As String
          selectsql = _
            "SELECT OrderID,OrderDate " & _
             "FROM Orders " & _
             "WHERE CustomerID=?"
          Dim da As SqlCeDataAdapter = New SqlCeDataAdapter(selectsql, data.SubscriptionCon)
          ' SQL CE placeholders are positional, so this single parameter binds to the one ? in the
          ' WHERE clause.
          Dim cidParam As SqlCeParameter = da.SelectCommand.CreateParameter()
          cidParam.DbType = DbType.Int32
          cidParam.Value = cid
          da.SelectCommand.Parameters.Add(cidParam)
          Dim dt As New DataTable("OrderHistory")
          Try
               da.Fill(dt)
          Catch ex As SqlCeException
               SQLCEData.ShowErrors(ex)
               Return Nothing
          End Try
          Return dt
     End Function

     ''' <summary>
     ''' Inserts the order header, then one Order Details row per line, all in one transaction on
     ''' one connection. Errors are shown to the user rather than thrown to the caller.
     ''' </summary>
     Public Shared Sub SaveOrder(ByVal OrderInfo As Order)
          Dim data As New SQLCEData
          Dim con As SqlCeConnection = data.SubscriptionCon
          Dim tran As SqlCeTransaction = Nothing
          Try
               Dim cmd As SqlCeCommand
               Dim reader As SqlCeDataReader
               ' One timestamp serves both as the inserted OrderDate and as the key for finding
               ' the new row, because NEWID() creates the OrderID inside the database and
               ' ExecuteNonQuery returns no value for it. An order saved at 10:15:30 is read back
               ' by that exact DateTime.
               Dim OrderDate As DateTime = DateTime.Now
               Dim SeqParam As SqlCeParameter
               cmd = con.CreateCommand
               ' The three parameters must be added in the order CustomerID, EmployeeID, OrderDate
               ' to match the ? marks.
               cmd.CommandText = "INSERT INTO Orders (OrderID,CustomerID,EmployeeID,OrderDate) VALUES(NEWID(),?,?,?)"
               Dim param As SqlCeParameter
               param = cmd.CreateParameter
               param.SqlDbType = SqlDbType.Int
               param.Value = OrderInfo.CustomerID
               cmd.Parameters.Add(param)
               param = cmd.CreateParameter
               param.SqlDbType = SqlDbType.Int
               param.Value = OrderInfo.EmployeeID
               cmd.Parameters.Add(param)
               param = cmd.CreateParameter
               param.SqlDbType = SqlDbType.DateTime
               param.Value = OrderDate
               cmd.Parameters.Add(param)
               Dim seqcmd As SqlCeCommand = con.CreateCommand
               seqcmd.CommandText = "SELECT OrderID From Orders WHERE OrderDate = ?"
               SeqParam = seqcmd.CreateParameter()
               SeqParam.SqlDbType = SqlDbType.DateTime
               SeqParam.Value = OrderDate
               seqcmd.Parameters.Add(SeqParam)
               ' Both commands join one transaction, so the lookup sees the uncommitted header and
               ' a later failure rolls back the header and lines together.
               con.Open()
               tran = con.BeginTransaction()
               cmd.Transaction = tran
               seqcmd.Transaction = tran
               cmd.ExecuteNonQuery()
               reader = seqcmd.ExecuteReader()
               ' Only the first matching row is read.
               reader.Read()
               If reader.Item(0) Is Nothing Then
                    Throw New ApplicationException("注文登録時にエラーになりました")
               Else
                   Dim orderid As Guid = CType(reader.Item(0), Guid)
                    For Each det As Details In OrderInfo.OrderDetails
                         ' Each line gets its own command in the same transaction. With an empty
                         ' collection, the header is still committed with no lines.
                         Dim detcmd As SqlCeCommand = con.CreateCommand()
                         detcmd.Transaction = tran
                         ' The table name is quoted because it contains a space.
                         detcmd.CommandText = "INSERT INTO ""Order Details"" (OrderID,ProductID,Quantity,Price) VALUES (?,?,?,?)"
                         Dim param_2 As SqlCeParameter
                         param_2 = detcmd.CreateParameter()
                         param_2.DbType = DbType.Guid
                         param_2.Value = orderid
                         detcmd.Parameters.Add(param_2)
                         param_2 = detcmd.CreateParameter()
                         param_2.DbType = DbType.Int32
                         param_2.Value = det.ProductID
                         detcmd.Parameters.Add(param_2)
                         param_2 = detcmd.CreateParameter()
                         param_2.DbType = DbType.Int32
                         param_2.Value = det.Quantity
                         detcmd.Parameters.Add(param_2)
                         param_2 = detcmd.CreateParameter()
                         param_2.DbType = DbType.Decimal
                         param_2.Value = det.Price
                         detcmd.Parameters.Add(param_2)
                         detcmd.ExecuteNonQuery()
                         detcmd.Parameters.Clear()
                    Next
               End If
               tran.Commit()
          Catch ex As SqlCeException
               If Not tran Is Nothing Then tran.Rollback()
               SQLCEData.ShowErrors(ex)
               Return
          Catch ex As Exception
               If Not tran Is Nothing Then tran.Rollback()
               MessageBox.Show(ex.Message)
               Return
          Finally
               ' Runs on every path, including the early Return after an error.
               con.Close()
          End Try
          ' Reached only after a successful commit, since both catch blocks return.
          MessageBox.Show("注文が完了しました。同期を行ってください。")
     End Sub
End Class

''' <summary>
''' Carries CustomerID and EmployeeID through the inherited CustID and EmpID fields, plus an OrderID
''' and its lines. The first constructor leaves OID unassigned; SaveOrder never reads it, since the
''' database assigns the key.
''' </summary>
Public Class Order
     Inherits StatusData
     Private OID As Guid
     Private ODetails As DetailsCollection
     Public ReadOnly Property OrderDetails() As DetailsCollection
          Get
               Return ODetails
          End Get
     End Property
     Public ReadOnly Property OrderID() As System.Guid
          Get
               Return OID
          End Get
     End Property
     Public Sub New(ByVal cid As Integer, ByVal eid As Integer, ByVal details As DetailsCollection)
          CustID = cid
          EmpID = eid
          ODetails = details
     End Sub
     Public Sub New(ByVal oid As Guid)
          Me.OID = oid
          ODetails = New DetailsCollection(oid)
     End Sub
End Class

''' <summary>
''' Typed list of Details stored in CollectionBase's List. The Guid constructor fills it from Order
''' Details for one order. After a SqlCeException, the errors are shown and the collection may be
''' empty or only partly filled.
''' </summary>
Public Class DetailsCollection
     Inherits CollectionBase
     Sub New(ByVal id As Guid)
          Dim data As New SQLCEData
          Dim conn As SqlCeConnection = data.SubscriptionCon
          Dim cmd As SqlCeCommand = conn.CreateCommand
          cmd.CommandText = "SELECT ProductID,Quantity,price FROM ""Order Details"" WHERE OrderID = ?"
          Dim param As SqlCeParameter
          param = cmd.CreateParameter()
          param.DbType = DbType.Guid
          param.Value = id
          cmd.Parameters.Add(param)
          Try
               Dim det As Details
               Dim reader As SqlCeDataReader
               conn.Open()
               reader = cmd.ExecuteReader()
               While reader.Read()
                    det = New Details
                    ' Columns are read by position in SELECT order: ProductID, Quantity, price.
                    det.ProductID = CType(reader.Item(0), Integer)
                    det.Quantity = CType(reader.Item(1), Integer)
                    det.Price = CType(reader.Item(2), Decimal)
                    Me.List.Add(det)
               End While
          Catch ex As SqlCeException
               SQLCEData.ShowErrors(ex)
          Finally
               conn.Close()
          End Try
     End Sub
     ''' <summary>
     ''' Empty collection for a new order, filled through AddItem.
     ''' </summary>
     Sub New()
     End Sub
     ''' <summary>
     ''' Casts the stored entry back to Details; an index outside 0 to Count-1 throws.
     ''' </summary>
     Public Default ReadOnly Property Item(ByVal index As Integer) As Details
          Get
               Return CType(Me.List(index), Details)
          End Get
     End Property
     Public Sub AddItem(ByVal pid As Integer, ByVal qty As Integer, ByVal p As Decimal)
          List.Add(New Details(pid, qty, p))
     End Sub
End Class

''' <summary>
''' One order line holding product, quantity and price as given; no totals are computed here.
''' </summary>
Public Class Details
     Private OProductID As Integer
     Private OQuantity As Integer
     Private OPrice As Decimal

     Public Property ProductID() As Integer
          Get
               Return OProductID
          End Get
          Set(ByVal Value As Integer)
               OProductID = Value
          End Set
     End Property

     Public Property Quantity() As Integer
          Get
               Return OQuantity
          End Get
          Set(ByVal Value As Integer)
               OQuantity = Value
          End Set
     End Property

     Public Property Price() As Decimal
          Get
               Return OPrice
          End Get
          Set(ByVal Value As Decimal)
               OPrice = Value
          End Set
     End Property
     Public Sub New(ByVal pid As Integer, ByVal qty As Integer, ByVal p As Decimal)
          OProductID = pid
          OQuantity = qty
          OPrice = p
     End Sub
     Public Sub New()
     End Sub
End Class
