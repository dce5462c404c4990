Partial Class OrderForm
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    ' Windows フォーム デザイナで必要です。
    Friend WithEvents txtQty As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl

    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents intQty As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnOrder As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button

    Friend WithEvents lstProducts As System.Windows.Forms.ComboBox
    Friend WithEvents txtProducts As System.Windows.Forms.Label
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents txtStock As System.Windows.Forms.Label
    Friend WithEvents txtStockNum As System.Windows.Forms.Label
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタは使用しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtQty = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.txtStock = New System.Windows.Forms.Label
        Me.txtStockNum = New System.Windows.Forms.Label
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.intQty = New System.Windows.Forms.NumericUpDown
        Me.btnOrder = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.lstProducts = New System.Windows.Forms.ComboBox
        Me.txtProducts = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        '
        'txtQty
        '
        Me.txtQty.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.txtQty.Location = New System.Drawing.Point(8, 72)
        Me.txtQty.Size = New System.Drawing.Size(48, 20)
        Me.txtQty.Text = "個数"
        Me.txtQty.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(234, 264)
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtStock)
        Me.TabPage1.Controls.Add(Me.txtStockNum)
        Me.TabPage1.Controls.Add(Me.DataGrid1)
        Me.TabPage1.Controls.Add(Me.intQty)
        Me.TabPage1.Controls.Add(Me.btnOrder)
        Me.TabPage1.Controls.Add(Me.btnAdd)
        Me.TabPage1.Controls.Add(Me.lstProducts)
        Me.TabPage1.Controls.Add(Me.txtProducts)
        Me.TabPage1.Controls.Add(Me.txtQty)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(226, 239)
        Me.TabPage1.Text = "注文"
        '
        'txtStock
        '
        Me.txtStock.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.txtStock.Location = New System.Drawing.Point(8, 40)
        Me.txtStock.Size = New System.Drawing.Size(48, 20)
        Me.txtStock.Text = "在庫 ："
        Me.txtStock.Visible = False
        '
        'txtStockNum
        '
        Me.txtStockNum.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.txtStockNum.Location = New System.Drawing.Point(64, 40)
        Me.txtStockNum.Size = New System.Drawing.Size(152, 20)
        Me.txtStockNum.Text = "Label4"
        Me.txtStockNum.Visible = False
        '
        'DataGrid1
        '
        Me.DataGrid1.Location = New System.Drawing.Point(8, 104)
        Me.DataGrid1.Size = New System.Drawing.Size(208, 96)
        Me.DataGrid1.Text = "DataGrid1"
        '
        'intQty
        '
        Me.intQty.Location = New System.Drawing.Point(56, 72)
        Me.intQty.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.intQty.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.intQty.Size = New System.Drawing.Size(64, 19)
        Me.intQty.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.intQty.Visible = False
        '
        'btnOrder
        '
        Me.btnOrder.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnOrder.Location = New System.Drawing.Point(160, 208)
        Me.btnOrder.Size = New System.Drawing.Size(56, 24)
        Me.btnOrder.Text = "注文"
        Me.btnOrder.Visible = False
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnAdd.Location = New System.Drawing.Point(160, 72)
        Me.btnAdd.Size = New System.Drawing.Size(56, 24)
        Me.btnAdd.Text = "追加"
        Me.btnAdd.Visible = False
        '
        'lstProducts
        '
        Me.lstProducts.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lstProducts.Location = New System.Drawing.Point(56, 3)
        Me.lstProducts.Size = New System.Drawing.Size(168, 23)
        Me.lstProducts.Visible = False
        '
        'txtProducts
        '
        Me.txtProducts.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.txtProducts.Location = New System.Drawing.Point(8, 8)
        Me.txtProducts.Size = New System.Drawing.Size(48, 20)
        Me.txtProducts.Text = "商品"
        Me.txtProducts.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(226, 239)
        Me.TabPage2.Text = "商品概要"
        '
        'OrderForm
        '
        Me.ClientSize = New System.Drawing.Size(234, 264)
        Me.Controls.Add(Me.TabControl1)
        Me.MinimizeBox = False
        Me.Text = "Order"

    End Sub
End Class
