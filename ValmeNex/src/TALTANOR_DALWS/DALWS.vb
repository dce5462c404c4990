' Client proxy that calls a SOAP web service over HTTP to read order, order-detail, product,
' stock, customer and employee tables, push stock changes, create an order from an XML node and
' ship and bill an order. Each operation comes in two forms: a blocking method that calls Invoke
' and casts the first result, and a pair of Async overloads that start InvokeAsync and later
' report back through a private handler that raises a public Completed event. The constructor
' reads the endpoint from application settings. Url and UseDefaultCredentials are shadowed so that
' a localhost endpoint on ports 1024 to 5000 sends the process's default credentials, until the
' caller sets credentials itself or points the proxy at another host.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace TALTANOR_DALWS
    
    ''' <summary>
    ''' The binding attribute ties every SoapDocumentMethod below to the DALWSSoap binding. Each
    ''' operation's SOAP action is that binding's namespace plus "/" plus the operation name.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="DALWSSoap", [Namespace]:="urn:fentelix:taltanor:services")>  _
    Public Class DALWS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegates for the Async overloads, one per operation, as on the lines below.
        ''' Each is created the first time its operation runs asynchronously and then reused for
        ''' every later call.
        ''' </summary>
        Private GetOrderInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOrderDetailInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetProductInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStockInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCustomersInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEmpolyeesInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateStockInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateNewOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ShipAndBilllOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has chosen UseDefaultCredentials, or when the starting endpoint is
        ''' not a local one. While it is false, the Url setter may turn default credentials off
        ''' again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            ' Me.Url goes through the shadowed setter. At that point MyBase.Url has not been set
            ' here, so IsLocalFileSystemWebService returns false for it and the setter only stores
            ' the address.
            MyBase.New
            Me.Url = Global.ValmeNex.Settings.Default.ValmeNex_DALWS_DALWS
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed property, which marks the choice as
                ' explicit. The next line must therefore run after it to clear the flag, or a
                ' later move to a remote Url would keep sending default credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting endpoint leaves the base default credentials alone. It
                ' marks them as fixed, so Url changes never touch them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' MyBase is used so that this automatic change does not mark the credentials
                    ' as explicitly set.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment by the caller, even to the current value, stops the Url setter
                ' from changing credentials later.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Completed events are raised on the context captured when the Async call started. They
        ''' fire only if a handler is attached at completion time.
        ''' </summary>
        Public Event GetOrderInfoCompleted As GetOrderInfoCompletedEventHandler
        
        Public Event GetOrderDetailInfoCompleted As GetOrderDetailInfoCompletedEventHandler
        
        Public Event GetProductInfoCompleted As GetProductInfoCompletedEventHandler
        
        Public Event GetStockInfoCompleted As GetStockInfoCompletedEventHandler
        
        Public Event GetCustomersInfoCompleted As GetCustomersInfoCompletedEventHandler
        
        Public Event GetEmpolyeesInfoCompleted As GetEmpolyeesInfoCompletedEventHandler
        
        Public Event UpdateStockInfoCompleted As UpdateStockInfoCompletedEventHandler
        
        Public Event CreateNewOrderCompleted As CreateNewOrderCompletedEventHandler
        
        Public Event ShipAndBilllCompleted As ShipAndBilllCompletedEventHandler
        
        ''' <summary>
        ''' Document-literal wrapped style puts the request and response inside elements named after
        ''' the operation in the service namespace. Invoke finds this attribute by the method name
        ''' passed as a string, so renaming the method without changing that string breaks the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:taltanor:services/GetOrderInfo", RequestNamespace:="urn:fentelix:taltanor:services", ResponseNamespace:="urn:fentelix:taltanor:services", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrderInfo() As ASPNETKITDataSet.OrderInfoDataTable
            ' A zero-length argument array sends the operation with no parameters. Invoke throws
            ' on a SOAP fault or transport error.
            Dim results() As Object = Me.Invoke("GetOrderInfo", New Object(-1) {})
            ' Element 0 holds the deserialized return value. CType throws InvalidCastException if
            ' the service returns another type.
            Return CType(results(0),ASPNETKITDataSet.OrderInfoDataTable)
        End Function
        
        Public Overloads Sub GetOrderInfoAsync()
            ' Passing Nothing as userState means this call cannot be told apart from other pending
            ' ones, and CancelAsync(Nothing) is the only way to target it.
            Me.GetOrderInfoAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetOrderInfoAsync(ByVal userState As Object)
            ' The delegate is built lazily and cached, so repeated calls do not allocate a new
            ' one.
            If (Me.GetOrderInfoOperationCompleted Is Nothing) Then
                Me.GetOrderInfoOperationCompleted = AddressOf Me.OnGetOrderInfoOperationCompleted
            End If
            ' The method returns at once. The SOAP call runs in the background and, when it ends,
            ' posts OnGetOrderInfoOperationCompleted with an InvokeCompletedEventArgs.
            Me.InvokeAsync("GetOrderInfo", New Object(-1) {}, Me.GetOrderInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrderInfoOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the result, including any error, is dropped.
            If (Not (Me.GetOrderInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array, Error, Cancelled flag and userState are all passed on, so
                ' the handler must check Error and Cancelled before reading the result.
                RaiseEvent GetOrderInfoCompleted(Me, New GetOrderInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:taltanor:services/GetOrderDetailInfo", RequestNamespace:="urn:fentelix:taltanor:services", ResponseNamespace:="urn:fentelix:taltanor:services", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrderDetailInfo(ByVal OrderID As String) As ASPNETKITDataSet.OrderDetailDataTable
            ' OrderID is sent as the single wrapped parameter. A Nothing value is passed to Invoke
            ' as it stands.
            Dim results() As Object = Me.Invoke("GetOrderDetailInfo", New Object() {OrderID})
            Return CType(results(0),ASPNETKITDataSet.OrderDetailDataTable)
        End Function
        
        Public Overloads Sub GetOrderDetailInfoAsync(ByVal OrderID As String)
            Me.GetOrderDetailInfoAsync(OrderID, Nothing)
        End Sub
        
        Public Overloads Sub GetOrderDetailInfoAsync(ByVal OrderID As String, ByVal userState As Object)
            If (Me.GetOrderDetailInfoOperationCompleted Is Nothing) Then
                Me.GetOrderDetailInfoOperationCompleted = AddressOf Me.OnGetOrderDetailInfoOperationCompleted
            End If
            ' Each call passes userState through to the event args, so callers with several
            ' requests in flight can tell them apart.
            Me.InvokeAsync("GetOrderDetailInfo", New Object() {OrderID}, Me.GetOrderDetailInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrderDetailInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOrderDetailInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with a typed args class built from the same four values that every other
                ' handler here passes on.
                RaiseEvent GetOrderDetailInfoCompleted(Me, New GetOrderDetailInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:taltanor:services/GetProductInfo", RequestNamespace:="urn:fentelix:taltanor:services", ResponseNamespace:="urn:fentelix:taltanor:services", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProductInfo() As ASPNETKITDataSet.ProductsDataTable
            ' Same shape as GetOrderInfo: no arguments, first result cast to the products table.
            Dim results() As Object = Me.Invoke("GetProductInfo", New Object(-1) {})
            Return CType(results(0),ASPNETKITDataSet.ProductsDataTable)
        End Function
        
        Public Overloads Sub GetProductInfoAsync()
            Me.GetProductInfoAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetProductInfoAsync(ByVal userState As Object)
            If (Me.GetProductInfoOperationCompleted Is Nothing) Then
                Me.GetProductInfoOperationCompleted = AddressOf Me.OnGetProductInfoOperationCompleted
            End If
            ' Follows the same lazy-delegate and post-back sequence as the other Async overloads.
            Me.InvokeAsync("GetProductInfo", New Object(-1) {}, Me.GetProductInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProductInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProductInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProductInfoCompleted(Me, New GetProductInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:taltanor:services/GetStockInfo", RequestNamespace:="urn:fentelix:taltanor:services", ResponseNamespace:="urn:fentelix:taltanor:services", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStockInfo() As ASPNETKITDataSet.StockDataTable
            ' No arguments. The first result is cast to the stock table that UpdateStockInfo later
            ' accepts back.
            Dim results() As Object = Me.Invoke("GetStockInfo", New Object(-1) {})
            Return CType(results(0),ASPNETKITDataSet.StockDataTable)
        End Function
        
        Public Overloads Sub GetStockInfoAsync()
            Me.GetStockInfoAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetStockInfoAsync(ByVal userState As Object)
            If (Me.GetStockInfoOperationCompleted Is Nothing) Then
                Me.GetStockInfoOperationCompleted = AddressOf Me.OnGetStockInfoOperationCompleted
            End If
            ' Completion arrives through OnGetStockInfoOperationCompleted.
            Me.InvokeAsync("GetStockInfo", New Object(-1) {}, Me.GetStockInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStockInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStockInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStockInfoCompleted(Me, New GetStockInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:taltanor:services/GetCustomersInfo", RequestNamespace:="urn:fentelix:taltanor:services", ResponseNamespace:="urn:fentelix:taltanor:services", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomersInfo() As ASPNETKITDataSet.CustomersDataTable
            ' No arguments. The first result is cast to the customers table.
            Dim results() As Object = Me.Invoke("GetCustomersInfo", New Object(-1) {})
            Return CType(results(0),ASPNETKITDataSet.CustomersDataTable)
        End Function
        
        Public Overloads Sub GetCustomersInfoAsync()
            Me.GetCustomersInfoAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetCustomersInfoAsync(ByVal userState As Object)
            If (Me.GetCustomersInfoOperationCompleted Is Nothing) Then
                Me.GetCustomersInfoOperationCompleted = AddressOf Me.OnGetCustomersInfoOperationCompleted
            End If
            ' Completion arrives through OnGetCustomersInfoOperationCompleted.
            Me.InvokeAsync("GetCustomersInfo", New Object(-1) {}, Me.GetCustomersInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomersInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCustomersInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCustomersInfoCompleted(Me, New GetCustomersInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:taltanor:services/GetEmpolyeesInfo", RequestNamespace:="urn:fentelix:taltanor:services", ResponseNamespace:="urn:fentelix:taltanor:services", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEmpolyeesInfo() As ASPNETKITDataSet.EmployeesDataTable
            ' The operation name string must match the service operation exactly as spelled, since
            ' it also selects this method's SOAP action.
            Dim results() As Object = Me.Invoke("GetEmpolyeesInfo", New Object(-1) {})
            Return CType(results(0),ASPNETKITDataSet.EmployeesDataTable)
        End Function
        
        Public Overloads Sub GetEmpolyeesInfoAsync()
            Me.GetEmpolyeesInfoAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetEmpolyeesInfoAsync(ByVal userState As Object)
            If (Me.GetEmpolyeesInfoOperationCompleted Is Nothing) Then
                Me.GetEmpolyeesInfoOperationCompleted = AddressOf Me.OnGetEmpolyeesInfoOperationCompleted
            End If
            ' Completion arrives through OnGetEmpolyeesInfoOperationCompleted.
            Me.InvokeAsync("GetEmpolyeesInfo", New Object(-1) {}, Me.GetEmpolyeesInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEmpolyeesInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEmpolyeesInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEmpolyeesInfoCompleted(Me, New GetEmpolyeesInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:taltanor:services/UpdateStockInfo", RequestNamespace:="urn:fentelix:taltanor:services", ResponseNamespace:="urn:fentelix:taltanor:services", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UpdateStockInfo(ByVal tbl As ASPNETKITDataSet.StockDataTable)
            ' The whole table is serialized as the one argument. With no return value, Invoke's
            ' results are ignored, and only an exception signals failure.
            Me.Invoke("UpdateStockInfo", New Object() {tbl})
        End Sub
        
        Public Overloads Sub UpdateStockInfoAsync(ByVal tbl As ASPNETKITDataSet.StockDataTable)
            Me.UpdateStockInfoAsync(tbl, Nothing)
        End Sub
        
        Public Overloads Sub UpdateStockInfoAsync(ByVal tbl As ASPNETKITDataSet.StockDataTable, ByVal userState As Object)
            If (Me.UpdateStockInfoOperationCompleted Is Nothing) Then
                Me.UpdateStockInfoOperationCompleted = AddressOf Me.OnUpdateStockInfoOperationCompleted
            End If
            ' The table is captured in the argument array, so changing it before the request is
            ' serialized could change what is sent.
            Me.InvokeAsync("UpdateStockInfo", New Object() {tbl}, Me.UpdateStockInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateStockInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateStockInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result is returned, so plain AsyncCompletedEventArgs carries only Error,
                ' Cancelled and userState.
                RaiseEvent UpdateStockInfoCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:taltanor:services/CreateNewOrder", RequestNamespace:="urn:fentelix:taltanor:services", ResponseNamespace:="urn:fentelix:taltanor:services", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateNewOrder(ByVal doc As System.Xml.XmlNode) As String
            ' The XmlNode is sent as literal XML inside the wrapped request. The service's string
            ' reply is element 0 of the results.
            Dim results() As Object = Me.Invoke("CreateNewOrder", New Object() {doc})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CreateNewOrderAsync(ByVal doc As System.Xml.XmlNode)
            Me.CreateNewOrderAsync(doc, Nothing)
        End Sub
        
        Public Overloads Sub CreateNewOrderAsync(ByVal doc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.CreateNewOrderOperationCompleted Is Nothing) Then
                Me.CreateNewOrderOperationCompleted = AddressOf Me.OnCreateNewOrderOperationCompleted
            End If
            ' Completion arrives through OnCreateNewOrderOperationCompleted with the reply string
            ' in Results.
            Me.InvokeAsync("CreateNewOrder", New Object() {doc}, Me.CreateNewOrderOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateNewOrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateNewOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateNewOrderCompleted(Me, New CreateNewOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:taltanor:services/ShipAndBilll", RequestNamespace:="urn:fentelix:taltanor:services", ResponseNamespace:="urn:fentelix:taltanor:services", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ShipAndBilll(ByVal orderID As String)
            ' One-way in effect: only an exception from Invoke tells the caller that the request
            ' failed.
            Me.Invoke("ShipAndBilll", New Object() {orderID})
        End Sub
        
        Public Overloads Sub ShipAndBilllAsync(ByVal orderID As String)
            Me.ShipAndBilllAsync(orderID, Nothing)
        End Sub
        
        Public Overloads Sub ShipAndBilllAsync(ByVal orderID As String, ByVal userState As Object)
            If (Me.ShipAndBilllOperationCompleted Is Nothing) Then
                Me.ShipAndBilllOperationCompleted = AddressOf Me.OnShipAndBilllOperationCompleted
            End If
            ' The operation name string must match the service operation exactly as spelled.
            Me.InvokeAsync("ShipAndBilll", New Object() {orderID}, Me.ShipAndBilllOperationCompleted, userState)
        End Sub
        
        Private Sub OnShipAndBilllOperationCompleted(ByVal arg As Object)
            If (Not (Me.ShipAndBilllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Like UpdateStockInfo, no result exists, so only error, cancel and user state are
                ' reported.
                RaiseEvent ShipAndBilllCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending Async call started with this same userState object. It hides the
        ''' base member with a direct pass-through.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing short-circuits to false before the Uri is built.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A string that is not an absolute URI makes the Uri constructor throw, so a bad
            ' setting fails in the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both bounds are inclusive, so ports 1024 and 5000 count as local.
            If (((wsUri.Port >= 1024)  _
                        AndAlso (wsUri.Port <= 5000))  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", true) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
