' A Windows Forms screen for building an order, reviewing past orders and browsing a product
' catalog. On load it checks StatusData for customer and employee IDs and binds the product list.
' Picking a product and changing the quantity reveal further controls, and Add appends a line to
' the form's Details collection, shown in DataGrid1. Order hands that collection to OrderManager
' to build and save an Order. Switching tabs binds the history list (tab 1) or the catalog (tab
' 2), and CatalogBound keeps image lookups from running before the catalog is bound.
Option Strict On

Imports System.Reflection
Imports System.Resources
Public Class OrderForm

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        '初期化後の処理を InitializeComponent() 呼び出しの後で追加します。
    End Sub

    ''' <summary>
    ''' Collects the order lines across Add clicks for the life of the form, and is the collection
    ''' passed to CreateOrder.
    ''' </summary>
    Dim Details As New DetailsCollection
    ''' <summary>
    ''' Stays False until tab 2 is first bound, so selection events raised while that list's
    ''' DataSource is first assigned skip the image lookup.
    ''' </summary>
    Dim CatalogBound As Boolean = False

    Private Sub Order_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim S As New StatusData()
        ' A zero in either ID means the session was not set up, so the form closes and skips all
        ' binding.
        If (S.CustomerID = 0 Or S.EmployeeID = 0) Then
            MessageBox.Show("データが初期化されていません。")
            Me.Close()
            Exit Sub
        End If
        ProductsBinding()
        txtProducts.Visible = True
        lstProducts.Visible = True
        DataGrid1.Font = New Font("MS UI Gothic", 11.25!, FontStyle.Bold)
        DataGrid2.Font = New Font("MS UI Gothic", 11.25!, FontStyle.Bold)
    End Sub

    Private Sub ProductsBinding()
        Dim pm As New ProductManager
        Dim DT As DataTable = pm.GetProductList
        lstProducts.DataSource = DT
        lstProducts.ValueMember = "ProductId"
        lstProducts.DisplayMember = "ProductName"
        ' The text boxes bind to the same DataTable as the list, so they share its position and
        ' show the selected product's Stock and Price.
        txtStockNum.DataBindings.Add(New Binding("Text", DT, "Stock"))
        txtPrice.DataBindings.Add(New Binding("Text", DT, "Price"))
    End Sub

    Private Sub lstProducts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstProducts.SelectedIndexChanged
        txtStock.Visible = True
        txtStockNum.Visible = True
        txtQty.Visible = True
        intQty.Visible = True
    End Sub

    Private Sub intQty_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles intQty.ValueChanged
        btnAdd.Visible = True
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' The price comes from txtPrice's bound text, so it is the selected row's price;
        ' Decimal.Parse throws if that text is empty or not numeric.
        Details.AddItem(CInt(lstProducts.SelectedValue), CInt(intQty.Value), Decimal.Parse(txtPrice.Text))
        ' Clearing first makes the grid re-read the collection, since assigning the same instance
        ' again would not change its source.
        DataGrid1.DataSource = Nothing
        DataGrid1.DataSource = Me.Details
        btnOrder.Visible = True
    End Sub

    Private Sub btnOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrder.Click
        Dim Status As New StatusData()
        Dim OrderClass As Order = OrderManager.CreateOrder(Status, Me.Details)
        OrderManager.SaveOrder(OrderClass)
        Close()
    End Sub

    Private Sub ListOrder_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstOrder.SelectedIndexChanged
        ' SelectedValue is the OrderID column chosen as ValueMember on tab 1, cast to Guid.
        Dim OrderClass As Order = OrderManager.GetOrder(CType(lstOrder.SelectedValue, System.Guid))
        DataGrid2.DataSource = Nothing
        DataGrid2.DataSource = OrderClass.OrderDetails
    End Sub

    Private Sub lstCatalogProducts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCatalogProducts.SelectedIndexChanged
        If CatalogBound = True Then
            PictureBox1.Image = Nothing
            ' The resource name is "Image" plus the product ID, e.g. ID 5 looks up "Image5".
            PictureBox1.Image = LoadImage("Image" & lstCatalogProducts.SelectedValue.ToString)
            PictureBox1.Show()
        End If
    End Sub

    ''' <summary>
    ''' Any failure, such as a missing assembly or a resource that is not an Image, returns Nothing,
    ''' which leaves the picture box empty.
    ''' </summary>
    Protected Function LoadImage(ByVal imageName As String) As Image
        Try
            Dim assembly As Assembly = System.Reflection.Assembly.Load("VeldaViaCFx")
            Dim resourceMan As New ResourceManager("VeldaViaCFx.Images", assembly)
            Return CType(resourceMan.GetObject(imageName), Image)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Select Case TabControl1.SelectedIndex
            Case 1
                Dim S As New StatusData()
                Dim historyDT As DataTable = OrderManager.GetOrderHistory(S.CustomerID)
                lstOrder.ValueMember = "OrderID"
                lstOrder.DisplayMember = "OrderDate"
                lstOrder.DataSource = historyDT.DefaultView
            Case 2
                Dim pm As New ProductManager
                Dim DT As DataTable = pm.GetProductList
                lstCatalogProducts.DataSource = DT
                lstCatalogProducts.ValueMember = "ProductId"
                CatalogBound = True
                lstCatalogProducts.DisplayMember = "ProductName"
                ' Reselecting tab 2 would otherwise add a second Text binding to each box, which
                ' throws.
                txtCatalogStock.DataBindings.Clear()
                txtCatalogPrice.DataBindings.Clear()
                txtCatalogStock.DataBindings.Add(New Binding("Text", DT, "Stock"))
                txtCatalogPrice.DataBindings.Add(New Binding("Text", DT, "Price"))
        End Select
    End Sub
End Class
