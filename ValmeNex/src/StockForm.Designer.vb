Partial Class StockForm
    Inherits System.Windows.Forms.Form

    'フォームがデザイナによってオーバーライドされ、コンポーネントの一覧をクリーンアップするために dispose を実行します。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents StockGrid As System.Windows.Forms.DataGrid
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents Header1 As ValmeNex.Header
    Friend WithEvents ProductsTableStyle As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents ProductIDColumn As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents StockColumn As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents updateStock As System.Windows.Forms.Button
    Friend WithEvents clear As System.Windows.Forms.Button
    Friend WithEvents ProductNameColumn As System.Windows.Forms.DataGridTextBoxColumn

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更してください。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.StockGrid = New System.Windows.Forms.DataGrid()
        Me.ProductsTableStyle = New System.Windows.Forms.DataGridTableStyle()
        Me.ProductIDColumn = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.ProductNameColumn = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.StockColumn = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.updateStock = New System.Windows.Forms.Button()
        Me.Header1 = New ValmeNex.Header()
        Me.clear = New System.Windows.Forms.Button()
        CType(Me.StockGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StockGrid
        '
        Me.StockGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.StockGrid.DataMember = ""
        Me.StockGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.StockGrid.Location = New System.Drawing.Point(24, 80)
        Me.StockGrid.Name = "StockGrid"
        Me.StockGrid.Size = New System.Drawing.Size(500, 384)
        Me.StockGrid.TabIndex = 1
        Me.StockGrid.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.ProductsTableStyle})
        '
        'ProductsTableStyle
        '
        Me.ProductsTableStyle.DataGrid = Me.StockGrid
        Me.ProductsTableStyle.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.ProductIDColumn, Me.ProductNameColumn, Me.StockColumn})
        Me.ProductsTableStyle.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.ProductsTableStyle.MappingName = "Product[]"
        '
        'ProductIDColumn
        '
        Me.ProductIDColumn.Format = ""
        Me.ProductIDColumn.FormatInfo = Nothing
        Me.ProductIDColumn.HeaderText = "商品ID"
        Me.ProductIDColumn.MappingName = "ProductID"
        Me.ProductIDColumn.ReadOnly = True
        Me.ProductIDColumn.Width = 75
        '
        'ProductNameColumn
        '
        Me.ProductNameColumn.Format = ""
        Me.ProductNameColumn.FormatInfo = Nothing
        Me.ProductNameColumn.HeaderText = "商品名"
        Me.ProductNameColumn.MappingName = "ProductName"
        Me.ProductNameColumn.ReadOnly = True
        Me.ProductNameColumn.Width = 300
        '
        'StockColumn
        '
        Me.StockColumn.Format = "###,###,###,###,##0"
        Me.StockColumn.FormatInfo = Nothing
        Me.StockColumn.HeaderText = "在庫"
        Me.StockColumn.MappingName = "Stock"
        Me.StockColumn.Width = 75
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 501)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(542, 22)
        Me.StatusBar1.TabIndex = 4
        Me.StatusBar1.Text = "StatusBar1"
        '
        'updateStock
        '
        Me.updateStock.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.updateStock.Enabled = False
        Me.updateStock.Location = New System.Drawing.Point(334, 470)
        Me.updateStock.Name = "updateStock"
        Me.updateStock.Size = New System.Drawing.Size(96, 23)
        Me.updateStock.TabIndex = 2
        Me.updateStock.Text = "在庫更新(&S)"
        '
        'Header1
        '
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(542, 72)
        Me.Header1.TabIndex = 0
        Me.Header1.TabStop = False
        '
        'clear
        '
        Me.clear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clear.Enabled = False
        Me.clear.Location = New System.Drawing.Point(438, 470)
        Me.clear.Name = "clear"
        Me.clear.Size = New System.Drawing.Size(96, 23)
        Me.clear.TabIndex = 3
        Me.clear.Text = "クリア"
        '
        'StockForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(542, 523)
        Me.Controls.Add(Me.clear)
        Me.Controls.Add(Me.Header1)
        Me.Controls.Add(Me.updateStock)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.StockGrid)
        Me.MinimumSize = New System.Drawing.Size(550, 550)
        Me.Name = "StockForm"
        Me.Text = "Example Office Goods Ltd. : Order Management System"
        CType(Me.StockGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
