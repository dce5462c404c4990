' Carries the outcome of asynchronous web-service calls to their completion handlers. Each
' CompletedEventArgs class keeps the object array given to its constructor and hands the base
' class the exception, cancellation flag and user state. Result returns element 0 of that array,
' cast to a typed table from ASPNETKITDataSet or to a String, but only after the base class has
' checked for errors. Each delegate pairs with one args type. The UpdateStockInfo and ShipAndBilll
' delegates take the plain AsyncCompletedEventArgs because those calls return no value.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace TALTANOR_DALWS
    
    Partial Public Class GetOrderDetailInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Assigning the array stores the caller's reference. Result reads only element 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to this assembly. The base class keeps the exception,
        ''' cancellation flag and user state, and exposes them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ASPNETKITDataSet.OrderDetailDataTable
            Get
                ' Throws a TargetInvocationException wrapping Error when the call failed, or an
                ' InvalidOperationException when it was cancelled. Either way the cast below runs
                ' only for a successful call, so handlers should check Error or Cancelled before
                ' reading Result.
                Me.RaiseExceptionIfNecessary
                ' If element 0 is Nothing, the result is Nothing. If it holds some other type,
                ' CType throws InvalidCastException. An empty array throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),ASPNETKITDataSet.OrderDetailDataTable)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handlers receive the sender plus the typed args, and read OrderDetailDataTable through
    ''' e.Result.
    ''' </summary>
    Public Delegate Sub GetOrderDetailInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrderDetailInfoCompletedEventArgs)
    
    Partial Public Class GetProductInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ASPNETKITDataSet.ProductsDataTable
            Get
                Me.RaiseExceptionIfNecessary
                ' Same unchecked cast as in the order-detail args, here to ProductsDataTable.
                Return CType(Me.results(0),ASPNETKITDataSet.ProductsDataTable)
            End Get
        End Property
    End Class
    
    Public Delegate Sub GetProductInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetProductInfoCompletedEventArgs)
    
    Partial Public Class GetStockInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ASPNETKITDataSet.StockDataTable
            Get
                Me.RaiseExceptionIfNecessary
                ' Same unchecked cast as in the order-detail args, here to StockDataTable.
                Return CType(Me.results(0),ASPNETKITDataSet.StockDataTable)
            End Get
        End Property
    End Class
    
    Public Delegate Sub GetStockInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetStockInfoCompletedEventArgs)
    
    Partial Public Class GetEmpolyeesInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ASPNETKITDataSet.EmployeesDataTable
            Get
                Me.RaiseExceptionIfNecessary
                ' Same unchecked cast as in the order-detail args, here to EmployeesDataTable.
                Return CType(Me.results(0),ASPNETKITDataSet.EmployeesDataTable)
            End Get
        End Property
    End Class
    
    Public Delegate Sub GetEmpolyeesInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetEmpolyeesInfoCompletedEventArgs)
    
    Partial Public Class CreateNewOrderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' For a String, CType returns Nothing when element 0 is Nothing. A non-string
                ' object goes through the usual conversion instead of failing outright.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    Public Delegate Sub CreateNewOrderCompletedEventHandler(ByVal sender As Object, ByVal e As CreateNewOrderCompletedEventArgs)
    
    ''' <summary>
    ''' This delegate is declared above its args class. VB resolves types across the whole
    ''' namespace, so the order does not matter.
    ''' </summary>
    Public Delegate Sub GetOrderInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrderInfoCompletedEventArgs)
    
    ''' <summary>
    ''' Uses the base AsyncCompletedEventArgs, so handlers get only Error, Cancelled and UserState
    ''' and no Result.
    ''' </summary>
    Public Delegate Sub UpdateStockInfoCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    Public Delegate Sub GetCustomersInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomersInfoCompletedEventArgs)
    
    ''' <summary>
    ''' Like UpdateStockInfo, it reports only completion, error or cancellation.
    ''' </summary>
    Public Delegate Sub ShipAndBilllCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    Partial Public Class GetOrderInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ASPNETKITDataSet.OrderInfoDataTable
            Get
                Me.RaiseExceptionIfNecessary
                ' Reached only after the error and cancellation check above. The cast targets
                ' OrderInfoDataTable.
                Return CType(Me.results(0),ASPNETKITDataSet.OrderInfoDataTable)
            End Get
        End Property
    End Class
    
    Partial Public Class GetCustomersInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ASPNETKITDataSet.CustomersDataTable
            Get
                Me.RaiseExceptionIfNecessary
                ' Reached only after the error and cancellation check above. The cast targets
                ' CustomersDataTable.
                Return CType(Me.results(0),ASPNETKITDataSet.CustomersDataTable)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' LANDETRA's typed dataset, under the name that this proxy and MainForm give it.
    ''' </summary>
    Public Class ASPNETKITDataSet
        Inherits Global.LANDETRA.ASPNETKITDataSet
    End Class
    
End Namespace
