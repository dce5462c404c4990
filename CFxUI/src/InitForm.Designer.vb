Partial Class InitForm
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblPost As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblPost = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.lstPost = New System.Windows.Forms.ComboBox
        Me.lstName = New System.Windows.Forms.ComboBox
        Me.cmdInit = New System.Windows.Forms.Button
        Me.cmdReset = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Size = New System.Drawing.Size(208, 20)
        Me.Label1.Text = "名前を選択してください。"
        Me.Label1.Visible = False
        '
        'lblPost
        '
        Me.lblPost.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblPost.Location = New System.Drawing.Point(16, 48)
        Me.lblPost.Text = "所属"
        Me.lblPost.Visible = False
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblName.Location = New System.Drawing.Point(16, 88)
        Me.lblName.Text = "名前"
        Me.lblName.Visible = False
        '
        'lstPost
        '
        Me.lstPost.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lstPost.Location = New System.Drawing.Point(72, 48)
        Me.lstPost.Size = New System.Drawing.Size(160, 27)
        Me.lstPost.Visible = False
        '
        'lstName
        '
        Me.lstName.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lstName.Location = New System.Drawing.Point(72, 88)
        Me.lstName.Size = New System.Drawing.Size(160, 27)
        Me.lstName.Visible = False
        '
        'cmdInit
        '
        Me.cmdInit.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Bold)
        Me.cmdInit.Location = New System.Drawing.Point(128, 128)
        Me.cmdInit.Size = New System.Drawing.Size(104, 32)
        Me.cmdInit.Text = "設定する"
        Me.cmdInit.Visible = False
        '
        'cmdReset
        '
        Me.cmdReset.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold)
        Me.cmdReset.Location = New System.Drawing.Point(104, 40)
        Me.cmdReset.Size = New System.Drawing.Size(120, 32)
        Me.cmdReset.Text = "初期化する"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(16, 8)
        Me.ProgressBar1.Maximum = 4
        Me.ProgressBar1.Size = New System.Drawing.Size(208, 20)
        Me.ProgressBar1.Visible = False
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(16, 176)
        Me.ProgressBar2.Maximum = 3
        Me.ProgressBar2.Size = New System.Drawing.Size(208, 20)
        Me.ProgressBar2.Visible = False
        '
        'InitForm
        '
        Me.ClientSize = New System.Drawing.Size(240, 212)
        Me.Controls.Add(Me.ProgressBar2)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.cmdInit)
        Me.Controls.Add(Me.lstName)
        Me.Controls.Add(Me.lstPost)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblPost)
        Me.Controls.Add(Me.Label1)
        Me.MinimizeBox = False
        Me.Text = "初期設定"

    End Sub

#End Region
    Friend WithEvents lstPost As System.Windows.Forms.ComboBox
    Friend WithEvents lstName As System.Windows.Forms.ComboBox
    Friend WithEvents cmdInit As System.Windows.Forms.Button
End Class
