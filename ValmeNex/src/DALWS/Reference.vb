' Declares completion-event argument classes and matching handler delegates for asynchronous calls
' that fetch order details, products, stock and employees, create an order, update stock or get
' order and customer info. Each argument class takes the raw results array together with the
' exception, cancel flag and caller state from its asynchronous call. Its Result property first
' lets the base class throw if the call failed or was cancelled. Only then does it cast element 0
' to that call's data table or String.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace DALWS
    
    Public Class GetOrderDetailInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array exactly as the constructor received it; only element 0 is ever read,
        ''' through Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend keeps construction inside this assembly, so only same-assembly code can build
        ''' these arguments; the base constructor stores the exception, cancel flag and user state
        ''' behind Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ASPNETKITDataSet.OrderDetailDataTable
            Get
                ' Throws a TargetInvocationException wrapping Error when the call failed, or an
                ' InvalidOperationException when it was cancelled, so a failed call never yields a
                ' misleading Nothing.
                Me.RaiseExceptionIfNecessary
                ' An empty results array raises IndexOutOfRangeException here, and an element of
                ' another type raises InvalidCastException; a Nothing element comes back as
                ' Nothing.
                Return CType(Me.results(0),ASPNETKITDataSet.OrderDetailDataTable)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handlers receive the typed arguments, so they can read Result without casting.
    ''' </summary>
    Public Delegate Sub GetOrderDetailInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrderDetailInfoCompletedEventArgs)
    
    ''' <summary>
    ''' Follows the same pattern as the order-detail arguments, but Result casts to the products
    ''' table.
    ''' </summary>
    Public Class GetProductInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ASPNETKITDataSet.ProductsDataTable
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ASPNETKITDataSet.ProductsDataTable)
            End Get
        End Property
    End Class
    
    Public Delegate Sub GetProductInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetProductInfoCompletedEventArgs)
    
    ''' <summary>
    ''' Follows the same pattern, with Result cast to the stock table.
    ''' </summary>
    Public Class GetStockInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ASPNETKITDataSet.StockDataTable
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ASPNETKITDataSet.StockDataTable)
            End Get
        End Property
    End Class
    
    Public Delegate Sub GetStockInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetStockInfoCompletedEventArgs)
    
    ''' <summary>
    ''' Follows the same pattern, with Result cast to the employees table.
    ''' </summary>
    Public Class GetEmpolyeesInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ASPNETKITDataSet.EmployeesDataTable
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ASPNETKITDataSet.EmployeesDataTable)
            End Get
        End Property
    End Class
    
    Public Delegate Sub GetEmpolyeesInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetEmpolyeesInfoCompletedEventArgs)
    
    ''' <summary>
    ''' Returns a String rather than a data table, the only scalar result among the argument classes
    ''' here.
    ''' </summary>
    Public Class CreateNewOrderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing element converts to Nothing instead of throwing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    Public Delegate Sub CreateNewOrderCompletedEventHandler(ByVal sender As Object, ByVal e As CreateNewOrderCompletedEventArgs)
    
    Public Delegate Sub GetOrderInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrderInfoCompletedEventArgs)
    
    ''' <summary>
    ''' Takes the plain AsyncCompletedEventArgs, which has no Result property, so handlers can check
    ''' only Error, Cancelled and UserState.
    ''' </summary>
    Public Delegate Sub UpdateStockInfoCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    Public Delegate Sub GetCustomersInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomersInfoCompletedEventArgs)
End Namespace
