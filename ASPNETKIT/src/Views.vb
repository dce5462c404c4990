Imports System.Web.UI
Imports System.Web.UI.WebControls

''' <summary>
''' Default.aspx: one button per Controller entry; each button's CommandName names the entry.
''' </summary>
Public Class StartPage
    Inherits Page

    Protected Sub Go(ByVal sender As Object, ByVal e As CommandEventArgs)
        CallByName(New Controller, e.CommandName, CallType.Method)
    End Sub

End Class

''' <summary>
''' OrderForm.aspx: customer, employee and a quantity for each product of the session's lists.
''' </summary>
Public Class OrderForm
    Inherits Page

    Protected CustomerList As DropDownList
    Protected EmployeeList As DropDownList
    Protected ProductGrid As GridView

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        If CustomerList.Items.Count = 0 Then
            CustomerList.DataSource = Session("Customers")
            CustomerList.DataBind()
            EmployeeList.DataSource = Session("Employees")
            EmployeeList.DataBind()
        End If
    End Sub

    Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
        ProductGrid.DataSource = Session("Products")
        ProductGrid.DataBind()
        MyBase.OnPreRender(e)
    End Sub

    ''' <summary>
    ''' Builds the order in the Orders dataset from the lines with a quantity.
    ''' </summary>
    Protected Sub Confirm_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim orders_ As New Orders
        Dim order As Orders.OrdersRow = orders_.Orders.AddOrdersRow(Guid.NewGuid, CInt(CustomerList.SelectedValue), CInt(EmployeeList.SelectedValue), Date.Now, Nothing, Nothing)
        For Each row As GridViewRow In ProductGrid.Rows
            Dim quantity As String = CType(row.FindControl("Quantity"), TextBox).Text
            If quantity <> "" Then
                orders_.Order_Details.AddOrder_DetailsRow(order, CInt(ProductGrid.DataKeys(row.RowIndex)(0)), CInt(quantity), CDec(ProductGrid.DataKeys(row.RowIndex)(1)))
            End If
        Next
        Confirm(orders_)
    End Sub

    Protected Overridable Sub Confirm(ByVal orders_ As Orders)
        Call New Controller().OrderIE(orders_)
    End Sub

End Class

''' <summary>
''' OrderMobile.aspx: the same order, confirmed without leaving the page.
''' </summary>
Public Class OrderMobileForm
    Inherits OrderForm

    Protected Overrides Sub Confirm(ByVal orders_ As Orders)
        Call New Controller().OrderMobile(orders_)
    End Sub

End Class

''' <summary>
''' ShippingForm.aspx and BillingForm.aspx: the session's orders; a row's button (CommandName
''' Ship or Bill) calls that Controller entry for the row's order.
''' </summary>
Public Class OrderListForm
    Inherits Page

    Protected OrderGrid As GridView

    Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
        OrderGrid.DataSource = Session("Orders")
        OrderGrid.DataBind()
        MyBase.OnPreRender(e)
    End Sub

    Protected Sub Order_Command(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
        CallByName(New Controller, e.CommandName, CallType.Method, OrderGrid.DataKeys(CInt(e.CommandArgument)).Value)
    End Sub

End Class

''' <summary>
''' StockForm.aspx: the session's stock list, and a product's stock added to or set.
''' </summary>
Public Class StockForm
    Inherits Page

    Protected StockGrid As GridView
    Protected ProductID As TextBox
    Protected Count As TextBox

    Protected Overrides Sub OnPreRender(ByVal e As EventArgs)
        StockGrid.DataSource = Session("Stocks")
        StockGrid.DataBind()
        MyBase.OnPreRender(e)
    End Sub

    Protected Sub StockAdd_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim controller_ As New Controller
        controller_.StockAdd(CInt(ProductID.Text), CInt(Count.Text))
        controller_.ManageStocks()
    End Sub

    Protected Sub StockSet_Click(ByVal sender As Object, ByVal e As EventArgs)
        Call New Controller().StockSet(CInt(ProductID.Text), CInt(Count.Text))
    End Sub

End Class

''' <summary>
''' ShipView.aspx and BillView.aspx: the Ship or Bill document of the session's OrderID.
''' </summary>
Public MustInherit Class DocumentView
    Inherits Page

    Protected Document As DetailsView
    Protected Lines As GridView

    Protected MustOverride Function LoadDocument(ByVal orderID As Guid) As Object

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Dim loaded As Object = LoadDocument(CType(Session("OrderID"), Guid))
        Document.DataSource = New Object() {loaded}
        Document.DataBind()
        Lines.DataSource = loaded.OrderDetail
        Lines.DataBind()
    End Sub

End Class

Public Class ShipView
    Inherits DocumentView

    Protected Overrides Function LoadDocument(ByVal orderID As Guid) As Object
        Return New Ship(orderID)
    End Function

End Class

Public Class BillView
    Inherits DocumentView

    Protected Overrides Function LoadDocument(ByVal orderID As Guid) As Object
        Return New Bill(orderID)
    End Function

End Class
