' Lets a user pick a product and quantity, revealing controls in stages: loading binds the product
' list, a selection shows the stock and quantity controls, and a quantity change shows the add
' button.
Imports System
Imports System.Data
Imports System.Data.SqlServerCe

Public Class OrderForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化処理を追加します。

    End Sub

    Private Sub Order_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call BindingSetup()
        txtProducts.Visible = True
        lstProducts.Visible = True
    End Sub

    Private Sub BindingSetup()
        Dim p As New Product
        Dim dt As DataTable = p.GetProducts
        lstProducts.DataSource = dt
        lstProducts.ValueMember = "ProductId"
        lstProducts.DisplayMember = "ProductName"

        ' The list and this box share one DataTable, so they share one binding position and the
        ' stock shown follows the selected product.
        txtStockNum.DataBindings.Add(New Binding("Text", dt, "Stock"))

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
End Class
