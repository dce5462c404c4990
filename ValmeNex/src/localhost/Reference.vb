' Defines the XML-serializable data types exchanged with an order web service, and the plumbing
' that reports when its asynchronous calls finish. The data classes are plain field-backed
' properties placed in one shared XML namespace, so XmlSerializer maps them onto the service's
' schema by that namespace and the element names. Each CompletedEventArgs class takes the untyped
' results array from an asynchronous call, together with any error, the cancellation flag and the
' caller's state. Its Result property checks for failure and then casts element 0 to the
' operation's return type. The delegates define the handler signatures through which completion
' events hand those argument objects to callers.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Holds two independent GUID lists, one naming records to bill and one naming records to ship. The
''' setters store the array reference itself, so changing an array after assigning it also changes
''' what is serialized later.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:intellinet:datamodel")>  _
Public Class BillAndShip
    
    Private iDsToBillField() As System.Guid
    
    Private iDsToShipField() As System.Guid
    
    Public Property IDsToBill() As System.Guid()
        Get
            Return Me.iDsToBillField
        End Get
        Set
            Me.iDsToBillField = value
        End Set
    End Property
    
    Public Property IDsToShip() As System.Guid()
        Get
            Return Me.iDsToShipField
        End Get
        Set
            Me.iDsToShipField = value
        End Set
    End Property
End Class

''' <summary>
''' Holds one order header plus its line items. Customer id, employee id, ship date and bill date
''' are optional in the XML, so each is paired with a Boolean Specified flag. OrderId and OrderDate
''' have no flag and are written on every serialization.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:intellinet:datamodel")>  _
Public Class Order
    
    Private orderIdField As System.Guid
    
    Private customerIdField As Integer
    
    ''' <summary>
    ''' XmlSerializer writes CustomerId only while this flag is True, and it sets the flag True when
    ''' the element is read. To send a customer id, a caller must set both the value and this flag.
    ''' For example, CustomerId = 0 with the flag False is simply omitted.
    ''' </summary>
    Private customerIdFieldSpecified As Boolean
    
    Private customerNameField As String
    
    Private employeeIdField As Integer
    
    Private employeeIdFieldSpecified As Boolean
    
    Private employeeNameField As String
    
    ''' <summary>
    ''' With no Specified partner, an unset order date is sent as Date's default value instead of
    ''' being left out.
    ''' </summary>
    Private orderDateField As Date
    
    Private shipDateField As Date
    
    ''' <summary>
    ''' Separates "no ship date" from any real date: ShipDate appears in the XML only while this
    ''' flag is True.
    ''' </summary>
    Private shipDateFieldSpecified As Boolean
    
    Private billDateField As Date
    
    Private billDateFieldSpecified As Boolean
    
    Private itemsField() As OrderItem
    
    Public Property OrderId() As System.Guid
        Get
            Return Me.orderIdField
        End Get
        Set
            Me.orderIdField = value
        End Set
    End Property
    
    Public Property CustomerId() As Integer
        Get
            Return Me.customerIdField
        End Get
        Set
            Me.customerIdField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer pairs the flag with its value
    ''' by the name pattern PropertySpecified, so renaming either member silently breaks the
    ''' pairing.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CustomerIdSpecified() As Boolean
        Get
            Return Me.customerIdFieldSpecified
        End Get
        Set
            Me.customerIdFieldSpecified = value
        End Set
    End Property
    
    Public Property CustomerName() As String
        Get
            Return Me.customerNameField
        End Get
        Set
            Me.customerNameField = value
        End Set
    End Property
    
    Public Property EmployeeId() As Integer
        Get
            Return Me.employeeIdField
        End Get
        Set
            Me.employeeIdField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EmployeeIdSpecified() As Boolean
        Get
            Return Me.employeeIdFieldSpecified
        End Get
        Set
            Me.employeeIdFieldSpecified = value
        End Set
    End Property
    
    Public Property EmployeeName() As String
        Get
            Return Me.employeeNameField
        End Get
        Set
            Me.employeeNameField = value
        End Set
    End Property
    
    Public Property OrderDate() As Date
        Get
            Return Me.orderDateField
        End Get
        Set
            Me.orderDateField = value
        End Set
    End Property
    
    Public Property ShipDate() As Date
        Get
            Return Me.shipDateField
        End Get
        Set
            Me.shipDateField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Without this flag set, any value in ShipDate is dropped during serialization.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ShipDateSpecified() As Boolean
        Get
            Return Me.shipDateFieldSpecified
        End Get
        Set
            Me.shipDateFieldSpecified = value
        End Set
    End Property
    
    Public Property BillDate() As Date
        Get
            Return Me.billDateField
        End Get
        Set
            Me.billDateField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The same pairing rule applies here, so BillDate is written only while this flag is True.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property BillDateSpecified() As Boolean
        Get
            Return Me.billDateFieldSpecified
        End Get
        Set
            Me.billDateFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Each line item is written as an Item element inside the Items wrapper, rather than under the
    ''' OrderItem type name.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Item")>  _
    Public Property Items() As OrderItem()
        Get
            Return Me.itemsField
        End Get
        Set
            Me.itemsField = value
        End Set
    End Property
End Class

''' <summary>
''' A minimal id-and-name pair. Unlike Order, CustomerId here has no Specified flag, so it is always
''' emitted, including the value zero.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:intellinet:datamodel")>  _
Public Class Customer
    
    Private customerIdField As Integer
    
    Private customerNameField As String
    
    Public Property CustomerId() As Integer
        Get
            Return Me.customerIdField
        End Get
        Set
            Me.customerIdField = value
        End Set
    End Property
    
    Public Property CustomerName() As String
        Get
            Return Me.customerNameField
        End Get
        Set
            Me.customerNameField = value
        End Set
    End Property
End Class

''' <summary>
''' An id-and-name pair for an employee. EmployeeId is likewise always emitted, because it has no
''' companion flag.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:intellinet:datamodel")>  _
Public Class Employee
    
    Private employeeIdField As Integer
    
    Private employeeNameField As String
    
    Public Property EmployeeId() As Integer
        Get
            Return Me.employeeIdField
        End Get
        Set
            Me.employeeIdField = value
        End Set
    End Property
    
    Public Property EmployeeName() As String
        Get
            Return Me.employeeNameField
        End Get
        Set
            Me.employeeNameField = value
        End Set
    End Property
End Class

''' <summary>
''' Bundles three reference lists that arrive in one response. When the response lacks an element,
''' the matching property keeps its default value of Nothing.
''' </summary>
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:intellinet:datamodel")>  _
Public Class MasterData
    
    Private productsField() As Product
    
    Private employeesField() As Employee
    
    Private customersField() As Customer
    
    Public Property Products() As Product()
        Get
            Return Me.productsField
        End Get
        Set
            Me.productsField = value
        End Set
    End Property
    
    Public Property Employees() As Employee()
        Get
            Return Me.employeesField
        End Get
        Set
            Me.employeesField = value
        End Set
    End Property
    
    Public Property Customers() As Customer()
        Get
            Return Me.customersField
        End Get
        Set
            Me.customersField = value
        End Set
    End Property
End Class

''' <summary>
''' Wraps the outcome of the asynchronous master-data call. The constructor is Friend, so only code
''' in this assembly creates instances; handlers only read them.
''' </summary>
Public Class GetAllMasterDataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' The base constructor records the error, the cancellation flag and the user state. The
    ''' results array is kept whole, and Result reads element 0 of it as the return value.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As MasterData
        Get
            ' This throws before the cast when the call failed or was cancelled.
            ' AsyncCompletedEventArgs wraps Error in a TargetInvocationException, or raises
            ' InvalidOperationException on cancellation. Handlers should therefore test Error and
            ' Cancelled before reading Result.
            Me.RaiseExceptionIfNecessary
            ' CType throws InvalidCastException if element 0 is a different type, while a Nothing
            ' element passes through as Nothing.
            Return CType(Me.results(0),MasterData)
        End Get
    End Property
End Class

''' <summary>
''' Carries the outcome of fetching every order, using the same error-check-then-cast pattern.
''' </summary>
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
            ' Every read of Result returns the same array instance, so changing its elements
            ' affects later reads and other handlers.
            Return CType(Me.results(0),Order())
        End Get
    End Property
End Class

''' <summary>
''' Carries the line items of one order. Result applies the same guard as the other argument classes
''' before casting to the item array.
''' </summary>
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

''' <summary>
''' Carries the outcome of the combined ship-and-bill operation, typed as BillAndShipReturn.
''' </summary>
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

''' <summary>
''' Completion arguments for the ship-only operation.
''' </summary>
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

''' <summary>
''' Completion arguments for the bill-only operation. Result behaves like the other classes: it
''' throws on error or cancellation, and otherwise casts element 0.
''' </summary>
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

''' <summary>
''' The handler signature for the bill operation's completion event, where sender is the raising
''' object and e carries the result or the error.
''' </summary>
Public Delegate Sub BillCompletedEventHandler(ByVal sender As Object, ByVal e As BillCompletedEventArgs)

Public Delegate Sub GetAllMasterDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllMasterDataCompletedEventArgs)

Public Delegate Sub GetAllOrdersCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllOrdersCompletedEventArgs)

Public Delegate Sub GetAllProductsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllProductsCompletedEventArgs)

Public Delegate Sub GetOrderDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrderDetailsCompletedEventArgs)

''' <summary>
''' OrderConfirm reports completion with the base AsyncCompletedEventArgs, so the operation returns
''' no value; handlers see only the error, the cancellation flag and the user state.
''' </summary>
Public Delegate Sub OrderConfirmCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

''' <summary>
''' SetProductsStock likewise returns no value, so its handlers get only the base completion
''' arguments.
''' </summary>
Public Delegate Sub SetProductsStockCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

''' <summary>
''' Handlers for the combined operation read the BillAndShipReturn through e.Result, subject to the
''' same error check.
''' </summary>
Public Delegate Sub ShipAndBillCompletedEventHandler(ByVal sender As Object, ByVal e As ShipAndBillCompletedEventArgs)

Public Delegate Sub ShipCompletedEventHandler(ByVal sender As Object, ByVal e As ShipCompletedEventArgs)

''' <summary>
''' The lower-case name is used exactly as written; any event declared with this delegate type must
''' match it.
''' </summary>
Public Delegate Sub testCompletedEventHandler(ByVal sender As Object, ByVal e As testCompletedEventArgs)
