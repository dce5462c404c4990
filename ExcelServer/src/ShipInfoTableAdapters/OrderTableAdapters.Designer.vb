Namespace ShipInfoTableAdapters
    
    '''<summary>
    '''オーダーを顧客の情報とともに抽出する
    '''</summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.ComponentModel.DataObjectAttribute(true)>  _
    Public Class OrderTableAdapter
        Inherits System.ComponentModel.Component
        
        Private m_adapter As System.Data.SqlClient.SqlDataAdapter
        
        Private m_clearBeforeFill As Boolean = true
        
        Public Sub New()
            MyBase.New
            Me.m_adapter = New System.Data.SqlClient.SqlDataAdapter
            Me.m_adapter.SelectCommand = New System.Data.SqlClient.SqlCommand
            Me.m_adapter.SelectCommand.Connection = New System.Data.SqlClient.SqlConnection(Global.ExcelServer.Settings.Default.ASPNETKITConnectionString)
            Me.m_adapter.SelectCommand.CommandText = "SELECT Orders.OrderID, Orders.OrderDate, Orders.ShipDate, Customers.Address, Customers.CustomerName, Customers.ContactName, Customers.Phone, Customers.Fax "& _
                "FROM Orders INNER JOIN Customers ON Orders.CustomerID = Customers.CustomerID WHERE Orders.OrderID = @OrderID"
            Me.m_adapter.SelectCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OrderID", System.Data.SqlDbType.UniqueIdentifier))
        End Sub
        
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me.m_clearBeforeFill
            End Get
            Set
                Me.m_clearBeforeFill = value
            End Set
        End Property
        
        <System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As ShipInfo.OrderDataTable, ByVal OrderID As System.Guid) As Integer
            Me.m_adapter.SelectCommand.Parameters(0).Value = OrderID
            If (Me.m_clearBeforeFill = true) Then
                dataTable.Clear
            End If
            Return Me.m_adapter.Fill(dataTable)
        End Function
    End Class
    
    '''<summary>
    '''オーダーの明細を抽出する
    '''</summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.ComponentModel.DataObjectAttribute(true)>  _
    Public Class OrderDetailTableAdapter
        Inherits System.ComponentModel.Component
        
        Private m_adapter As System.Data.SqlClient.SqlDataAdapter
        
        Private m_clearBeforeFill As Boolean = true
        
        Public Sub New()
            MyBase.New
            Me.m_adapter = New System.Data.SqlClient.SqlDataAdapter
            Me.m_adapter.SelectCommand = New System.Data.SqlClient.SqlCommand
            Me.m_adapter.SelectCommand.Connection = New System.Data.SqlClient.SqlConnection(Global.ExcelServer.Settings.Default.ASPNETKITConnectionString)
            Me.m_adapter.SelectCommand.CommandText = "SELECT [Order Details].ProductID AS ProductId, Products.ProductName, [Order Details].Quantity, [Order Details].OrderID, [Order Details].Price AS UnitPrice, [Order Details].Quantity * [Order Details].Price AS TotalPrice "& _
                "FROM [Order Details] INNER JOIN Products ON [Order Details].ProductID = Products.ProductID WHERE [Order Details].OrderID = @OrderID"
            Me.m_adapter.SelectCommand.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OrderID", System.Data.SqlDbType.UniqueIdentifier))
        End Sub
        
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me.m_clearBeforeFill
            End Get
            Set
                Me.m_clearBeforeFill = value
            End Set
        End Property
        
        <System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As ShipInfo.OrderDetailDataTable, ByVal OrderID As System.Guid) As Integer
            Me.m_adapter.SelectCommand.Parameters(0).Value = OrderID
            If (Me.m_clearBeforeFill = true) Then
                dataTable.Clear
            End If
            Return Me.m_adapter.Fill(dataTable)
        End Function
    End Class
    
End Namespace
