' Provides a SOAP client for an order, stock and billing service, along with the XML-serializable
' types it sends and receives. The TALTANOR_WebService constructor picks the endpoint once. After
' that, each operation exists in three forms: a blocking call, and a Begin/End pair for
' asynchronous use, where End must be given the IAsyncResult returned by the matching Begin. Every
' form passes the operation name and an object array of arguments to the inherited Invoke or
' BeginInvoke. The attributes on the synchronous method then govern how the arguments are
' serialized, and the first decoded response value is cast to the declared type. Product, Order,
' OrderItem, Ship, Bill and their container classes are the payloads, all mapped into one
' datamodel XML namespace.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace TALTANOR_WS
    
    ''' <summary>
    ''' The binding name and namespace tie this client to one SOAP binding; each operation's
    ''' SOAPAction below is built under the same namespace.
    ''' </summary>
    <System.Web.Services.WebServiceBindingAttribute(Name:="TALTANOR_WebServiceSoap", [Namespace]:="urn:fentelix:zenvorix:services"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TALTANOR_WebService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The endpoint is read from the appSettings key WebServiceUrl. The built-in local address
        ''' is used only when that key is absent. An empty value counts as present and is assigned
        ''' unchanged. Url can still be reassigned after construction, because each call uses the
        ''' value current at that moment.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Dim urlSetting As String = System.Configuration.ConfigurationSettings.AppSettings("WebServiceUrl")
            ' Not binds more loosely than Is, so this reads as "urlSetting Is Not Nothing", not as
            ' a negation of the string.
            If (Not (urlSetting) Is Nothing) Then
                Me.Url = urlSetting
            Else
                Me.Url = "http://localhost/TALTANOR_WS/EntryPoint.asmx"
            End If
        End Sub
        
        ''' <summary>
        ''' Literal use with Bare parameter style places the parameters and the return value
        ''' directly in the SOAP body, with no wrapper element named after the operation. The return
        ''' attributes expect an element named Products that holds one Product element per item, all
        ''' in the datamodel namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:zenvorix:services/GetAllProducts", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetAllProducts() As <System.Xml.Serialization.XmlArrayAttribute("Products", [Namespace]:="urn:fentelix:zenvorix:datamodel"), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")> Product()
            ' New Object(-1) {} has an upper bound of -1, so it is a zero-length argument array,
            ' matching the parameterless operation. Index 0 of the results holds the single
            ' decoded return value.
            Dim results() As Object = Me.Invoke("GetAllProducts", New Object(-1) {})
            Return CType(results(0),Product())
        End Function
        
        ''' <summary>
        ''' The name passed to BeginInvoke must match the synchronous method exactly, because the
        ''' protocol looks up that method's SOAP attributes by this name to build the request. The
        ''' callback runs when the call finishes, and asyncState is handed back through the result's
        ''' AsyncState.
        ''' </summary>
        Public Function BeginGetAllProducts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllProducts", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke waits if the call is still running and rethrows any failure from it, so errors
        ''' surface here rather than in Begin.
        ''' </summary>
        Public Function EndGetAllProducts(ByVal asyncResult As System.IAsyncResult) As Product()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Product())
        End Function
        
        ''' <summary>
        ''' Returns one MasterData element rather than an array. IsNullable lets a nil response
        ''' element decode as Nothing instead of failing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:zenvorix:services/GetAllMasterData", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetAllMasterData() As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel", IsNullable:=true)> MasterData
            Dim results() As Object = Me.Invoke("GetAllMasterData", New Object(-1) {})
            ' If the decoded value is Nothing, CType passes it through, so callers should check
            ' for Nothing before using the lists inside it.
            Return CType(results(0),MasterData)
        End Function
        
        Public Function BeginGetAllMasterData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllMasterData", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAllMasterData(ByVal asyncResult As System.IAsyncResult) As MasterData
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),MasterData)
        End Function
        
        ''' <summary>
        ''' The whole Product array is sent as one array element; each product becomes an item
        ''' inside it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:zenvorix:services/SetProductsStock", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Sub SetProductsStock(<System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel"), System.Xml.Serialization.XmlArrayAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")> ByVal Products() As Product)
            ' The array is wrapped in a one-element Object array. Because of array covariance,
            ' passing the Product() directly would make each product a separate argument: three
            ' products would become three parameters instead of one list. There is no return
            ' value, so the result of Invoke is discarded.
            Me.Invoke("SetProductsStock", New Object() {Products})
        End Sub
        
        ''' <summary>
        ''' Wraps the array the same way as the blocking call, for the same reason.
        ''' </summary>
        Public Function BeginSetProductsStock(ByVal Products() As Product, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetProductsStock", New Object() {Products}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Nothing is returned here, but this call is still where a failure of the asynchronous
        ''' call is raised.
        ''' </summary>
        Public Sub EndSetProductsStock(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' The response is expected as an Orders element holding Order items.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:zenvorix:services/GetAllOrders", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetAllOrders() As <System.Xml.Serialization.XmlArrayAttribute("Orders", [Namespace]:="urn:fentelix:zenvorix:datamodel"), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")> Order()
            Dim results() As Object = Me.Invoke("GetAllOrders", New Object(-1) {})
            Return CType(results(0),Order())
        End Function
        
        Public Function BeginGetAllOrders(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllOrders", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAllOrders(ByVal asyncResult As System.IAsyncResult) As Order()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Order())
        End Function
        
        ''' <summary>
        ''' The orderID element is in the services namespace, while the returned OrderItems list is
        ''' in the datamodel namespace. Guid is a value type, so an element is always sent for it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:zenvorix:services/GetOrderDetails", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetOrderDetails(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:fentelix:zenvorix:services")> ByVal orderID As System.Guid) As <System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel"), System.Xml.Serialization.XmlArrayAttribute("OrderItems", [Namespace]:="urn:fentelix:zenvorix:datamodel")> OrderItem()
            ' The Guid is boxed into the argument array as its only element.
            Dim results() As Object = Me.Invoke("GetOrderDetails", New Object() {orderID})
            Return CType(results(0),OrderItem())
        End Function
        
        Public Function BeginGetOrderDetails(ByVal orderID As System.Guid, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOrderDetails", New Object() {orderID}, callback, asyncState)
        End Function
        
        Public Function EndGetOrderDetails(ByVal asyncResult As System.IAsyncResult) As OrderItem()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),OrderItem())
        End Function
        
        ''' <summary>
        ''' Takes one BillAndShip object holding two separate ID lists and returns a
        ''' BillAndShipReturn with Bills and Ships arrays. IsNullable on the parameter sends a nil
        ''' element when IDs is Nothing, rather than omitting it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:zenvorix:services/ShipAndBill", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ShipAndBill(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel", IsNullable:=true)> ByVal IDs As BillAndShip) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel", IsNullable:=true)> BillAndShipReturn
            Dim results() As Object = Me.Invoke("ShipAndBill", New Object() {IDs})
            Return CType(results(0),BillAndShipReturn)
        End Function
        
        Public Function BeginShipAndBill(ByVal IDs As BillAndShip, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ShipAndBill", New Object() {IDs}, callback, asyncState)
        End Function
        
        Public Function EndShipAndBill(ByVal asyncResult As System.IAsyncResult) As BillAndShipReturn
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),BillAndShipReturn)
        End Function
        
        ''' <summary>
        ''' Ship names both this method and the returned class. In type positions such as the As
        ''' clause and CType, the name resolves to the class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:zenvorix:services/Ship", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Ship(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:fentelix:zenvorix:services")> ByVal IDToShip As System.Guid) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel", IsNullable:=true)> Ship
            Dim results() As Object = Me.Invoke("Ship", New Object() {IDToShip})
            Return CType(results(0),Ship)
        End Function
        
        Public Function BeginShip(ByVal IDToShip As System.Guid, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Ship", New Object() {IDToShip}, callback, asyncState)
        End Function
        
        Public Function EndShip(ByVal asyncResult As System.IAsyncResult) As Ship
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Ship)
        End Function
        
        ''' <summary>
        ''' Follows the same pattern as Ship: Bill is both the method name and the returned type,
        ''' and one Guid selects the order to bill.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:zenvorix:services/Bill", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Bill(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:fentelix:zenvorix:services")> ByVal IDToBill As System.Guid) As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel", IsNullable:=true)> Bill
            Dim results() As Object = Me.Invoke("Bill", New Object() {IDToBill})
            Return CType(results(0),Bill)
        End Function
        
        Public Function BeginBill(ByVal IDToBill As System.Guid, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Bill", New Object() {IDToBill}, callback, asyncState)
        End Function
        
        Public Function EndBill(ByVal asyncResult As System.IAsyncResult) As Bill
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Bill)
        End Function
        
        ''' <summary>
        ''' Sends the complete Order object and expects no result. A failure reaches the caller as
        ''' an exception from Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:zenvorix:services/OrderConfirm", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Sub OrderConfirm(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel", IsNullable:=true)> ByVal Order As Order)
            ' As with the other single-object calls, the Order becomes the sole argument of the
            ' request.
            Me.Invoke("OrderConfirm", New Object() {Order})
        End Sub
        
        Public Function BeginOrderConfirm(ByVal Order As Order, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("OrderConfirm", New Object() {Order}, callback, asyncState)
        End Function
        
        Public Sub EndOrderConfirm(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Unlike the other operations, this one uses Wrapped style with explicit request and
        ''' response namespaces. The request body is an element named after the operation, and the
        ''' returned OrderItem sits inside a response wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:zenvorix:services/test", RequestNamespace:="urn:fentelix:zenvorix:services", ResponseNamespace:="urn:fentelix:zenvorix:services", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function test() As <System.Xml.Serialization.XmlElementAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel", IsNullable:=true)> OrderItem
            Dim results() As Object = Me.Invoke("test", New Object(-1) {})
            Return CType(results(0),OrderItem)
        End Function
        
        Public Function Begintest(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("test", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function Endtest(ByVal asyncResult As System.IAsyncResult) As OrderItem
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),OrderItem)
        End Function
    End Class
    
    ''' <summary>
    ''' Its four public read/write properties are serialized as elements. None has a Specified flag,
    ''' so ProductId, Price and Stock are always written, as 0 if never set.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")>  _
    Public Class Product
        
        Private _productId As Integer
        
        Private _productName As String
        
        Private _price As Double
        
        Private _stock As Integer
        
        Public Property ProductId() As Integer
            Get
                Return Me._productId
            End Get
            Set
                Me._productId = value
            End Set
        End Property
        
        Public Property ProductName() As String
            Get
                Return Me._productName
            End Get
            Set
                Me._productName = value
            End Set
        End Property
        
        Public Property Price() As Double
            Get
                Return Me._price
            End Get
            Set
                Me._price = value
            End Set
        End Property
        
        Public Property Stock() As Integer
            Get
                Return Me._stock
            End Get
            Set
                Me._stock = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Public fields serialize as elements. A reference field left as Nothing, including the Items
    ''' array, is left out of the XML rather than sent empty.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")>  _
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
    
    ''' <summary>
    ''' Uses the Specified pattern for ProductId, Price and SubTotal. Each of those elements is
    ''' written only when its matching flag is True, and the flag is set to True when the element is
    ''' read. For example, setting ProductId to 5 without setting ProductIdSpecified sends no
    ''' ProductId at all. Quantity and ProductName have no flag, so Quantity is always written.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")>  _
    Public Class OrderItem
        
        Public ProductId As Integer
        
        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML. It only controls whether ProductId is emitted.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public ProductIdSpecified As Boolean
        
        Private _productName As String
        
        Private _quantity As Integer
        
        Public Price As Double
        
        ''' <summary>
        ''' Must be set together with Price, otherwise the price is not sent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public PriceSpecified As Boolean
        
        Private _subTotal As Double
        
        ''' <summary>
        ''' Controls the SubTotal property in the same way; setting SubTotal alone does not set this
        ''' flag.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public SubTotalSpecified As Boolean
        
        Public Property ProductName() As String
            Get
                Return Me._productName
            End Get
            Set
                Me._productName = value
            End Set
        End Property
        
        Public Property Quantity() As Integer
            Get
                Return Me._quantity
            End Get
            Set
                Me._quantity = value
            End Set
        End Property
        
        Public Property SubTotal() As Double
            Get
                Return Me._subTotal
            End Get
            Set
                Me._subTotal = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' TotalPrice has no Specified flag, so it is always sent. Items is omitted when it is Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")>  _
    Public Class Bill
        
        Public OrderId As System.Guid
        
        Public CustomerName As String
        
        Public TotalPrice As Decimal
        
        Public Items() As OrderItem
    End Class
    
    ''' <summary>
    ''' Holds the two result lists of ShipAndBill. Either list can be missing from the response,
    ''' which leaves that field as Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")>  _
    Public Class BillAndShipReturn
        
        Public Bills() As Bill
        
        Public Ships() As Ship
    End Class
    
    ''' <summary>
    ''' The two ID lists are independent of each other. A list left as Nothing is not written, so a
    ''' caller can send only bills or only shipments.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")>  _
    Public Class BillAndShip
        
        Public IDsToBill() As System.Guid
        
        Public IDsToShip() As System.Guid
    End Class
    
    ''' <summary>
    ''' CustomerId, EmployeeId, ShipDate and BillDate are written only when their Specified flags
    ''' are True, so an order can leave them out. OrderId and OrderDate have no flag and are always
    ''' written, even at their default values.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")>  _
    Public Class Order
        
        Public OrderId As System.Guid
        
        Public CustomerId As Integer
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public CustomerIdSpecified As Boolean
        
        Public CustomerName As String
        
        Public EmployeeId As Integer
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public EmployeeIdSpecified As Boolean
        
        Public EmployeeName As String
        
        Public OrderDate As Date
        
        Public ShipDate As Date
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public ShipDateSpecified As Boolean
        
        Public BillDate As Date
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public BillDateSpecified As Boolean
        
        ''' <summary>
        ''' Each entry of Items is written as an element named Item. In Ship and Bill, the array
        ''' items use the default element name taken from the OrderItem type.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Item")>  _
        Public Items() As OrderItem
    End Class
    
    ''' <summary>
    ''' The id and name are exposed as properties over private fields, and both are always
    ''' serialized.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")>  _
    Public Class Customer
        
        Private _customerID As Integer
        
        Private _customerName As String
        
        Public Property CustomerId() As Integer
            Get
                Return Me._customerID
            End Get
            Set
                Me._customerID = value
            End Set
        End Property
        
        Public Property CustomerName() As String
            Get
                Return Me._customerName
            End Get
            Set
                Me._customerName = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Has the same shape as Customer: two properties over private fields, both always serialized.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")>  _
    Public Class Employee
        
        Private _employeeID As Integer
        
        Private _employeeName As String
        
        Public Property EmployeeId() As Integer
            Get
                Return Me._employeeID
            End Get
            Set
                Me._employeeID = value
            End Set
        End Property
        
        Public Property EmployeeName() As String
            Get
                Return Me._employeeName
            End Get
            Set
                Me._employeeName = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the three reference lists returned together by GetAllMasterData. Any list that is
    ''' missing from the response stays Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:fentelix:zenvorix:datamodel")>  _
    Public Class MasterData
        
        Public Products() As Product
        
        Public Employees() As Employee
        
        Public Customers() As Customer
    End Class
End Namespace
