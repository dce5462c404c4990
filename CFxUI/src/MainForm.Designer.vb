Option Strict Off
Option Explicit On

Partial Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "
    Friend WithEvents lstCustomers As System.Windows.Forms.ComboBox
    Friend WithEvents lblEmployeeName As System.Windows.Forms.Label
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents cmdOrder As System.Windows.Forms.Button
    Friend WithEvents lblCustomers As System.Windows.Forms.Label
    Friend WithEvents cmdSync As System.Windows.Forms.Button
    Friend WithEvents lblEmpNameLabel As System.Windows.Forms.Label

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    'メモ: 以下のプロシージャは、Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.cmdOrder = New System.Windows.Forms.Button()
        Me.lblCustomers = New System.Windows.Forms.Label()
        Me.lstCustomers = New System.Windows.Forms.ComboBox()
        Me.cmdSync = New System.Windows.Forms.Button()
        Me.lblEmpNameLabel = New System.Windows.Forms.Label()
        Me.lblEmployeeName = New System.Windows.Forms.Label()
        '
        'cmdReset
        '
        Me.cmdReset.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cmdReset.Location = New System.Drawing.Point(8, 16)
        Me.cmdReset.Size = New System.Drawing.Size(72, 32)
        Me.cmdReset.Text = "リセット"
        '
        'cmdOrder
        '
        Me.cmdOrder.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold)
        Me.cmdOrder.Location = New System.Drawing.Point(160, 168)
        Me.cmdOrder.Size = New System.Drawing.Size(72, 32)
        Me.cmdOrder.Text = "注文"
        Me.cmdOrder.Visible = False
        '
        'lblCustomers
        '
        Me.lblCustomers.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblCustomers.Location = New System.Drawing.Point(8, 136)
        Me.lblCustomers.Size = New System.Drawing.Size(48, 20)
        Me.lblCustomers.Text = "顧客"
        Me.lblCustomers.Visible = False
        '
        'lstCustomers
        '
        Me.lstCustomers.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lstCustomers.Location = New System.Drawing.Point(56, 136)
        Me.lstCustomers.Size = New System.Drawing.Size(176, 23)
        Me.lstCustomers.Visible = False
        '
        'cmdSync
        '
        Me.cmdSync.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cmdSync.Location = New System.Drawing.Point(96, 16)
        Me.cmdSync.Size = New System.Drawing.Size(72, 32)
        Me.cmdSync.Text = "同期"
        '
        'lblEmpNameLabel
        '
        Me.lblEmpNameLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblEmpNameLabel.Location = New System.Drawing.Point(8, 64)
        Me.lblEmpNameLabel.Size = New System.Drawing.Size(168, 20)
        Me.lblEmpNameLabel.Text = "現在の使用者設定"
        Me.lblEmpNameLabel.Visible = False
        '
        'lblEmployeeName
        '
        Me.lblEmployeeName.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblEmployeeName.Location = New System.Drawing.Point(24, 88)
        Me.lblEmployeeName.Size = New System.Drawing.Size(184, 20)
        Me.lblEmployeeName.Visible = False
        '
        'MainForm
        '
        Me.Controls.Add(Me.lblEmployeeName)
        Me.Controls.Add(Me.lblEmpNameLabel)
        Me.Controls.Add(Me.cmdSync)
        Me.Controls.Add(Me.lblCustomers)
        Me.Controls.Add(Me.lstCustomers)
        Me.Controls.Add(Me.cmdOrder)
        Me.Controls.Add(Me.cmdReset)
        Me.MinimizeBox = False
        Me.Text = "Main"

    End Sub

#End Region

End Class
