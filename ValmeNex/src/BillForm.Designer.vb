Partial Class BillForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents Header1 As Header
    Friend WithEvents OrderTree As System.Windows.Forms.TreeView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCustomer As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployee As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OrderDetail As System.Windows.Forms.DataGrid
    Friend WithEvents ProductNameColumn As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents QuantityColumn As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents SubTotalColumn As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents OrderItemTableStyle As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtShipDate As System.Windows.Forms.TextBox
    Friend WithEvents txtBillDate As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents billing As System.Windows.Forms.Button
    Friend WithEvents clear As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(BillForm))
        Me.billing = New System.Windows.Forms.Button
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.Header1 = New ValmeNex.Header
        Me.OrderTree = New System.Windows.Forms.TreeView
        Me.clear = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCustomer = New System.Windows.Forms.TextBox
        Me.txtEmployee = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.OrderDetail = New System.Windows.Forms.DataGrid
        Me.OrderItemTableStyle = New System.Windows.Forms.DataGridTableStyle
        Me.ProductNameColumn = New System.Windows.Forms.DataGridTextBoxColumn
        Me.QuantityColumn = New System.Windows.Forms.DataGridTextBoxColumn
        Me.SubTotalColumn = New System.Windows.Forms.DataGridTextBoxColumn
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtShipDate = New System.Windows.Forms.TextBox
        Me.txtBillDate = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        CType(Me.OrderDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'billing
        '
        Me.billing.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.billing.Enabled = False
        Me.billing.Location = New System.Drawing.Point(384, 528)
        Me.billing.Name = "billing"
        Me.billing.Size = New System.Drawing.Size(104, 25)
        Me.billing.TabIndex = 12
        Me.billing.Text = "請求書発行(&B)"
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 557)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(592, 16)
        Me.StatusBar1.TabIndex = 14
        Me.StatusBar1.Text = "StatusBar1"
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
        'OrderTree
        '
        Me.OrderTree.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.OrderTree.ImageIndex = -1
        Me.OrderTree.Location = New System.Drawing.Point(8, 96)
        Me.OrderTree.Name = "OrderTree"
        Me.OrderTree.SelectedImageIndex = -1
        Me.OrderTree.Size = New System.Drawing.Size(176, 424)
        Me.OrderTree.TabIndex = 2
        '
        'clear
        '
        Me.clear.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.clear.Location = New System.Drawing.Point(496, 528)
        Me.clear.Name = "clear"
        Me.clear.Size = New System.Drawing.Size(90, 25)
        Me.clear.TabIndex = 13
        Me.clear.Text = "クリア"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "注文(&O)"
        '
        'txtCustomer
        '
        Me.txtCustomer.Location = New System.Drawing.Point(248, 80)
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.ReadOnly = True
        Me.txtCustomer.Size = New System.Drawing.Size(120, 19)
        Me.txtCustomer.TabIndex = 4
        Me.txtCustomer.TabStop = False
        Me.txtCustomer.Text = ""
        '
        'txtEmployee
        '
        Me.txtEmployee.Location = New System.Drawing.Point(248, 103)
        Me.txtEmployee.Name = "txtEmployee"
        Me.txtEmployee.ReadOnly = True
        Me.txtEmployee.Size = New System.Drawing.Size(120, 19)
        Me.txtEmployee.TabIndex = 8
        Me.txtEmployee.TabStop = False
        Me.txtEmployee.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(192, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "担当者"
        '
        'OrderDetail
        '
        Me.OrderDetail.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right Or System.Windows.Forms.AnchorStyles.Top)
        Me.OrderDetail.DataMember = ""
        Me.OrderDetail.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.OrderDetail.Location = New System.Drawing.Point(192, 136)
        Me.OrderDetail.Name = "OrderDetail"
        Me.OrderDetail.ReadOnly = True
        Me.OrderDetail.Size = New System.Drawing.Size(392, 384)
        Me.OrderDetail.TabIndex = 11
        Me.OrderDetail.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.OrderItemTableStyle})
        '
        'OrderItemTableStyle
        '
        Me.OrderItemTableStyle.DataGrid = Me.OrderDetail
        Me.OrderItemTableStyle.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.ProductNameColumn, Me.QuantityColumn, Me.SubTotalColumn})
        Me.OrderItemTableStyle.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.OrderItemTableStyle.MappingName = "OrderItem[]"
        '
        'ProductNameColumn
        '
        Me.ProductNameColumn.Format = ""
        Me.ProductNameColumn.FormatInfo = Nothing
        Me.ProductNameColumn.HeaderText = "商品"
        Me.ProductNameColumn.MappingName = "ProductName"
        Me.ProductNameColumn.Width = 150
        '
        'QuantityColumn
        '
        Me.QuantityColumn.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.QuantityColumn.Format = ""
        Me.QuantityColumn.FormatInfo = Nothing
        Me.QuantityColumn.HeaderText = "数量"
        Me.QuantityColumn.MappingName = "Quantity"
        Me.QuantityColumn.Width = 75
        '
        'SubTotalColumn
        '
        Me.SubTotalColumn.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.SubTotalColumn.Format = "###,###,###,###0"
        Me.SubTotalColumn.FormatInfo = Nothing
        Me.SubTotalColumn.HeaderText = "小計"
        Me.SubTotalColumn.MappingName = "SubTotal"
        Me.SubTotalColumn.Width = 75
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(376, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "請求日"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(376, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "出荷日"
        '
        'txtShipDate
        '
        Me.txtShipDate.Location = New System.Drawing.Point(432, 80)
        Me.txtShipDate.Name = "txtShipDate"
        Me.txtShipDate.ReadOnly = True
        Me.txtShipDate.Size = New System.Drawing.Size(136, 19)
        Me.txtShipDate.TabIndex = 6
        Me.txtShipDate.TabStop = False
        Me.txtShipDate.Text = ""
        '
        'txtBillDate
        '
        Me.txtBillDate.Location = New System.Drawing.Point(432, 103)
        Me.txtBillDate.Name = "txtBillDate"
        Me.txtBillDate.ReadOnly = True
        Me.txtBillDate.Size = New System.Drawing.Size(136, 19)
        Me.txtBillDate.TabIndex = 10
        Me.txtBillDate.TabStop = False
        Me.txtBillDate.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(192, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "お客様"
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Location = New System.Drawing.Point(152, 17)
        Me.PrintPreviewDialog1.MinimumSize = New System.Drawing.Size(375, 250)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.TransparencyKey = System.Drawing.Color.Empty
        Me.PrintPreviewDialog1.Visible = False
        '
        'BillForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(592, 573)
        Me.Controls.Add(Me.OrderDetail)
        Me.Controls.Add(Me.txtEmployee)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCustomer)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.clear)
        Me.Controls.Add(Me.OrderTree)
        Me.Controls.Add(Me.Header1)
        Me.Controls.Add(Me.billing)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtShipDate)
        Me.Controls.Add(Me.txtBillDate)
        Me.Controls.Add(Me.Label5)
        Me.MinimumSize = New System.Drawing.Size(600, 600)
        Me.Name = "BillForm"
        Me.Text = "ZenvaTia Corp. : Order Management System"
        CType(Me.OrderDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
