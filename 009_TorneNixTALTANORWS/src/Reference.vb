Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' The XML namespace must match the one the service uses. If it differs, elements are not
''' matched and fields deserialize as defaults.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:fentelix:taltanor:datamodel"),  _
 System.SerializableAttribute()>  _
Public Class Product
    
    Public ProductId As Integer
    
    Public ProductName As String
    
    Public Price As Double
    
    Public Stock As Integer
End Class

<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:fentelix:taltanor:datamodel"),  _
 System.SerializableAttribute()>  _
Public Class Ship
    
    Public EmployeeInCharge As String
    
    Public EmployeeOfOrder As String
    
    Public OrderId As System.Guid
    
    Public CustomerName As String
    
    Public CustomerAddress As String
    
    Public CustomerTel As String
    
    Public CustomerFax As String
    
    ''' <summary>
    ''' When the element is absent from the XML, this array stays Nothing rather than empty, so
    ''' callers must handle Nothing.
    ''' </summary>
    Public Items() As OrderItem
End Class

<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:fentelix:taltanor:datamodel"),  _
 System.SerializableAttribute()>  _
Public Class OrderItem
    
    Public ProductId As Integer
    
    ''' <summary>
    ''' XmlSerializer writes ProductId only when this flag is True, and sets it True when the
    ''' element arrives. A ProductId assigned without setting the flag is left out of the
    ''' request.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public ProductIdSpecified As Boolean
    
    Public ProductName As String
    
    Public Quantity As Integer
    
    Public Price As Double
    
    ''' <summary>
    ''' Without this flag set to True, Price is dropped from the outgoing XML even when it is
    ''' non-zero.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public PriceSpecified As Boolean
    
    Public SubTotal As Double
    
    ''' <summary>
    ''' Same rule as PriceSpecified. When the reply omits SubTotal, this stays False and
    ''' SubTotal reads 0.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public SubTotalSpecified As Boolean
End Class

<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:fentelix:taltanor:datamodel"),  _
 System.SerializableAttribute()>  _
Public Class Bill
    
    Public OrderId As System.Guid
    
    Public CustomerName As String
    
    ''' <summary>
    ''' TotalPrice is Decimal while the OrderItem amounts are Double. Option Strict Off lets the
    ''' conversion happen implicitly.
    ''' </summary>
    Public TotalPrice As Decimal
    
    Public Items() As OrderItem
End Class

<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:fentelix:taltanor:datamodel"),  _
 System.SerializableAttribute()>  _
Public Class BillAndShipReturn
    
    Public Bills() As Bill
    
    Public Ships() As Ship
End Class

<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:fentelix:taltanor:datamodel"),  _
 System.SerializableAttribute()>  _
Public Class BillAndShip
    
    ''' <summary>
    ''' Order ids to bill and ship go as two separate lists. The reply's Bills and Ships arrays
    ''' are separate lists as well.
    ''' </summary>
    Public IDsToBill() As System.Guid
    
    Public IDsToShip() As System.Guid
End Class

<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:fentelix:taltanor:datamodel"),  _
 System.SerializableAttribute()>  _
Public Class Order
    
    Public OrderId As System.Guid
    
    Public CustomerId As Integer
    
    ''' <summary>
    ''' CustomerId and EmployeeId are omitted unless their flags are True, so the service cannot
    ''' tell a missing id from an id of 0 unless the flag is checked.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public CustomerIdSpecified As Boolean
    
    Public CustomerName As String
    
    Public EmployeeId As Integer
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public EmployeeIdSpecified As Boolean
    
    Public EmployeeName As String
    
    Public OrderDate As Date
    
    Public ShipDate As Date
    
    ''' <summary>
    ''' OrderDate has no matching flag, so it is always serialized, even when never assigned.
    ''' ShipDate and BillDate are sent only when these flags are True.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public ShipDateSpecified As Boolean
    
    Public BillDate As Date
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public BillDateSpecified As Boolean
    
    ''' <summary>
    ''' The elements inside Items are named "Item" here. The Items arrays on Ship and Bill use
    ''' the serializer's default element name, so the two shapes are not interchangeable on the
    ''' wire.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Item")>  _
    Public Items() As OrderItem
End Class

<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:fentelix:taltanor:datamodel"),  _
 System.SerializableAttribute()>  _
Public Class Customer
    
    Public CustomerId As Integer
    
    Public CustomerName As String
End Class

<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:fentelix:taltanor:datamodel"),  _
 System.SerializableAttribute()>  _
Public Class Employee
    
    Public EmployeeId As Integer
    
    Public EmployeeName As String
End Class

<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:fentelix:taltanor:datamodel"),  _
 System.SerializableAttribute()>  _
Public Class MasterData
    
    Public Products() As Product
    
    Public Employees() As Employee
    
    Public Customers() As Customer
End Class

Public Delegate Sub GetAllMasterDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllMasterDataCompletedEventArgs)

Public Delegate Sub GetAllProductsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllProductsCompletedEventArgs)

Public Delegate Sub GetAllOrdersCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllOrdersCompletedEventArgs)

Public Delegate Sub GetOrderDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrderDetailsCompletedEventArgs)

''' <summary>
''' OrderConfirm returns no value, so its handler gets the plain AsyncCompletedEventArgs with no
''' Result.
''' </summary>
Public Delegate Sub OrderConfirmCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

Public Delegate Sub ShipAndBillCompletedEventHandler(ByVal sender As Object, ByVal e As ShipAndBillCompletedEventArgs)

Public Delegate Sub ShipCompletedEventHandler(ByVal sender As Object, ByVal e As ShipCompletedEventArgs)

Public Delegate Sub BillCompletedEventHandler(ByVal sender As Object, ByVal e As BillCompletedEventArgs)

''' <summary>
''' SetProductsStock also returns nothing, so there is no typed result.
''' </summary>
Public Delegate Sub SetProductsStockCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

Public Delegate Sub testCompletedEventHandler(ByVal sender As Object, ByVal e As testCompletedEventArgs)

Public Class GetAllMasterDataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' This is Friend, so only code in this assembly builds these arguments.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As MasterData
        Get
            ' This throws when the call failed or was cancelled. Check Error and Cancelled
            ' before reading Result.
            Me.RaiseExceptionIfNecessary
            ' The call's return value is always the first element of results.
            Return CType(Me.results(0),MasterData)
        End Get
    End Property
End Class

Public Class GetAllOrdersCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Order()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Order())
        End Get
    End Property
End Class

Public Class GetOrderDetailsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As OrderItem()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),OrderItem())
        End Get
    End Property
End Class

Public Class ShipAndBillCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As BillAndShipReturn
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),BillAndShipReturn)
        End Get
    End Property
End Class

Public Class ShipCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Ship
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Ship)
        End Get
    End Property
End Class

Public Class BillCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Bill
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Bill)
        End Get
    End Property
End Class
