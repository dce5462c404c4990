' Wraps a TALTANOR_WS.Product with an ordered quantity and a selection flag, and passes the
' product's id, name and price through read-only properties. Quantity and SubTotal read from the
' wrapped product, so Product must be set before they are used.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel

Public Class OrderLine

#Region "フィールド"
    Private _product As TALTANOR_WS.Product
    Private _quantity As Integer
    Private _isOrder As Boolean
    Private _subTotal As Double
#End Region
#Region "プロパティ"
    Public Property Product() As TALTANOR_WS.Product
        Get
            Return _product
        End Get
        Set(ByVal value As TALTANOR_WS.Product)
            _product = value
        End Set
    End Property
    Public ReadOnly Property ProductId() As Integer
        Get
            Return _product.ProductId
        End Get
    End Property
    Public ReadOnly Property ProductName() As String
        Get
            Return _product.ProductName
        End Get
    End Property
    Public Property Quantity() As Integer
        Get
            Return _quantity
        End Get
        Set(ByVal value As Integer)
            ' If value exceeds stock, an error box is shown and the earlier quantity is kept. For
            ' example, with stock 5, setting 7 leaves the quantity unchanged, while setting 5 is
            ' accepted.
            If value > _product.Stock Then
                MessageBox.Show("在庫以上の発注はできません。", "サンプル受発注システム", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                _quantity = value
            End If
        End Set
    End Property
    Public ReadOnly Property Price() As Double
        Get
            Return _product.Price
        End Get
    End Property
    Public Property IsOrder() As Boolean
        Get
            Return _isOrder
        End Get
        Set(ByVal value As Boolean)
            _isOrder = value
        End Set
    End Property
    Public ReadOnly Property SubTotal() As Double
        Get
            ' Worked out again on each read from the current price, so price 120 with quantity 3
            ' gives 360.
            Return _product.Price * _quantity
        End Get
    End Property
#End Region

End Class
