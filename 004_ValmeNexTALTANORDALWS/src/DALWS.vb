Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' SOAP client for the order service. Every operation has a blocking method that returns the
''' server's reply or throws, and an Async pair that returns at once and later raises the
''' matching Completed event. The binding name and namespace must match the service description,
''' or calls will not bind.
''' </summary>
<System.Web.Services.WebServiceBindingAttribute(Name:="DALWSSoap", [Namespace]:="urn:fentelix:taltanor:services"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DALWS
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Completion delegates start as Nothing and are created on the first Async call of each
    ''' operation, then reused for every later call.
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
    ''' False only while UseDefaultCredentials holds the value the constructor chose for a local
    ''' URL. Any assignment by a caller sets it True, and from then on Url changes leave the
    ''' credentials alone.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    '''<remarks/>
    Public Sub New()
        MyBase.New
        ' The endpoint comes from application settings. Default credentials are switched on
        ' automatically only for a localhost URL on a port from 1024 to 5000. Any other URL
        ' keeps the base class default and counts as an explicit choice.
        Me.Url = Global.ValmeNex.TALTANOR_DALWS.My.MySettings.Default.ValmeNex_TALTANOR_DALWS_DALWS
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' Turns off credentials the constructor switched on automatically when the URL
            ' moves from a local endpoint to a non-local one, so the current Windows identity
            ' is not offered to the new host. Credentials a caller set are never changed here.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                MyBase.UseDefaultCredentials = false
            End If
            ' Assigned after the check, because the check reads the old URL through
            ' MyBase.Url.
            MyBase.Url = value
        End Set
    End Property
    
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            ' Marked explicit even when the value does not change, so a later Url change will
            ' not override it.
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
    Public Event ShipAndBilllCompleted As ShipAndBilllCompletedEventHandler
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:taltanor:services/GetOrderInfo", RequestNamespace:="urn:fentelix:taltanor:services", ResponseNamespace:="urn:fentelix:taltanor:services", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetOrderInfo() As ASPNETKITDataSet.OrderInfoDataTable
        ' An empty argument array because the operation takes no parameters. With the wrapped
        ' literal style, results(0) is the operation's single return value.
        Dim results() As Object = Me.Invoke("GetOrderInfo", New Object(-1) {})
        Return CType(results(0),ASPNETKITDataSet.OrderInfoDataTable)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetOrderInfoAsync()
        Me.GetOrderInfoAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetOrderInfoAsync(ByVal userState As Object)
        If (Me.GetOrderInfoOperationCompleted Is Nothing) Then
            Me.GetOrderInfoOperationCompleted = AddressOf Me.OnGetOrderInfoOperationCompleted
        End If
        ' Returns without waiting. The callback is posted through the synchronization context
        ' captured at this call, so on a Windows Forms UI thread the Completed event runs on
        ' that thread. Use a distinct userState for each call that may still be pending, so
        ' CancelAsync can pick out the right one.
        Me.InvokeAsync("GetOrderInfo", New Object(-1) {}, Me.GetOrderInfoOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetOrderInfoOperationCompleted(ByVal arg As Object)
        ' With no subscriber, the outcome of the call, including any error, is dropped without
        ' notice.
        If (Not (Me.GetOrderInfoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error, Cancelled and UserState pass through unchanged. Results is passed as the
            ' raw array, and the event args class reads the return value from it.
            RaiseEvent GetOrderInfoCompleted(Me, New GetOrderInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:taltanor:services/GetOrderDetailInfo", RequestNamespace:="urn:fentelix:taltanor:services", ResponseNamespace:="urn:fentelix:taltanor:services", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetOrderDetailInfo(ByVal OrderID As String) As ASPNETKITDataSet.OrderDetailDataTable
        ' The argument array must follow the order of the declared parameters. OrderID goes to
        ' the server as a string, and this client does no validation on it.
        Dim results() As Object = Me.Invoke("GetOrderDetailInfo", New Object() {OrderID})
        Return CType(results(0),ASPNETKITDataSet.OrderDetailDataTable)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetOrderDetailInfoAsync(ByVal OrderID As String)
        Me.GetOrderDetailInfoAsync(OrderID, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetOrderDetailInfoAsync(ByVal OrderID As String, ByVal userState As Object)
        If (Me.GetOrderDetailInfoOperationCompleted Is Nothing) Then
            Me.GetOrderDetailInfoOperationCompleted = AddressOf Me.OnGetOrderDetailInfoOperationCompleted
        End If
        Me.InvokeAsync("GetOrderDetailInfo", New Object() {OrderID}, Me.GetOrderDetailInfoOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetOrderDetailInfoOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetOrderDetailInfoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetOrderDetailInfoCompleted(Me, New GetOrderDetailInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:taltanor:services/GetProductInfo", RequestNamespace:="urn:fentelix:taltanor:services", ResponseNamespace:="urn:fentelix:taltanor:services", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetProductInfo() As ASPNETKITDataSet.ProductsDataTable
        Dim results() As Object = Me.Invoke("GetProductInfo", New Object(-1) {})
        Return CType(results(0),ASPNETKITDataSet.ProductsDataTable)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetProductInfoAsync()
        Me.GetProductInfoAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetProductInfoAsync(ByVal userState As Object)
        If (Me.GetProductInfoOperationCompleted Is Nothing) Then
            Me.GetProductInfoOperationCompleted = AddressOf Me.OnGetProductInfoOperationCompleted
        End If
        Me.InvokeAsync("GetProductInfo", New Object(-1) {}, Me.GetProductInfoOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetProductInfoOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetProductInfoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetProductInfoCompleted(Me, New GetProductInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:taltanor:services/GetStockInfo", RequestNamespace:="urn:fentelix:taltanor:services", ResponseNamespace:="urn:fentelix:taltanor:services", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetStockInfo() As ASPNETKITDataSet.StockDataTable
        Dim results() As Object = Me.Invoke("GetStockInfo", New Object(-1) {})
        Return CType(results(0),ASPNETKITDataSet.StockDataTable)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetStockInfoAsync()
        Me.GetStockInfoAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetStockInfoAsync(ByVal userState As Object)
        If (Me.GetStockInfoOperationCompleted Is Nothing) Then
            Me.GetStockInfoOperationCompleted = AddressOf Me.OnGetStockInfoOperationCompleted
        End If
        Me.InvokeAsync("GetStockInfo", New Object(-1) {}, Me.GetStockInfoOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetStockInfoOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetStockInfoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetStockInfoCompleted(Me, New GetStockInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:taltanor:services/GetCustomersInfo", RequestNamespace:="urn:fentelix:taltanor:services", ResponseNamespace:="urn:fentelix:taltanor:services", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetCustomersInfo() As ASPNETKITDataSet.CustomersDataTable
        Dim results() As Object = Me.Invoke("GetCustomersInfo", New Object(-1) {})
        Return CType(results(0),ASPNETKITDataSet.CustomersDataTable)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetCustomersInfoAsync()
        Me.GetCustomersInfoAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetCustomersInfoAsync(ByVal userState As Object)
        If (Me.GetCustomersInfoOperationCompleted Is Nothing) Then
            Me.GetCustomersInfoOperationCompleted = AddressOf Me.OnGetCustomersInfoOperationCompleted
        End If
        Me.InvokeAsync("GetCustomersInfo", New Object(-1) {}, Me.GetCustomersInfoOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetCustomersInfoOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetCustomersInfoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetCustomersInfoCompleted(Me, New GetCustomersInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:taltanor:services/GetEmpolyeesInfo", RequestNamespace:="urn:fentelix:taltanor:services", ResponseNamespace:="urn:fentelix:taltanor:services", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetEmpolyeesInfo() As ASPNETKITDataSet.EmployeesDataTable
        Dim results() As Object = Me.Invoke("GetEmpolyeesInfo", New Object(-1) {})
        Return CType(results(0),ASPNETKITDataSet.EmployeesDataTable)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetEmpolyeesInfoAsync()
        Me.GetEmpolyeesInfoAsync(Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetEmpolyeesInfoAsync(ByVal userState As Object)
        If (Me.GetEmpolyeesInfoOperationCompleted Is Nothing) Then
            Me.GetEmpolyeesInfoOperationCompleted = AddressOf Me.OnGetEmpolyeesInfoOperationCompleted
        End If
        Me.InvokeAsync("GetEmpolyeesInfo", New Object(-1) {}, Me.GetEmpolyeesInfoOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetEmpolyeesInfoOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetEmpolyeesInfoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetEmpolyeesInfoCompleted(Me, New GetEmpolyeesInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:taltanor:services/UpdateStockInfo", RequestNamespace:="urn:fentelix:taltanor:services", ResponseNamespace:="urn:fentelix:taltanor:services", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub UpdateStockInfo(ByVal tbl As ASPNETKITDataSet.StockDataTable)
        ' No return value. A failure on the server or in transport comes back as an exception
        ' from Invoke, not as a result.
        Me.Invoke("UpdateStockInfo", New Object() {tbl})
    End Sub
    
    '''<remarks/>
    Public Overloads Sub UpdateStockInfoAsync(ByVal tbl As ASPNETKITDataSet.StockDataTable)
        Me.UpdateStockInfoAsync(tbl, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub UpdateStockInfoAsync(ByVal tbl As ASPNETKITDataSet.StockDataTable, ByVal userState As Object)
        If (Me.UpdateStockInfoOperationCompleted Is Nothing) Then
            Me.UpdateStockInfoOperationCompleted = AddressOf Me.OnUpdateStockInfoOperationCompleted
        End If
        Me.InvokeAsync("UpdateStockInfo", New Object() {tbl}, Me.UpdateStockInfoOperationCompleted, userState)
    End Sub
    
    Private Sub OnUpdateStockInfoOperationCompleted(ByVal arg As Object)
        If (Not (Me.UpdateStockInfoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Plain AsyncCompletedEventArgs, because this operation has no result to carry.
            ' Subscribers learn of a failure only through Error.
            RaiseEvent UpdateStockInfoCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:taltanor:services/CreateNewOrder", RequestNamespace:="urn:fentelix:taltanor:services", ResponseNamespace:="urn:fentelix:taltanor:services", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CreateNewOrder(ByVal doc As System.Xml.XmlNode) As String
        ' The node is written into the request as literal XML, so its element names and
        ' namespace must be what the server expects. The reply string is whatever the server
        ' returns.
        Dim results() As Object = Me.Invoke("CreateNewOrder", New Object() {doc})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub CreateNewOrderAsync(ByVal doc As System.Xml.XmlNode)
        Me.CreateNewOrderAsync(doc, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub CreateNewOrderAsync(ByVal doc As System.Xml.XmlNode, ByVal userState As Object)
        If (Me.CreateNewOrderOperationCompleted Is Nothing) Then
            Me.CreateNewOrderOperationCompleted = AddressOf Me.OnCreateNewOrderOperationCompleted
        End If
        Me.InvokeAsync("CreateNewOrder", New Object() {doc}, Me.CreateNewOrderOperationCompleted, userState)
    End Sub
    
    Private Sub OnCreateNewOrderOperationCompleted(ByVal arg As Object)
        If (Not (Me.CreateNewOrderCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CreateNewOrderCompleted(Me, New CreateNewOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("urn:fentelix:taltanor:services/ShipAndBilll", RequestNamespace:="urn:fentelix:taltanor:services", ResponseNamespace:="urn:fentelix:taltanor:services", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub ShipAndBilll(ByVal orderID As String)
        Me.Invoke("ShipAndBilll", New Object() {orderID})
    End Sub
    
    '''<remarks/>
    Public Overloads Sub ShipAndBilllAsync(ByVal orderID As String)
        Me.ShipAndBilllAsync(orderID, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub ShipAndBilllAsync(ByVal orderID As String, ByVal userState As Object)
        If (Me.ShipAndBilllOperationCompleted Is Nothing) Then
            Me.ShipAndBilllOperationCompleted = AddressOf Me.OnShipAndBilllOperationCompleted
        End If
        Me.InvokeAsync("ShipAndBilll", New Object() {orderID}, Me.ShipAndBilllOperationCompleted, userState)
    End Sub
    
    Private Sub OnShipAndBilllOperationCompleted(ByVal arg As Object)
        If (Not (Me.ShipAndBilllCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' As with UpdateStockInfo, there is no result, so only Error, Cancelled and
            ' UserState reach subscribers.
            RaiseEvent ShipAndBilllCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        ' Cancels the pending call whose userState matches. Its Completed event still fires,
        ' with Cancelled set.
        MyBase.CancelAsync(userState)
    End Sub
    
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' A non-empty string that is not an absolute URI throws here, so an invalid Url fails
        ' in the constructor or in the Url setter.
        Dim wsUri As System.Uri = New System.Uri(url)
        If (((wsUri.Port >= 1024)  _
                    AndAlso (wsUri.Port <= 5000))  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", true) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class
