<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label3 = New System.Windows.Forms.Label
        Me.EmployeeComboBox = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.CustomerComboBox = New System.Windows.Forms.ComboBox
        Me.NewOrderGrid = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnAdd = New System.Windows.Forms.Button
        Me.SendOrderButton = New System.Windows.Forms.Button
        Me.QuantityInput = New System.Windows.Forms.NumericUpDown
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ProductsListBox = New System.Windows.Forms.ListBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ShipPrintButton = New System.Windows.Forms.Button
        Me.FindOrderTextBox = New System.Windows.Forms.TextBox
        Me.OrdersListBox = New System.Windows.Forms.ListBox
        Me.OrderDetailGrid = New System.Windows.Forms.DataGridView
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.StockUpdateButton = New System.Windows.Forms.Button
        Me.StockGrid = New System.Windows.Forms.DataGridView
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.ReportShowButton = New System.Windows.Forms.Button
        Me.AspnetkitDataSet1 = New ValmeNex.TALTANOR_DALWS.ASPNETKITDataSet
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.WebService1 = New ValmeNex.TALTANOR_DALWS.DALWS
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.NewOrderGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QuantityInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.OrderDetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.StockGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.AspnetkitDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Table
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 501)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(2, 3, 14, 2)
        Me.StatusStrip1.Size = New System.Drawing.Size(711, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 57)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(711, 444)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.EmployeeComboBox)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.CustomerComboBox)
        Me.TabPage1.Controls.Add(Me.NewOrderGrid)
        Me.TabPage1.Controls.Add(Me.btnAdd)
        Me.TabPage1.Controls.Add(Me.SendOrderButton)
        Me.TabPage1.Controls.Add(Me.QuantityInput)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.ProductsListBox)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(703, 415)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "発注"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 345)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 16)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "数量"
        '
        'EmployeeComboBox
        '
        Me.EmployeeComboBox.DisplayMember = "Name"
        Me.EmployeeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EmployeeComboBox.FormattingEnabled = True
        Me.EmployeeComboBox.Location = New System.Drawing.Point(546, 10)
        Me.EmployeeComboBox.Name = "EmployeeComboBox"
        Me.EmployeeComboBox.Size = New System.Drawing.Size(152, 24)
        Me.EmployeeComboBox.TabIndex = 10
        Me.EmployeeComboBox.ValueMember = "EmployeeID"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(488, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "担当者"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(250, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 16)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "顧客名"
        '
        'CustomerComboBox
        '
        Me.CustomerComboBox.DisplayMember = "CustomerName"
        Me.CustomerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustomerComboBox.FormattingEnabled = True
        Me.CustomerComboBox.Location = New System.Drawing.Point(308, 10)
        Me.CustomerComboBox.Name = "CustomerComboBox"
        Me.CustomerComboBox.Size = New System.Drawing.Size(154, 24)
        Me.CustomerComboBox.TabIndex = 7
        Me.CustomerComboBox.ValueMember = "CustomerID"
        '
        'NewOrderGrid
        '
        Me.NewOrderGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NewOrderGrid.Columns.Add(Me.DataGridViewTextBoxColumn2)
        Me.NewOrderGrid.Columns.Add(Me.DataGridViewTextBoxColumn1)
        Me.NewOrderGrid.Columns.Add(Me.DataGridViewTextBoxColumn3)
        Me.NewOrderGrid.Columns.Add(Me.DataGridViewTextBoxColumn4)
        Me.NewOrderGrid.Columns.Add(Me.DataGridViewTextBoxColumn5)
        Me.NewOrderGrid.Location = New System.Drawing.Point(253, 45)
        Me.NewOrderGrid.Name = "NewOrderGrid"
        Me.NewOrderGrid.ReadOnly = True
        Me.NewOrderGrid.RowTemplate.Height = 21
        Me.NewOrderGrid.Size = New System.Drawing.Size(447, 327)
        Me.NewOrderGrid.TabIndex = 6
        Me.NewOrderGrid.Text = "DataGridView1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "商品ID"
        Me.DataGridViewTextBoxColumn2.Name = "ProductID"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "商品名"
        Me.DataGridViewTextBoxColumn1.Name = "ProductName"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "数量"
        Me.DataGridViewTextBoxColumn3.Name = "Quantity"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "単価"
        Me.DataGridViewTextBoxColumn4.Name = "UnitPrice"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "価格"
        Me.DataGridViewTextBoxColumn5.Name = "Price"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Location = New System.Drawing.Point(172, 340)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(65, 27)
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "追加"
        '
        'SendOrderButton
        '
        Me.SendOrderButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SendOrderButton.Location = New System.Drawing.Point(609, 378)
        Me.SendOrderButton.Name = "SendOrderButton"
        Me.SendOrderButton.Size = New System.Drawing.Size(88, 31)
        Me.SendOrderButton.TabIndex = 4
        Me.SendOrderButton.Text = "発注"
        '
        'QuantityInput
        '
        Me.QuantityInput.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.QuantityInput.Location = New System.Drawing.Point(53, 342)
        Me.QuantityInput.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.QuantityInput.Name = "QuantityInput"
        Me.QuantityInput.Size = New System.Drawing.Size(114, 23)
        Me.QuantityInput.TabIndex = 3
        Me.QuantityInput.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.QuantityInput.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.PictureBox1.Location = New System.Drawing.Point(9, 140)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(227, 194)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'ProductsListBox
        '
        Me.ProductsListBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ProductsListBox.DisplayMember = "商品名"
        Me.ProductsListBox.FormattingEnabled = True
        Me.ProductsListBox.ItemHeight = 16
        Me.ProductsListBox.Location = New System.Drawing.Point(9, 17)
        Me.ProductsListBox.Name = "ProductsListBox"
        Me.ProductsListBox.Size = New System.Drawing.Size(227, 116)
        Me.ProductsListBox.TabIndex = 0
        Me.ProductsListBox.ValueMember = "商品ID"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.ShipPrintButton)
        Me.TabPage2.Controls.Add(Me.FindOrderTextBox)
        Me.TabPage2.Controls.Add(Me.OrdersListBox)
        Me.TabPage2.Controls.Add(Me.OrderDetailGrid)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(703, 415)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "出荷指示"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(247, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "明細"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "オーダー一覧"
        '
        'ShipPrintButton
        '
        Me.ShipPrintButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ShipPrintButton.BackColor = System.Drawing.SystemColors.Control
        Me.ShipPrintButton.Location = New System.Drawing.Point(560, 360)
        Me.ShipPrintButton.Name = "ShipPrintButton"
        Me.ShipPrintButton.Size = New System.Drawing.Size(134, 41)
        Me.ShipPrintButton.TabIndex = 4
        Me.ShipPrintButton.Text = "出荷指示書印刷"
        Me.ShipPrintButton.UseVisualStyleBackColor = False
        '
        'FindOrderTextBox
        '
        Me.FindOrderTextBox.Location = New System.Drawing.Point(8, 37)
        Me.FindOrderTextBox.Name = "FindOrderTextBox"
        Me.FindOrderTextBox.Size = New System.Drawing.Size(234, 23)
        Me.FindOrderTextBox.TabIndex = 2
        '
        'OrdersListBox
        '
        Me.OrdersListBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.OrdersListBox.DisplayMember = "オーダーID"
        Me.OrdersListBox.FormattingEnabled = True
        Me.OrdersListBox.HorizontalScrollbar = True
        Me.OrdersListBox.ItemHeight = 16
        Me.OrdersListBox.Items.AddRange(New Object() {"77552513-8bbc-450b-805d-b773ce77e3a1", "XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"})
        Me.OrdersListBox.Location = New System.Drawing.Point(8, 73)
        Me.OrdersListBox.Name = "OrdersListBox"
        Me.OrdersListBox.Size = New System.Drawing.Size(234, 276)
        Me.OrdersListBox.TabIndex = 1
        Me.OrdersListBox.ValueMember = "オーダーID"
        '
        'OrderDetailGrid
        '
        Me.OrderDetailGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OrderDetailGrid.Location = New System.Drawing.Point(249, 37)
        Me.OrderDetailGrid.Name = "OrderDetailGrid"
        Me.OrderDetailGrid.ReadOnly = True
        Me.OrderDetailGrid.RowTemplate.Height = 21
        Me.OrderDetailGrid.Size = New System.Drawing.Size(444, 317)
        Me.OrderDetailGrid.TabIndex = 0
        Me.OrderDetailGrid.Text = "DataGridView1"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.StockUpdateButton)
        Me.TabPage3.Controls.Add(Me.StockGrid)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(703, 415)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "在庫管理"
        '
        'StockUpdateButton
        '
        Me.StockUpdateButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StockUpdateButton.Location = New System.Drawing.Point(572, 25)
        Me.StockUpdateButton.Name = "StockUpdateButton"
        Me.StockUpdateButton.Size = New System.Drawing.Size(125, 31)
        Me.StockUpdateButton.TabIndex = 2
        Me.StockUpdateButton.Text = "在庫情報更新"
        '
        'StockGrid
        '
        Me.StockGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StockGrid.Location = New System.Drawing.Point(17, 25)
        Me.StockGrid.Name = "StockGrid"
        Me.StockGrid.RowTemplate.Height = 21
        Me.StockGrid.Size = New System.Drawing.Size(541, 359)
        Me.StockGrid.TabIndex = 0
        Me.StockGrid.Text = "DataGridView1"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.ReportShowButton)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(703, 415)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "レポート"
        '
        'ReportShowButton
        '
        Me.ReportShowButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ReportShowButton.Location = New System.Drawing.Point(20, 33)
        Me.ReportShowButton.Name = "ReportShowButton"
        Me.ReportShowButton.Size = New System.Drawing.Size(195, 69)
        Me.ReportShowButton.TabIndex = 0
        Me.ReportShowButton.Text = "売上実績レポート"
        Me.ReportShowButton.UseVisualStyleBackColor = False
        '
        'AspnetkitDataSet1
        '
        Me.AspnetkitDataSet1.DataSetName = "ASPNETKITDataSet"
        '
        'WebService1
        '
        Me.WebService1.Credentials = Nothing
        Me.WebService1.Url = "http://localhost/taltanor_ws/DALWS.asmx"
        Me.WebService1.UseDefaultCredentials = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.MaximumSize = New System.Drawing.Size(738, 59)
        Me.PictureBox2.MinimumSize = New System.Drawing.Size(738, 59)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(738, 59)
        Me.PictureBox2.TabIndex = 2
        Me.PictureBox2.TabStop = False
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkBlue
        Me.ClientSize = New System.Drawing.Size(711, 523)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "MainForm"
        Me.Text = "受注管理システム"
        Me.StatusStrip1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.NewOrderGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QuantityInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.OrderDetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.StockGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.AspnetkitDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ProductsListBox As System.Windows.Forms.ListBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents OrderDetailGrid As System.Windows.Forms.DataGridView
    Friend WithEvents FindOrderTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OrdersListBox As System.Windows.Forms.ListBox
    Friend WithEvents 商品名DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 数量DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 単価DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 小計DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents ReportShowButton As System.Windows.Forms.Button
    Friend WithEvents SendOrderButton As System.Windows.Forms.Button
    Friend WithEvents QuantityInput As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents NewOrderGrid As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StockGrid As System.Windows.Forms.DataGridView
    Friend WithEvents StockUpdateButton As System.Windows.Forms.Button
    Friend WithEvents ShipPrintButton As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents CustomerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents EmployeeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents AspnetkitDataSet1 As ValmeNex.TALTANOR_DALWS.ASPNETKITDataSet
    Friend WithEvents BindingSource_Products As System.Windows.Forms.BindingSource
    Friend WithEvents BindingSource_OrderInfo As System.Windows.Forms.BindingSource
    Friend WithEvents WebService1 As ValmeNex.TALTANOR_DALWS.DALWS
    Friend WithEvents BindingSource_OrderDetail As System.Windows.Forms.BindingSource
    Friend WithEvents BindingSource_Stock As System.Windows.Forms.BindingSource
    Friend WithEvents BindingSource_Chage As System.Windows.Forms.BindingSource
    Friend WithEvents BindingSource_Customer As System.Windows.Forms.BindingSource
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 商品IDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents MainFormBindingSource As System.Windows.Forms.BindingSource
End Class
