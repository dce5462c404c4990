' A SOAP client for a remote data service, built on SoapHttpClientProtocol. It reads orders, order
' details, products, stock, customers and employees as typed data tables, sends back an edited
' stock table, and submits a new order as an XML node, which returns a string. Each operation
' comes in two forms. The blocking form returns the first SOAP result cast to the declared type.
' The Async form is paired with a private completion handler that turns the base class's
' InvokeCompletedEventArgs into the operation's public Completed event. A separate flag records
' whether the caller chose UseDefaultCredentials, so that switching the Url away from a localhost
' endpoint can undo credentials that the constructor turned on by itself.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace DALWS
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over this proxy's code. The binding attribute
    ''' names the SOAP binding that every operation below goes through.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="DALWSSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class DALWS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these callback fields is built once, on the first Async call for its operation,
        ''' and reused by every later Async call to that operation.
        ''' </summary>
        Private GetOrderInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOrderDetailInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetProductInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetStockInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCustomersInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetEmpolyeesInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateStockInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateNewOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has set UseDefaultCredentials, or when the constructor saw a
        ''' non-local Url. While it stays False, the Url setter may switch default credentials off
        ''' again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigning through the shadowing Url setter runs its local-to-remote check. The flag
            ' is still False here, so only the value of MyBase.Url decides whether credentials
            ' change.
            Me.Url = Global.ValmeNex.Settings.Default.ValmeNex_DALWS_DALWS
            ' A localhost endpoint on ports 1024 to 5000 gets the current Windows credentials
            ' automatically.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowing setter, which sets the flag to True. The next
                ' line must come after it and put the flag back to False, so the credentials still
                ' count as automatic.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint, the flag is marked as explicitly chosen, so a later Url
                ' change never clears UseDefaultCredentials on its own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that moving from a local to a remote address can drop
        ''' credentials that were switched on automatically.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes to MyBase directly, so the flag stays False and is not marked as a
                    ' caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment by the caller, True or False, is
        ''' remembered as explicit.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once this is True, the Url setter never changes UseDefaultCredentials again.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event GetOrderInfoCompleted As GetOrderInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event GetOrderDetailInfoCompleted As GetOrderDetailInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event GetProductInfoCompleted As GetProductInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event GetStockInfoCompleted As GetStockInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCustomersInfoCompleted As GetCustomersInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event GetEmpolyeesInfoCompleted As GetEmpolyeesInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateStockInfoCompleted As UpdateStockInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateNewOrderCompleted As CreateNewOrderCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetOrderInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrderInfo() As ASPNETKITDataSet.OrderInfoDataTable
            ' A zero-length array, New Object(-1), sends the request with no parameters. Invoke
            ' blocks until the response arrives and throws if the call fails.
            Dim results() As Object = Me.Invoke("GetOrderInfo", New Object(-1) {})
            ' The first element of the result array is the method's return value. With Option
            ' Strict Off, CType converts it at run time and throws if the type does not match.
            Return CType(results(0),ASPNETKITDataSet.OrderInfoDataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOrderInfoAsync()
            ' Passing Nothing as userState means the call has no token, so it cannot be told apart
            ' from other such calls or cancelled by token.
            Me.GetOrderInfoAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOrderInfoAsync(ByVal userState As Object)
            ' The delegate is created lazily and then cached, so repeated Async calls reuse the
            ' same callback.
            If (Me.GetOrderInfoOperationCompleted Is Nothing) Then
                Me.GetOrderInfoOperationCompleted = AddressOf Me.OnGetOrderInfoOperationCompleted
            End If
            ' InvokeAsync returns at once. Failures do not throw here; they arrive later in the
            ' Error property of the completion arguments.
            Me.InvokeAsync("GetOrderInfo", New Object(-1) {}, Me.GetOrderInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrderInfoOperationCompleted(ByVal arg As Object)
            ' GetOrderInfoCompletedEvent is the backing field that Visual Basic generates for the
            ' event. When it is Nothing, no handler is attached, and the result is dropped without
            ' building event arguments.
            If (Not (Me.GetOrderInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results array, the error, the cancelled flag and the caller's userState
                ' are all passed through, so the typed arguments can expose the table to handlers.
                RaiseEvent GetOrderInfoCompleted(Me, New GetOrderInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetOrderDetailInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrderDetailInfo(ByVal OrderID As String) As ASPNETKITDataSet.OrderDetailDataTable
            ' The order ID is the only wrapped parameter and is sent as a string, exactly as
            ' given.
            Dim results() As Object = Me.Invoke("GetOrderDetailInfo", New Object() {OrderID})
            Return CType(results(0),ASPNETKITDataSet.OrderDetailDataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOrderDetailInfoAsync(ByVal OrderID As String)
            ' Forwards to the two-argument overload with no userState.
            Me.GetOrderDetailInfoAsync(OrderID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOrderDetailInfoAsync(ByVal OrderID As String, ByVal userState As Object)
            If (Me.GetOrderDetailInfoOperationCompleted Is Nothing) Then
                Me.GetOrderDetailInfoOperationCompleted = AddressOf Me.OnGetOrderDetailInfoOperationCompleted
            End If
            ' The same OrderID is packed into the parameter array for the asynchronous request.
            Me.InvokeAsync("GetOrderDetailInfo", New Object() {OrderID}, Me.GetOrderDetailInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrderDetailInfoOperationCompleted(ByVal arg As Object)
            ' Raises the event only when at least one handler is attached.
            If (Not (Me.GetOrderDetailInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOrderDetailInfoCompleted(Me, New GetOrderDetailInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetProductInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProductInfo() As ASPNETKITDataSet.ProductsDataTable
            ' Takes no parameters; the first result is cast to the products table type.
            Dim results() As Object = Me.Invoke("GetProductInfo", New Object(-1) {})
            Return CType(results(0),ASPNETKITDataSet.ProductsDataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetProductInfoAsync()
            ' Forwards to the overload that takes a userState.
            Me.GetProductInfoAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetProductInfoAsync(ByVal userState As Object)
            If (Me.GetProductInfoOperationCompleted Is Nothing) Then
                Me.GetProductInfoOperationCompleted = AddressOf Me.OnGetProductInfoOperationCompleted
            End If
            ' Starts the request without blocking, using the cached completion callback.
            Me.InvokeAsync("GetProductInfo", New Object(-1) {}, Me.GetProductInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProductInfoOperationCompleted(ByVal arg As Object)
            ' Skips building arguments when no handler is attached.
            If (Not (Me.GetProductInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProductInfoCompleted(Me, New GetProductInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetStockInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStockInfo() As ASPNETKITDataSet.StockDataTable
            ' Fetches the stock table. This is the same table type that UpdateStockInfo sends
            ' back.
            Dim results() As Object = Me.Invoke("GetStockInfo", New Object(-1) {})
            Return CType(results(0),ASPNETKITDataSet.StockDataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetStockInfoAsync()
            Me.GetStockInfoAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetStockInfoAsync(ByVal userState As Object)
            ' Builds the cached callback on the first asynchronous stock request.
            If (Me.GetStockInfoOperationCompleted Is Nothing) Then
                Me.GetStockInfoOperationCompleted = AddressOf Me.OnGetStockInfoOperationCompleted
            End If
            Me.InvokeAsync("GetStockInfo", New Object(-1) {}, Me.GetStockInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStockInfoOperationCompleted(ByVal arg As Object)
            ' Raises GetStockInfoCompleted only when a handler is attached.
            If (Not (Me.GetStockInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStockInfoCompleted(Me, New GetStockInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCustomersInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomersInfo() As ASPNETKITDataSet.CustomersDataTable
            ' Fetches the customers table with an empty parameter array.
            Dim results() As Object = Me.Invoke("GetCustomersInfo", New Object(-1) {})
            Return CType(results(0),ASPNETKITDataSet.CustomersDataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCustomersInfoAsync()
            Me.GetCustomersInfoAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCustomersInfoAsync(ByVal userState As Object)
            ' Creates the customers completion delegate once and reuses it afterwards.
            If (Me.GetCustomersInfoOperationCompleted Is Nothing) Then
                Me.GetCustomersInfoOperationCompleted = AddressOf Me.OnGetCustomersInfoOperationCompleted
            End If
            Me.InvokeAsync("GetCustomersInfo", New Object(-1) {}, Me.GetCustomersInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomersInfoOperationCompleted(ByVal arg As Object)
            ' Wraps the base arguments in typed event arguments only if someone is listening.
            If (Not (Me.GetCustomersInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCustomersInfoCompleted(Me, New GetCustomersInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetEmpolyeesInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEmpolyeesInfo() As ASPNETKITDataSet.EmployeesDataTable
            ' The operation name passed to Invoke must match the SOAP action's method name
            ' exactly, spelling included.
            Dim results() As Object = Me.Invoke("GetEmpolyeesInfo", New Object(-1) {})
            Return CType(results(0),ASPNETKITDataSet.EmployeesDataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEmpolyeesInfoAsync()
            Me.GetEmpolyeesInfoAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEmpolyeesInfoAsync(ByVal userState As Object)
            ' Caches the employees completion callback on first use.
            If (Me.GetEmpolyeesInfoOperationCompleted Is Nothing) Then
                Me.GetEmpolyeesInfoOperationCompleted = AddressOf Me.OnGetEmpolyeesInfoOperationCompleted
            End If
            Me.InvokeAsync("GetEmpolyeesInfo", New Object(-1) {}, Me.GetEmpolyeesInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEmpolyeesInfoOperationCompleted(ByVal arg As Object)
            ' Skips the event when no handler is attached.
            If (Not (Me.GetEmpolyeesInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEmpolyeesInfoCompleted(Me, New GetEmpolyeesInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateStockInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UpdateStockInfo(ByVal tbl As ASPNETKITDataSet.StockDataTable)
            ' The operation returns nothing, so the result array from Invoke is ignored. The whole
            ' table is serialized into the request.
            Me.Invoke("UpdateStockInfo", New Object() {tbl})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateStockInfoAsync(ByVal tbl As ASPNETKITDataSet.StockDataTable)
            ' Sends the table with no userState attached.
            Me.UpdateStockInfoAsync(tbl, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateStockInfoAsync(ByVal tbl As ASPNETKITDataSet.StockDataTable, ByVal userState As Object)
            If (Me.UpdateStockInfoOperationCompleted Is Nothing) Then
                Me.UpdateStockInfoOperationCompleted = AddressOf Me.OnUpdateStockInfoOperationCompleted
            End If
            ' The table is passed by reference into the parameter array, so changes made to it
            ' before serialization runs may be included in the request.
            Me.InvokeAsync("UpdateStockInfo", New Object() {tbl}, Me.UpdateStockInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateStockInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateStockInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' There is no return value, so the plain AsyncCompletedEventArgs carries only the
                ' error, the cancelled flag and the userState.
                RaiseEvent UpdateStockInfoCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CreateNewOrder", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateNewOrder(ByVal doc As System.Xml.XmlNode) As String
            ' The XML node is sent as the request parameter. The reply's first element is
            ' converted to a String with CType.
            Dim results() As Object = Me.Invoke("CreateNewOrder", New Object() {doc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateNewOrderAsync(ByVal doc As System.Xml.XmlNode)
            ' Submits the order asynchronously with no userState.
            Me.CreateNewOrderAsync(doc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateNewOrderAsync(ByVal doc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.CreateNewOrderOperationCompleted Is Nothing) Then
                Me.CreateNewOrderOperationCompleted = AddressOf Me.OnCreateNewOrderOperationCompleted
            End If
            ' Starts the order submission without blocking. The returned string reaches handlers
            ' through CreateNewOrderCompletedEventArgs.
            Me.InvokeAsync("CreateNewOrder", New Object() {doc}, Me.CreateNewOrderOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateNewOrderOperationCompleted(ByVal arg As Object)
            ' Raises CreateNewOrderCompleted only when a handler is attached, passing the results
            ' array so the string can be read there.
            If (Not (Me.CreateNewOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateNewOrderCompleted(Me, New CreateNewOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base class, which cancels the pending Async call that was started
            ' with this same userState object.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a Url points to a local development endpoint. The constructor and the
        ''' Url setter both call it, and only its answer decides whether default credentials change
        ''' automatically.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing Url returns False before any parsing. Any other string must be an absolute
            ' URI, or the Uri constructor throws.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (wsUri.Port <= 5000)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
