' Edits stock figures for all products fetched from the web service: the array is bound to a grid,
' and the whole array is sent back on update. A CurrencyManager over the array raises
' PositionChanged as the user moves between rows. The handler records each row's stock on entry,
' and on leaving a row whose stock changed it enables the update and clear buttons. BindProducts
' reloads from the service and resets this tracking; it runs at load and again to discard edits.
Imports ValmeNex.TALTANOR_WS
Public Class StockForm

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' WithEvents lets the Handles clause on cm_PositionChanged follow cm each time BindProducts
    ''' reassigns it.
    ''' </summary>
    Private WithEvents cm As System.Windows.Forms.CurrencyManager
    Private _products() As Product
    ''' <summary>
    ''' -1 means no row has been entered since the last bind, so the first position change cannot
    ''' enable the buttons.
    ''' </summary>
    Private previousPosition As Integer = -1
    Private previousStock As Integer = 0
    Private previousProduct As Product
    Private strSystemName As String = "Example Office Goods Ltd. : Order Management System"

    Private Sub StockForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BindProducts()
    End Sub

    Private Sub BindProducts()
        Dim ws As New TALTANOR_WebService()
        Me.Cursor = Cursors.WaitCursor
        Try
            StatusBar1.Text = "在庫情報を読み込んでいます。"
            _products = ws.GetAllProducts()
            Me.StockGrid.DataSource = _products
            previousPosition = -1
            updateStock.Enabled = False
            clear.Enabled = False
            ' BindingContext returns the same manager the grid uses for this array, so Position
            ' tracks the grid's current row.
            cm = CType(Me.BindingContext(_products), CurrencyManager)
            ' The row selected at load gets its baseline now, as later rows do when entered.
            If cm.Count > 0 Then cm_PositionChanged(cm, EventArgs.Empty)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ws.Dispose()
            StatusBar1.Text = ""
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub updateStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updateStock.Click
        Dim ws As New TALTANOR_WebService()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Every product is sent, not just changed ones. The buttons are disabled only after a
            ' successful call, so after a failure they stay enabled for a retry.
            ws.SetProductsStock(_products)
            updateStock.Enabled = False
            clear.Enabled = False
            StatusBar1.Text = "更新が完了しました。"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ws.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clear.Click
        Dim result As DialogResult = MessageBox.Show("変更をクリアしてもよろしいですか？", strSystemName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.Yes Then
            BindProducts()
        End If
    End Sub

    Private Sub cm_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cm.PositionChanged
        ' A change is noticed only when the user leaves the row, so editing the current row does
        ' not enable the buttons until another row is selected.
        If previousPosition > -1 AndAlso previousPosition <> cm.Position AndAlso previousStock <> previousProduct.Stock Then
            updateStock.Enabled = True
            clear.Enabled = True
        End If
        ' The cast relies on every bound item being a Product.
        previousProduct = CType(cm.Current, Product)
        previousStock = previousProduct.Stock
        previousPosition = cm.Position
    End Sub
End Class
