Partial Public Class InitForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーロードします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblPost As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lstPost As System.Windows.Forms.ComboBox
    Friend WithEvents lstName As System.Windows.Forms.ComboBox
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents cmdSet As System.Windows.Forms.Button
    Friend WithEvents cmdInit As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblPost = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.lstPost = New System.Windows.Forms.ComboBox
        Me.lstName = New System.Windows.Forms.ComboBox
        Me.cmdSet = New System.Windows.Forms.Button
        Me.cmdInit = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(208, 20)
        Me.Label1.Text = "名前を選択してください。"
        Me.Label1.Visible = False
        '
        'lblPost
        '
        Me.lblPost.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblPost.Location = New System.Drawing.Point(16, 48)
        Me.lblPost.Name = "lblPost"
        Me.lblPost.Size = New System.Drawing.Size(100, 20)
        Me.lblPost.Text = "所属"
        Me.lblPost.Visible = False
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblName.Location = New System.Drawing.Point(16, 88)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(100, 20)
        Me.lblName.Text = "名前"
        Me.lblName.Visible = False
        '
        'lstPost
        '
        Me.lstPost.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lstPost.Location = New System.Drawing.Point(72, 48)
        Me.lstPost.Name = "lstPost"
        Me.lstPost.Size = New System.Drawing.Size(160, 26)
        Me.lstPost.TabIndex = 5
        Me.lstPost.Visible = False
        '
        'lstName
        '
        Me.lstName.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lstName.Location = New System.Drawing.Point(72, 88)
        Me.lstName.Name = "lstName"
        Me.lstName.Size = New System.Drawing.Size(160, 26)
        Me.lstName.TabIndex = 4
        Me.lstName.Visible = False
        '
        'cmdSet
        '
        Me.cmdSet.Font = New System.Drawing.Font("MS UI Gothic", 14.0!, System.Drawing.FontStyle.Bold)
        Me.cmdSet.Location = New System.Drawing.Point(128, 128)
        Me.cmdSet.Name = "cmdSet"
        Me.cmdSet.Size = New System.Drawing.Size(104, 32)
        Me.cmdSet.TabIndex = 3
        Me.cmdSet.Text = "設定する"
        Me.cmdSet.Visible = False
        '
        'cmdInit
        '
        Me.cmdInit.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold)
        Me.cmdInit.Location = New System.Drawing.Point(52, 42)
        Me.cmdInit.Name = "cmdInit"
        Me.cmdInit.Size = New System.Drawing.Size(120, 32)
        Me.cmdInit.TabIndex = 2
        Me.cmdInit.Text = "初期化する"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(16, 8)
        Me.ProgressBar1.Maximum = 4
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(208, 20)
        Me.ProgressBar1.Visible = False
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(16, 176)
        Me.ProgressBar2.Maximum = 3
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(208, 20)
        Me.ProgressBar2.Visible = False
        '
        'InitForm
        '
        Me.ClientSize = New System.Drawing.Size(240, 212)
        Me.Controls.Add(Me.ProgressBar2)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.cmdInit)
        Me.Controls.Add(Me.cmdSet)
        Me.Controls.Add(Me.lstName)
        Me.Controls.Add(Me.lstPost)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblPost)
        Me.Controls.Add(Me.Label1)
        Me.MinimizeBox = False
        Me.Name = "InitForm"
        Me.Text = "初期設定"
        Me.ResumeLayout(False)

    End Sub

End Class
