Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace TALTANOR_WS

    ''' <summary>
    ''' Every record type uses this same XML namespace, and it must match the service's schema, or
    ''' elements in replies are not recognised and fields stay at their defaults.
    ''' </summary>
    <System.SerializableAttribute()> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:taltanor:datamodel")> _
    Public Class Product

        Public ProductId As Integer

        Public ProductName As String

        Public Price As Double

        Public Stock As Integer
    End Class

    <System.SerializableAttribute()> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:taltanor:datamodel")> _
    Public Class Ship

        Public EmployeeInCharge As String

        Public EmployeeOfOrder As String

        Public OrderId As System.Guid

        Public CustomerName As String

        Public CustomerAddress As String

        Public CustomerTel As String

        Public CustomerFax As String

        Public Items() As OrderItem
    End Class

    <System.SerializableAttribute()> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:taltanor:datamodel")> _
    Public Class OrderItem

        Public ProductId As Integer

        ''' <summary>
        ''' While False, XmlSerializer leaves ProductId out of the request even if it is set, so set
        ''' both together. On a reply it is True only if the element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public ProductIdSpecified As Boolean

        Public ProductName As String

        Public Quantity As Integer

        Public Price As Double

        ''' <summary>
        ''' Price is sent only while this is True. Quantity has no such flag and is always written,
        ''' 0 included.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public PriceSpecified As Boolean

        Public SubTotal As Double

        ''' <summary>
        ''' SubTotal is omitted unless this is True, even when SubTotal holds a nonzero value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public SubTotalSpecified As Boolean
    End Class

    <System.SerializableAttribute()> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:taltanor:datamodel")> _
    Public Class Bill

        Public OrderId As System.Guid

        Public CustomerName As String

        ''' <summary>
        ''' This is Decimal while OrderItem amounts are Double, so totalling items into it needs an
        ''' explicit conversion.
        ''' </summary>
        Public TotalPrice As Decimal

        Public Items() As OrderItem
    End Class

    <System.SerializableAttribute()> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:taltanor:datamodel")> _
    Public Class BillAndShipReturn

        Public Bills() As Bill

        Public Ships() As Ship
    End Class

    <System.SerializableAttribute()> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:taltanor:datamodel")> _
    Public Class BillAndShip

        ''' <summary>
        ''' XmlSerializer omits a Nothing array entirely, so a missing list and an empty list may
        ''' look alike to the service.
        ''' </summary>
        Public IDsToBill() As System.Guid

        Public IDsToShip() As System.Guid
    End Class

    <System.SerializableAttribute()> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:taltanor:datamodel")> _
    Public Class Order

        ''' <summary>
        ''' This is always serialized, and an OrderId that was never assigned is sent as Guid.Empty.
        ''' </summary>
        Public OrderId As System.Guid

        Public CustomerId As Integer

        ''' <summary>
        ''' CustomerId and EmployeeId go out only when their Specified flags are True, so an Order
        ''' built without setting them carries neither ID.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public CustomerIdSpecified As Boolean

        Public CustomerName As String

        Public EmployeeId As Integer

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public EmployeeIdSpecified As Boolean

        Public EmployeeName As String

        Public OrderDate As Date

        Public ShipDate As Date

        ''' <summary>
        ''' ShipDate and BillDate stay out of the XML until these flags are True. OrderDate has no
        ''' flag and is always sent, as Date.MinValue if never assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public ShipDateSpecified As Boolean

        Public BillDate As Date

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public BillDateSpecified As Boolean

        ''' <summary>
        ''' Each array entry is written as an "Item" element rather than "OrderItem".
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Item")> _
        Public Items() As OrderItem
    End Class

    <System.SerializableAttribute()> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:taltanor:datamodel")> _
    Public Class Customer

        Public CustomerId As Integer

        Public CustomerName As String
    End Class

    <System.SerializableAttribute()> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:taltanor:datamodel")> _
    Public Class Employee

        Public EmployeeId As Integer

        Public EmployeeName As String
    End Class

    <System.SerializableAttribute()> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:taltanor:datamodel")> _
    Public Class MasterData

        Public Products() As Product

        Public Employees() As Employee

        Public Customers() As Customer
    End Class

    Public Delegate Sub GetAllMasterDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllMasterDataCompletedEventArgs)

    ''' <summary>
    ''' This holds the outcome of the asynchronous GetAllMasterData call. The reply object sits at
    ''' results(0).
    ''' </summary>
    Public Class GetAllMasterDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' This is Friend, so only this assembly builds these args. The results array must carry
        ''' the reply at index 0.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As MasterData
            Get
                ' This throws if the call failed (the error is wrapped) or was cancelled, so check
                ' Error and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary()
                ' The cast fails at run time if results(0) is not MasterData.
                Return CType(Me.results(0), MasterData)
            End Get
        End Property
    End Class

    Public Delegate Sub GetAllOrdersCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllOrdersCompletedEventArgs)

    Public Class GetAllOrdersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Order()
            Get
                ' As with every Result here, reading it after a failure or a cancellation throws
                ' instead of returning Nothing.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Order())
            End Get
        End Property
    End Class

    Public Delegate Sub GetAllProductsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllProductsCompletedEventArgs)

    Public Delegate Sub GetOrderDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrderDetailsCompletedEventArgs)

    Public Class GetOrderDetailsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As OrderItem()
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), OrderItem())
            End Get
        End Property
    End Class

    Public Delegate Sub OrderConfirmCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    Public Delegate Sub SetProductsStockCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    Public Delegate Sub ShipAndBillCompletedEventHandler(ByVal sender As Object, ByVal e As ShipAndBillCompletedEventArgs)

    Public Class ShipAndBillCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As BillAndShipReturn
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), BillAndShipReturn)
            End Get
        End Property
    End Class

    Public Delegate Sub ShipCompletedEventHandler(ByVal sender As Object, ByVal e As ShipCompletedEventArgs)

    Public Class ShipCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Ship
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Ship)
            End Get
        End Property
    End Class

    Public Delegate Sub BillCompletedEventHandler(ByVal sender As Object, ByVal e As BillCompletedEventArgs)

    Public Class BillCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Bill
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Bill)
            End Get
        End Property
    End Class

    Public Delegate Sub testCompletedEventHandler(ByVal sender As Object, ByVal e As testCompletedEventArgs)

End Namespace
