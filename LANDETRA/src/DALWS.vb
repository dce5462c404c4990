Imports System.Web.Services
Imports LANDETRA.ASPNETKITDataSetTableAdapters

''' <summary>
''' DALWS.asmx: the data access service that ValmeNex's MainForm calls, over ASPNETKITDataSet and
''' its table adapters.
''' </summary>
<WebService([Namespace]:="urn:fentelix:taltanor:services"), _
 WebServiceBinding(Name:="DALWSSoap", [Namespace]:="urn:fentelix:taltanor:services")> _
Public Class DALWS
    Inherits WebService

    ''' <summary>
    ''' Each method creates a new table adapter per call and returns the table filled by its GetData
    ''' query.
    ''' </summary>
    <WebMethod()> _
    Public Function GetOrderInfo() As ASPNETKITDataSet.OrderInfoDataTable
        Return New OrderInfoTableAdapter().GetData()
    End Function

    <WebMethod()> _
    Public Function GetOrderDetailInfo(ByVal OrderID As String) As ASPNETKITDataSet.OrderDetailDataTable
        ' The ID arrives as text and is parsed as a Guid, so text not in Guid form makes the
        ' constructor throw before any query runs.
        Return New OrderDetailTableAdapter().GetData(New Guid(OrderID))
    End Function

    <WebMethod()> _
    Public Function GetProductInfo() As ASPNETKITDataSet.ProductsDataTable
        Return New ProductsTableAdapter().GetData()
    End Function

    <WebMethod()> _
    Public Function GetStockInfo() As ASPNETKITDataSet.StockDataTable
        Return New StockTableAdapter().GetData()
    End Function

    <WebMethod()> _
    Public Function GetCustomersInfo() As ASPNETKITDataSet.CustomersDataTable
        Return New CustomersTableAdapter().GetData()
    End Function

    <WebMethod()> _
    Public Function GetEmpolyeesInfo() As ASPNETKITDataSet.EmployeesDataTable
        Return New EmployeesTableAdapter().GetData()
    End Function

    ''' <summary>
    ''' Saves the rows that the client changed, with the values they had when they were read.
    ''' </summary>
    <WebMethod()> _
    Public Sub UpdateStockInfo(ByVal tbl As ASPNETKITDataSet.StockDataTable)
        ' Update writes each row according to its RowState: added rows are inserted, modified rows
        ' updated and deleted rows removed.
        Call New StockTableAdapter().Update(tbl)
    End Sub

    <WebMethod()> _
    Public Function CreateNewOrder(ByVal doc As Xml.XmlNode) As String
        Dim order As New Xml.XmlDocument
        ' The node's outer XML is loaded into a new document, so the data set method receives a
        ' whole XmlDocument.
        order.LoadXml(doc.OuterXml)
        Return New ASPNETKITDataSet().CreateNewOrder(order)
    End Function

    <WebMethod()> _
    Public Sub ShipAndBilll(ByVal orderID As String)
        ' A new data set is created for each call, and the order ID is passed on as text.
        Call New ASPNETKITDataSet().ShipAndBill(orderID)
    End Sub

End Class
