' Client-side proxy for a SOAP service that exchanges products, stock, orders, master data and
' billing and shipping records as literal, bare, document-style XML. Each operation on
' TALTANOR_WebService hands its arguments to the inherited Invoke or BeginInvoke under the
' operation name. The base class then serializes them with the XmlSerializer against the data
' classes below, posts the request to Url, and returns the deserialized response as an object
' array whose first element is the typed return value. Url is chosen once in the constructor, so
' every call through one instance goes to that endpoint unless a caller reassigns it. The
' delegates and CompletedEventArgs classes pair a results array with an error and cancellation
' state, so each Result property can rethrow a failure before casting the first element.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace TALTANOR_WS

    ''' <summary>
    ''' Ties the proxy to the named SOAP binding in the given XML namespace. DebuggerStepThrough
    ''' makes the debugger step over these members, and DesignerCategory("code") opens the file as
    ''' code rather than in a designer.
    ''' </summary>
    <System.Web.Services.WebServiceBindingAttribute(Name:="TALTANOR_WebServiceSoap", [Namespace]:="urn:fentelix:zenvorix:services"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TALTANOR_WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' The endpoint is resolved once per instance. Later calls never consult configuration
        ''' again, so a new value only takes effect on instances created after it is in place.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Only a missing WebServiceUrl key falls back to the default address. A key that is
            ' present but empty is assigned as it stands.
            Dim urlSetting As String = System.Configuration.ConfigurationSettings.AppSettings("WebServiceUrl")
            ' Not binds more loosely than Is, so this reads as Not (urlSetting Is Nothing), the
            ' same test as urlSetting IsNot Nothing.
            If (Not (urlSetting) Is Nothing) Then
                Me.Url = urlSetting
            Else
                Me.Url = "http://127.0.0.1:8080/TALTANOR_WS/EntryPoint.asmx"
            End If
        End Sub

        ''' <summary>
        ''' With Literal use and Bare style, the response body element is the return value itself,
        ''' not a wrapper named after the operation. Here that element is an array named Products,
        ''' with one Product element per item.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:zenvorix:services/GetAllProducts", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetAllProducts() As <System.Xml.Serialization.XmlArrayAttribute("Products", [Namespace]:="urn:fentelix:zenvorix:datamodel"), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")> Product()
            ' New Object(-1) {} has upper bound -1, which gives zero elements, because the
            ' operation takes no parameters. Invoke puts the deserialized return value at index 0.
            Dim results() As Object = Me.Invoke("GetAllProducts", New Object(-1) {})
            ' CType passes Nothing through unchanged, so a missing value reaches the caller as
            ' Nothing. Anything that is not a Product array raises InvalidCastException here.
            Return CType(results(0),Product())
        End Function

        ''' <summary>
        ''' Starts the same request without blocking. The callback runs when the request finishes,
        ''' and asyncState is handed back so the caller can tell calls apart. The returned
        ''' IAsyncResult is the only handle for collecting the outcome.
        ''' </summary>
        Public Function BeginGetAllProducts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllProducts", New Object(-1) {}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must be given the IAsyncResult from BeginGetAllProducts. EndInvoke waits if the call is
        ''' still running, and any SOAP or transport failure is thrown here rather than from Begin.
        ''' </summary>
        Public Function EndGetAllProducts(ByVal asyncResult As System.IAsyncResult) As Product()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Product())
        End Function

        ''' <summary>
        ''' The response element is nillable, so a nil reply deserializes as Nothing and is returned
        ''' as such.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:zenvorix:services/GetAllMasterData", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetAllMasterData() As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel", IsNullable:=true)> MasterData
            Dim results() As Object = Me.Invoke("GetAllMasterData", New Object(-1) {})
            Return CType(results(0),MasterData)
        End Function

        ''' <summary>
        ''' Works like the product Begin/End pair, and its IAsyncResult belongs only to
        ''' EndGetAllMasterData.
        ''' </summary>
        Public Function BeginGetAllMasterData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllMasterData", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndGetAllMasterData(ByVal asyncResult As System.IAsyncResult) As MasterData
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),MasterData)
        End Function

        ''' <summary>
        ''' The whole array is the single body element, with one Product child per entry. Because
        ''' the operation returns nothing, only an exception signals failure.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:zenvorix:services/SetProductsStock", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Sub SetProductsStock(<System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel"), System.Xml.Serialization.XmlArrayAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")> ByVal Products() As Product)
            ' The array is one parameter, so it is wrapped in the Object array rather than spread
            ' into it. Invoke's results are discarded.
            Me.Invoke("SetProductsStock", New Object() {Products})
        End Sub

        ''' <summary>
        ''' Inside each returned Order, line items are read under the Item element name set on
        ''' Order.Items, not the default OrderItem.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:zenvorix:services/GetAllOrders", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetAllOrders() As <System.Xml.Serialization.XmlArrayAttribute("Orders", [Namespace]:="urn:fentelix:zenvorix:datamodel"), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")> Order()
            Dim results() As Object = Me.Invoke("GetAllOrders", New Object(-1) {})
            Return CType(results(0),Order())
        End Function

        Public Function BeginGetAllOrders(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllOrders", New Object(-1) {}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Order matters: this must follow BeginGetAllOrders on the same instance, using its
        ''' IAsyncResult.
        ''' </summary>
        Public Function EndGetAllOrders(ByVal asyncResult As System.IAsyncResult) As Order()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Order())
        End Function

        ''' <summary>
        ''' Sends one BillAndShip holding two Guid lists and gets back one BillAndShipReturn of Bill
        ''' and Ship records. Both sides are nillable, so Nothing travels as a nil element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:zenvorix:services/ShipAndBill", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ShipAndBill(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel", IsNullable:=true)> ByVal IDs As BillAndShip) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel", IsNullable:=true)> BillAndShipReturn
            Dim results() As Object = Me.Invoke("ShipAndBill", New Object() {IDs})
            Return CType(results(0),BillAndShipReturn)
        End Function

        ''' <summary>
        ''' Optional Order fields whose Specified flag is False are left out of the request, so a
        ''' caller must set the flag along with the value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:zenvorix:services/OrderConfirm", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Sub OrderConfirm(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel", IsNullable:=true)> ByVal Order As Order)
            Me.Invoke("OrderConfirm", New Object() {Order})
        End Sub
    End Class

    ''' <summary>
    ''' None of these fields has a Specified partner, so Price and Stock are always written, even at
    ''' their zero defaults.
    ''' </summary>
    <System.SerializableAttribute()> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")> _
    Public Class Product

        Public ProductId As Integer

        Public ProductName As String

        Public Price As Double

        Public Stock As Integer
    End Class

    ''' <summary>
    ''' Holds one order's customer contact data and line items. OrderId is written as Guid.Empty if
    ''' never set.
    ''' </summary>
    <System.SerializableAttribute()> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")> _
    Public Class Ship

        Public EmployeeInCharge As String

        Public EmployeeOfOrder As String

        Public OrderId As System.Guid

        Public CustomerName As String

        Public CustomerAddress As String

        Public CustomerTel As String

        Public CustomerFax As String

        ''' <summary>
        ''' Serialized as an Items element with OrderItem children, the default item name, unlike
        ''' Order.Items.
        ''' </summary>
        Public Items() As OrderItem
    End Class

    <System.SerializableAttribute()> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")> _
    Public Class OrderItem

        Public ProductId As Integer

        ''' <summary>
        ''' The XmlSerializer pairs a Boolean named field plus Specified with that field. When the
        ''' flag is False, ProductId is not written; when the element is read, the flag is set True.
        ''' For example, ProductId 7 with the flag False sends no ProductId element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public ProductIdSpecified As Boolean

        Public ProductName As String

        ''' <summary>
        ''' Quantity has no flag, so it is always written, including 0.
        ''' </summary>
        Public Quantity As Integer

        Public Price As Double

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public PriceSpecified As Boolean

        ''' <summary>
        ''' SubTotal is carried exactly as set; nothing here derives it. Quantity 3 at Price 2.5
        ''' yields SubTotal 7.5 only if the sender puts 7.5 here, and with SubTotalSpecified False
        ''' it is not sent at all.
        ''' </summary>
        Public SubTotal As Double

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public SubTotalSpecified As Boolean
    End Class

    <System.SerializableAttribute()> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")> _
    Public Class Bill

        Public OrderId As System.Guid

        Public CustomerName As String

        ''' <summary>
        ''' TotalPrice is Decimal while OrderItem prices are Double, so any value moved between them
        ''' goes through a numeric conversion.
        ''' </summary>
        Public TotalPrice As Decimal

        Public Items() As OrderItem
    End Class

    <System.SerializableAttribute()> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")> _
    Public Class BillAndShipReturn

        ''' <summary>
        ''' Bills and Ships are separate arrays. Nothing in this type ties their positions to the ID
        ''' lists sent in BillAndShip.
        ''' </summary>
        Public Bills() As Bill

        Public Ships() As Ship
    End Class

    <System.SerializableAttribute()> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")> _
    Public Class BillAndShip

        ''' <summary>
        ''' Each Guid list is serialized as its own array element, so the billing and shipping
        ''' selections are sent independently of each other.
        ''' </summary>
        Public IDsToBill() As System.Guid

        Public IDsToShip() As System.Guid
    End Class

    <System.SerializableAttribute()> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")> _
    Public Class Order

        ''' <summary>
        ''' OrderId has no Specified flag, so it is always sent, as Guid.Empty if unset.
        ''' </summary>
        Public OrderId As System.Guid

        Public CustomerId As Integer

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public CustomerIdSpecified As Boolean

        Public CustomerName As String

        Public EmployeeId As Integer

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public EmployeeIdSpecified As Boolean

        Public EmployeeName As String

        ''' <summary>
        ''' OrderDate has no flag, so it is always written, as DateTime.MinValue if never assigned.
        ''' ShipDate and BillDate below go out only when their flags are True.
        ''' </summary>
        Public OrderDate As Date

        Public ShipDate As Date

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public ShipDateSpecified As Boolean

        Public BillDate As Date

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public BillDateSpecified As Boolean

        ''' <summary>
        ''' Renames each array entry from OrderItem to Item, so the field serializes as an Items
        ''' element containing Item elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Item")> _
        Public Items() As OrderItem
    End Class

    <System.SerializableAttribute()> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")> _
    Public Class Customer

        Public CustomerId As Integer

        Public CustomerName As String
    End Class

    <System.SerializableAttribute()> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")> _
    Public Class Employee

        Public EmployeeId As Integer

        Public EmployeeName As String
    End Class

    <System.SerializableAttribute()> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")> _
    Public Class MasterData

        ''' <summary>
        ''' Products, employees and customers travel together in one reply to GetAllMasterData. Each
        ''' array is filled independently of the others.
        ''' </summary>
        Public Products() As Product

        Public Employees() As Employee

        Public Customers() As Customer
    End Class

    ''' <summary>
    ''' Event-style completion signature. The handler reads e.Result, which throws if the call
    ''' failed or was cancelled.
    ''' </summary>
    Public Delegate Sub GetAllMasterDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllMasterDataCompletedEventArgs)

    Public Class GetAllMasterDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Friend, so only this assembly can build these. results is the finished call's output
        ''' array, and exception, cancelled and userState feed the base class's state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As MasterData
            Get
                ' Throws a TargetInvocationException wrapping the stored error if the call failed,
                ' or an InvalidOperationException if it was cancelled, before any cast runs.
                Me.RaiseExceptionIfNecessary()
                ' The cast fails at run time if results(0) is not MasterData.
                ' The call's return value is always the first element of results.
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
                Me.RaiseExceptionIfNecessary()
                ' Same order as the master-data Result: failure or cancellation surfaces before
                ' the first element is cast to an Order array.
                Return CType(Me.results(0), Order())
            End Get
        End Property
    End Class

    Public Delegate Sub GetAllProductsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllProductsCompletedEventArgs)

    Public Class GetAllProductsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Product()
            Get
                Me.RaiseExceptionIfNecessary()
                ' Nothing in results(0) comes back as Nothing, while a value of another type
                ' raises InvalidCastException.
                Return CType(Me.results(0), Product())
            End Get
        End Property
    End Class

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
                ' Casts the first result to an OrderItem array after the same error and
                ' cancellation check.
                Return CType(Me.results(0), OrderItem())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' OrderConfirm and SetProductsStock return nothing, so their handlers take the base
    ''' AsyncCompletedEventArgs, which carries only the error, the cancellation flag and the user
    ''' state.
    ''' </summary>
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
                ' Yields the combined Bill and Ship lists only when the call succeeded and was not
                ' cancelled.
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
                ' Returns a single Ship, not an array, taken from the first slot of results.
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
                ' Returns a single Bill after the base class check, so a failed call never reaches
                ' the cast.
                Return CType(Me.results(0), Bill)
            End Get
        End Property
    End Class

    Public Delegate Sub testCompletedEventHandler(ByVal sender As Object, ByVal e As testCompletedEventArgs)

    Public Class testCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As OrderItem
            Get
                Me.RaiseExceptionIfNecessary()
                ' Casts the first result to one OrderItem; a failure stored in the base class is
                ' thrown instead.
                Return CType(Me.results(0), OrderItem)
            End Get
        End Property
    End Class

End Namespace
