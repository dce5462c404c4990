Partial Class OrderForm
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents txtQty As System.Windows.Forms.Label

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtQty = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.txtPrice = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtStock = New System.Windows.Forms.Label
        Me.txtStockNum = New System.Windows.Forms.Label
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.intQty = New System.Windows.Forms.NumericUpDown
        Me.btnOrder = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.lstProducts = New System.Windows.Forms.ComboBox
        Me.txtProducts = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label7 = New System.Windows.Forms.Label
        Me.DataGrid2 = New System.Windows.Forms.DataGrid
        Me.lstOrder = New System.Windows.Forms.ListBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.txtCatalogPrice = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCatalogStock = New System.Windows.Forms.Label
        Me.lstCatalogProducts = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtQty
        '
        Me.txtQty.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.txtQty.Location = New System.Drawing.Point(8, 72)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(48, 20)
        Me.txtQty.Text = "個数"
        Me.txtQty.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(242, 288)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtPrice)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtStock)
        Me.TabPage1.Controls.Add(Me.txtStockNum)
        Me.TabPage1.Controls.Add(Me.DataGrid1)
        Me.TabPage1.Controls.Add(Me.intQty)
        Me.TabPage1.Controls.Add(Me.btnOrder)
        Me.TabPage1.Controls.Add(Me.btnAdd)
        Me.TabPage1.Controls.Add(Me.lstProducts)
        Me.TabPage1.Controls.Add(Me.txtProducts)
        Me.TabPage1.Controls.Add(Me.txtQty)
        Me.TabPage1.Location = New System.Drawing.Point(0, 0)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(242, 265)
        Me.TabPage1.Text = "注文"
        '
        'txtPrice
        '
        Me.txtPrice.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.txtPrice.Location = New System.Drawing.Point(168, 40)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(56, 20)
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(128, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 20)
        Me.Label1.Text = "金額"
        '
        'txtStock
        '
        Me.txtStock.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.txtStock.Location = New System.Drawing.Point(8, 40)
        Me.txtStock.Name = "txtStock"
        Me.txtStock.Size = New System.Drawing.Size(48, 20)
        Me.txtStock.Text = "在庫 ："
        Me.txtStock.Visible = False
        '
        'txtStockNum
        '
        Me.txtStockNum.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.txtStockNum.Location = New System.Drawing.Point(64, 40)
        Me.txtStockNum.Name = "txtStockNum"
        Me.txtStockNum.Size = New System.Drawing.Size(64, 20)
        Me.txtStockNum.Visible = False
        '
        'DataGrid1
        '
        Me.DataGrid1.Location = New System.Drawing.Point(16, 104)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(192, 112)
        Me.DataGrid1.TabIndex = 4
        '
        'intQty
        '
        Me.intQty.Location = New System.Drawing.Point(56, 72)
        Me.intQty.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.intQty.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.intQty.Name = "intQty"
        Me.intQty.Size = New System.Drawing.Size(64, 22)
        Me.intQty.TabIndex = 5
        Me.intQty.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.intQty.Visible = False
        '
        'btnOrder
        '
        Me.btnOrder.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnOrder.Location = New System.Drawing.Point(160, 224)
        Me.btnOrder.Name = "btnOrder"
        Me.btnOrder.Size = New System.Drawing.Size(56, 24)
        Me.btnOrder.TabIndex = 6
        Me.btnOrder.Text = "注文"
        Me.btnOrder.Visible = False
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnAdd.Location = New System.Drawing.Point(160, 72)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(56, 24)
        Me.btnAdd.TabIndex = 7
        Me.btnAdd.Text = "追加"
        Me.btnAdd.Visible = False
        '
        'lstProducts
        '
        Me.lstProducts.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lstProducts.Location = New System.Drawing.Point(56, 3)
        Me.lstProducts.Name = "lstProducts"
        Me.lstProducts.Size = New System.Drawing.Size(168, 22)
        Me.lstProducts.TabIndex = 8
        Me.lstProducts.Visible = False
        '
        'txtProducts
        '
        Me.txtProducts.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.txtProducts.Location = New System.Drawing.Point(8, 8)
        Me.txtProducts.Name = "txtProducts"
        Me.txtProducts.Size = New System.Drawing.Size(48, 20)
        Me.txtProducts.Text = "商品"
        Me.txtProducts.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.DataGrid2)
        Me.TabPage2.Controls.Add(Me.lstOrder)
        Me.TabPage2.Location = New System.Drawing.Point(0, 0)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(234, 262)
        Me.TabPage2.Text = "注文履歴"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(16, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(184, 20)
        Me.Label7.Text = "過去の注文履歴参照"
        '
        'DataGrid2
        '
        Me.DataGrid2.Location = New System.Drawing.Point(16, 120)
        Me.DataGrid2.Name = "DataGrid2"
        Me.DataGrid2.Size = New System.Drawing.Size(176, 136)
        Me.DataGrid2.TabIndex = 1
        '
        'lstOrder
        '
        Me.lstOrder.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lstOrder.Location = New System.Drawing.Point(16, 32)
        Me.lstOrder.Name = "lstOrder"
        Me.lstOrder.Size = New System.Drawing.Size(184, 77)
        Me.lstOrder.TabIndex = 2
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.PictureBox1)
        Me.TabPage3.Controls.Add(Me.txtCatalogPrice)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.txtCatalogStock)
        Me.TabPage3.Controls.Add(Me.lstCatalogProducts)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Location = New System.Drawing.Point(0, 0)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(242, 265)
        Me.TabPage3.Text = "商品カタログ"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(10, 88)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(215, 160)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'txtCatalogPrice
        '
        Me.txtCatalogPrice.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.txtCatalogPrice.Location = New System.Drawing.Point(66, 40)
        Me.txtCatalogPrice.Name = "txtCatalogPrice"
        Me.txtCatalogPrice.Size = New System.Drawing.Size(103, 20)
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(10, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 20)
        Me.Label3.Text = "金額"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(10, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 20)
        Me.Label4.Text = "在庫 ："
        '
        'txtCatalogStock
        '
        Me.txtCatalogStock.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.txtCatalogStock.Location = New System.Drawing.Point(66, 64)
        Me.txtCatalogStock.Name = "txtCatalogStock"
        Me.txtCatalogStock.Size = New System.Drawing.Size(103, 20)
        '
        'lstCatalogProducts
        '
        Me.lstCatalogProducts.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lstCatalogProducts.Location = New System.Drawing.Point(66, 15)
        Me.lstCatalogProducts.Name = "lstCatalogProducts"
        Me.lstCatalogProducts.Size = New System.Drawing.Size(159, 22)
        Me.lstCatalogProducts.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(10, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.Text = "商品"
        '
        'OrderForm
        '
        Me.ClientSize = New System.Drawing.Size(242, 303)
        Me.Controls.Add(Me.TabControl1)
        Me.MinimizeBox = False
        Me.Name = "OrderForm"
        Me.Text = "Order"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents intQty As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnOrder As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents txtProducts As System.Windows.Forms.Label
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents txtStock As System.Windows.Forms.Label
    Friend WithEvents txtStockNum As System.Windows.Forms.Label
    Friend WithEvents lstProducts As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPrice As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DataGrid2 As System.Windows.Forms.DataGrid
    Friend WithEvents lstOrder As System.Windows.Forms.ListBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCatalogPrice As System.Windows.Forms.Label
    Friend WithEvents txtCatalogStock As System.Windows.Forms.Label
    Friend WithEvents lstCatalogProducts As System.Windows.Forms.ComboBox
End Class
