Option Strict On

Partial Class OrderForm
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.customer = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.employee = New System.Windows.Forms.ComboBox
        Me.btnOrder = New System.Windows.Forms.Button
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.OrderGrid = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.ProductNameColumn = New System.Windows.Forms.DataGridTextBoxColumn
        Me.QuantityColumn = New System.Windows.Forms.DataGridTextBoxColumn
        Me.SubTotalColumn = New System.Windows.Forms.DataGridTextBoxColumn
        Me.IsOrderColumn = New System.Windows.Forms.DataGridBoolColumn
        Me.productTree = New System.Windows.Forms.TreeView
        Me.Label11 = New System.Windows.Forms.Label
        Me.clear = New System.Windows.Forms.Button
        Me.Header1 = New ValmeNex.Header
        Me.txtQuantity = New System.Windows.Forms.NumericUpDown
        Me.addOrder = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.productImage = New System.Windows.Forms.PictureBox
        Me.txtPrice = New System.Windows.Forms.TextBox
        Me.txtStock = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtProductName = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        CType(Me.OrderGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(168, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "お客様(&C)"
        '
        'customer
        '
        Me.customer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.customer.Location = New System.Drawing.Point(232, 78)
        Me.customer.Name = "customer"
        Me.customer.Size = New System.Drawing.Size(130, 20)
        Me.customer.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(376, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "担当社員(&E)"
        '
        'employee
        '
        Me.employee.DisplayMember = "EmployeeName"
        Me.employee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.employee.Location = New System.Drawing.Point(456, 78)
        Me.employee.Name = "employee"
        Me.employee.Size = New System.Drawing.Size(130, 20)
        Me.employee.TabIndex = 6
        Me.employee.ValueMember = "EmployeeId"
        '
        'btnOrder
        '
        Me.btnOrder.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnOrder.Enabled = False
        Me.btnOrder.Location = New System.Drawing.Point(401, 528)
        Me.btnOrder.Name = "btnOrder"
        Me.btnOrder.Size = New System.Drawing.Size(90, 25)
        Me.btnOrder.TabIndex = 17
        Me.btnOrder.Text = "発注(&O)"
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 557)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(592, 16)
        Me.StatusBar1.TabIndex = 19
        '
        'OrderGrid
        '
        Me.OrderGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OrderGrid.CaptionText = "注文一覧"
        Me.OrderGrid.DataMember = ""
        Me.OrderGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.OrderGrid.Location = New System.Drawing.Point(176, 248)
        Me.OrderGrid.Name = "OrderGrid"
        Me.OrderGrid.Size = New System.Drawing.Size(408, 272)
        Me.OrderGrid.TabIndex = 16
        Me.OrderGrid.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.OrderGrid
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.ProductNameColumn, Me.QuantityColumn, Me.SubTotalColumn, Me.IsOrderColumn})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "ArrayList"
        '
        'ProductNameColumn
        '
        Me.ProductNameColumn.Format = ""
        Me.ProductNameColumn.FormatInfo = Nothing
        Me.ProductNameColumn.HeaderText = "商品"
        Me.ProductNameColumn.MappingName = "ProductName"
        Me.ProductNameColumn.ReadOnly = True
        Me.ProductNameColumn.Width = 150
        '
        'QuantityColumn
        '
        Me.QuantityColumn.Format = ""
        Me.QuantityColumn.FormatInfo = Nothing
        Me.QuantityColumn.HeaderText = "数量"
        Me.QuantityColumn.MappingName = "Quantity"
        Me.QuantityColumn.Width = 75
        '
        'SubTotalColumn
        '
        Me.SubTotalColumn.Format = ""
        Me.SubTotalColumn.FormatInfo = Nothing
        Me.SubTotalColumn.HeaderText = "小計"
        Me.SubTotalColumn.MappingName = "SubTotal"
        Me.SubTotalColumn.ReadOnly = True
        Me.SubTotalColumn.Width = 75
        '
        'IsOrderColumn
        '
        Me.IsOrderColumn.AllowNull = False
        Me.IsOrderColumn.FalseValue = CType(False, Object)
        Me.IsOrderColumn.HeaderText = "発注"
        Me.IsOrderColumn.MappingName = "IsOrder"
        Me.IsOrderColumn.NullValue = Nothing
        Me.IsOrderColumn.TrueValue = CType(True, Object)
        Me.IsOrderColumn.Width = 50
        '
        'productTree
        '
        Me.productTree.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Bottom)
        Me.productTree.ImageIndex = -1
        Me.productTree.Location = New System.Drawing.Point(8, 96)
        Me.productTree.Name = "productTree"
        Me.productTree.SelectedImageIndex = -1
        Me.productTree.Size = New System.Drawing.Size(160, 424)
        Me.productTree.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 23)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "商品(&P)"
        '
        'clear
        '
        Me.clear.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.clear.Enabled = False
        Me.clear.Location = New System.Drawing.Point(496, 528)
        Me.clear.Name = "clear"
        Me.clear.Size = New System.Drawing.Size(90, 25)
        Me.clear.TabIndex = 18
        Me.clear.Text = "クリア"
        '
        'Header1
        '
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(592, 72)
        Me.Header1.TabIndex = 0
        Me.Header1.TabStop = False
        '
        'txtQuantity
        '
        Me.txtQuantity.Location = New System.Drawing.Point(408, 192)
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Size = New System.Drawing.Size(160, 19)
        Me.txtQuantity.TabIndex = 14
        Me.txtQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'addOrder
        '
        Me.addOrder.Location = New System.Drawing.Point(480, 216)
        Me.addOrder.Name = "addOrder"
        Me.addOrder.Size = New System.Drawing.Size(88, 23)
        Me.addOrder.TabIndex = 15
        Me.addOrder.Text = "注文追加(&A)"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(328, 192)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 23)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "注文個数(&Q)"
        '
        'productImage
        '
        Me.productImage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.productImage.Location = New System.Drawing.Point(176, 112)
        Me.productImage.Name = "productImage"
        Me.productImage.Size = New System.Drawing.Size(136, 128)
        Me.productImage.TabIndex = 21
        Me.productImage.TabStop = False
        '
        'txtPrice
        '
        Me.txtPrice.Location = New System.Drawing.Point(408, 168)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.ReadOnly = True
        Me.txtPrice.Size = New System.Drawing.Size(160, 19)
        Me.txtPrice.TabIndex = 12
        Me.txtPrice.TabStop = False
        Me.txtPrice.Text = ""
        Me.txtPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtStock
        '
        Me.txtStock.Location = New System.Drawing.Point(408, 144)
        Me.txtStock.Name = "txtStock"
        Me.txtStock.ReadOnly = True
        Me.txtStock.Size = New System.Drawing.Size(160, 19)
        Me.txtStock.TabIndex = 10
        Me.txtStock.TabStop = False
        Me.txtStock.Text = ""
        Me.txtStock.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(328, 144)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 23)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "在庫"
        '
        'txtProductName
        '
        Me.txtProductName.Location = New System.Drawing.Point(408, 120)
        Me.txtProductName.Name = "txtProductName"
        Me.txtProductName.ReadOnly = True
        Me.txtProductName.Size = New System.Drawing.Size(160, 19)
        Me.txtProductName.TabIndex = 8
        Me.txtProductName.TabStop = False
        Me.txtProductName.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(328, 120)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 23)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "商品名"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(328, 168)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 23)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "価格"
        '
        'OrderForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(592, 573)
        Me.Controls.Add(Me.txtQuantity)
        Me.Controls.Add(Me.addOrder)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.productImage)
        Me.Controls.Add(Me.txtPrice)
        Me.Controls.Add(Me.txtStock)
        Me.Controls.Add(Me.txtProductName)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Header1)
        Me.Controls.Add(Me.clear)
        Me.Controls.Add(Me.productTree)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.btnOrder)
        Me.Controls.Add(Me.OrderGrid)
        Me.Controls.Add(Me.customer)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.employee)
        Me.Controls.Add(Me.Label11)
        Me.MinimumSize = New System.Drawing.Size(600, 600)
        Me.Name = "OrderForm"
        Me.Text = "Example Office Supply Co. : Order Management System"
        CType(Me.OrderGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnOrder As System.Windows.Forms.Button
    Friend WithEvents customer As System.Windows.Forms.ComboBox
    Friend WithEvents employee As System.Windows.Forms.ComboBox
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents OrderGrid As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents QuantityColumn As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents productTree As System.Windows.Forms.TreeView
    Friend WithEvents Header1 As ValmeNex.Header
    Friend WithEvents ProductNameColumn As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents SubTotalColumn As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents IsOrderColumn As System.Windows.Forms.DataGridBoolColumn
    Friend WithEvents txtQuantity As System.Windows.Forms.NumericUpDown
    Friend WithEvents addOrder As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents productImage As System.Windows.Forms.PictureBox
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents txtStock As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtProductName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents clear As System.Windows.Forms.Button

#End Region

End Class
