Partial Class StartForm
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更してください。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents btnOrder As System.Windows.Forms.Button
    Friend WithEvents btnShip As System.Windows.Forms.Button
    Friend WithEvents Header1 As ValmeNex.Header
    Friend WithEvents btnBill As System.Windows.Forms.Button
    Friend WithEvents btnStock As System.Windows.Forms.Button
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents Header2 As ValmeNex.Header
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnOrder = New System.Windows.Forms.Button
        Me.btnShip = New System.Windows.Forms.Button
        Me.btnBill = New System.Windows.Forms.Button
        Me.btnStock = New System.Windows.Forms.Button
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.Header2 = New ValmeNex.Header
        Me.SuspendLayout()
        '
        'btnOrder
        '
        Me.btnOrder.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnOrder.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOrder.Location = New System.Drawing.Point(16, 80)
        Me.btnOrder.Name = "btnOrder"
        Me.btnOrder.Size = New System.Drawing.Size(128, 155)
        Me.btnOrder.TabIndex = 0
        Me.btnOrder.Text = "発注(&O)"
        Me.btnOrder.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnShip
        '
        Me.btnShip.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnShip.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnShip.Location = New System.Drawing.Point(160, 80)
        Me.btnShip.Name = "btnShip"
        Me.btnShip.Size = New System.Drawing.Size(128, 155)
        Me.btnShip.TabIndex = 1
        Me.btnShip.Text = "出荷指示(&S)"
        Me.btnShip.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnBill
        '
        Me.btnBill.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnBill.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBill.Location = New System.Drawing.Point(304, 80)
        Me.btnBill.Name = "btnBill"
        Me.btnBill.Size = New System.Drawing.Size(128, 155)
        Me.btnBill.TabIndex = 2
        Me.btnBill.Text = "請求書発行(&B)"
        Me.btnBill.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnStock
        '
        Me.btnStock.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnStock.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnStock.Location = New System.Drawing.Point(448, 80)
        Me.btnStock.Name = "btnStock"
        Me.btnStock.Size = New System.Drawing.Size(128, 155)
        Me.btnStock.TabIndex = 3
        Me.btnStock.Text = "在庫管理(&T)"
        Me.btnStock.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 240)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(594, 20)
        Me.StatusBar1.TabIndex = 4
        '
        'Header2
        '
        Me.Header2.Location = New System.Drawing.Point(0, 0)
        Me.Header2.Name = "Header2"
        Me.Header2.Size = New System.Drawing.Size(932, 72)
        Me.Header2.TabIndex = 5
        '
        'StartForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(594, 260)
        Me.Controls.Add(Me.Header2)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.btnOrder)
        Me.Controls.Add(Me.btnShip)
        Me.Controls.Add(Me.btnBill)
        Me.Controls.Add(Me.btnStock)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(600, 285)
        Me.MinimumSize = New System.Drawing.Size(600, 285)
        Me.Name = "StartForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Example Office Goods Ltd. : Order Management System"
        Me.ResumeLayout(False)

    End Sub

End Class
