Namespace ASPNETKITDataSetTableAdapters
    
    '''<summary>
    '''全オーダーを担当者と顧客の情報とともに抽出する
    '''</summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.ComponentModel.DataObjectAttribute(true)>  _
    Public Class OrderInfoTableAdapter
        Inherits System.ComponentModel.Component
        
        Private m_adapter As System.Data.SqlClient.SqlDataAdapter
        
        Private m_clearBeforeFill As Boolean = true
        
        Public Sub New()
            MyBase.New
            Me.m_adapter = New System.Data.SqlClient.SqlDataAdapter
            Me.m_adapter.SelectCommand = New System.Data.SqlClient.SqlCommand
            Me.m_adapter.SelectCommand.Connection = New System.Data.SqlClient.SqlConnection(Global.LANDETRA.Settings.Default.ASPNETKITConnectionString)
            Me.m_adapter.SelectCommand.CommandText = "SELECT Orders.OrderID AS オーダーID, Employees.Name AS 担当者, Customers.CustomerName AS 顧客名, Orders.ShipDate AS 出荷日, Orders.BillDate AS 請求日, Customers.ContactName AS 顧客窓口, Customers.Address AS 住所, Customers.Phone AS 電話番号, Customers.Fax AS FAX "& _
                "FROM Orders INNER JOIN Employees ON Orders.EmployeeID = Employees.EmployeeID INNER JOIN Customers ON Orders.CustomerID = Customers.CustomerID"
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
        Public Overloads Overridable Function Fill(ByVal dataTable As ASPNETKITDataSet.OrderInfoDataTable) As Integer
            If (Me.m_clearBeforeFill = true) Then
                dataTable.Clear
            End If
            Return Me.m_adapter.Fill(dataTable)
        End Function
        
        <System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As ASPNETKITDataSet.OrderInfoDataTable
            Dim dataTable As ASPNETKITDataSet.OrderInfoDataTable = New ASPNETKITDataSet.OrderInfoDataTable
            Me.Fill(dataTable)
            Return dataTable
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
            Me.m_adapter.SelectCommand.Connection = New System.Data.SqlClient.SqlConnection(Global.LANDETRA.Settings.Default.ASPNETKITConnectionString)
            Me.m_adapter.SelectCommand.CommandText = "SELECT Products.ProductName AS 商品名, [Order Details].Quantity AS 数量, [Order Details].Price AS 単価, [Order Details].Quantity * [Order Details].Price AS 小計, [Order Details].ProductID AS 商品ID "& _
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
        Public Overloads Overridable Function Fill(ByVal dataTable As ASPNETKITDataSet.OrderDetailDataTable, ByVal OrderID As System.Guid) As Integer
            Me.m_adapter.SelectCommand.Parameters(0).Value = OrderID
            If (Me.m_clearBeforeFill = true) Then
                dataTable.Clear
            End If
            Return Me.m_adapter.Fill(dataTable)
        End Function
        
        <System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData(ByVal OrderID As System.Guid) As ASPNETKITDataSet.OrderDetailDataTable
            Dim dataTable As ASPNETKITDataSet.OrderDetailDataTable = New ASPNETKITDataSet.OrderDetailDataTable
            Me.Fill(dataTable, OrderID)
            Return dataTable
        End Function
    End Class
    
    '''<summary>
    '''全商品を抽出する
    '''</summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.ComponentModel.DataObjectAttribute(true)>  _
    Public Class ProductsTableAdapter
        Inherits System.ComponentModel.Component
        
        Private m_adapter As System.Data.SqlClient.SqlDataAdapter
        
        Private m_clearBeforeFill As Boolean = true
        
        Public Sub New()
            MyBase.New
            Me.m_adapter = New System.Data.SqlClient.SqlDataAdapter
            Me.m_adapter.SelectCommand = New System.Data.SqlClient.SqlCommand
            Me.m_adapter.SelectCommand.Connection = New System.Data.SqlClient.SqlConnection(Global.LANDETRA.Settings.Default.ASPNETKITConnectionString)
            Me.m_adapter.SelectCommand.CommandText = "SELECT ProductId AS 商品ID, ProductName AS 商品名, Price AS 単価, Stock AS 在庫 FROM Products"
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
        Public Overloads Overridable Function Fill(ByVal dataTable As ASPNETKITDataSet.ProductsDataTable) As Integer
            If (Me.m_clearBeforeFill = true) Then
                dataTable.Clear
            End If
            Return Me.m_adapter.Fill(dataTable)
        End Function
        
        <System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As ASPNETKITDataSet.ProductsDataTable
            Dim dataTable As ASPNETKITDataSet.ProductsDataTable = New ASPNETKITDataSet.ProductsDataTable
            Me.Fill(dataTable)
            Return dataTable
        End Function
    End Class
    
End Namespace
