' Shows orders from the TALTANOR web service in a tree split into an unshipped group and a shipped
' group, displays the selected order's details, and ships it. Load fills the tree through
' BindOrder, and each order node carries its Order in Tag. Selecting a node fills the text boxes
' and the detail grid. The ship button calls the service, keeps the returned Ship in _ship, moves
' the node to the shipped group and opens the print preview. The PrintPage handler draws a
' shipping instruction sheet from _ship, which only the ship click sets.
Imports System.Drawing.Printing
Imports ValmeNex.TALTANOR_WS

Partial Public Class ShipForm

    Public Sub New()
        MyBase.New()

        '
        ' Windows フォーム デザイナ サポートに必要です。
        '
        InitializeComponent()

        '
        ' InitializeComponent() 呼び出しの後で初期化処理を追加してください。
        '
    End Sub

    ''' <summary>
    ''' The group roots are built in BindOrder and reused by shipping_Click to move nodes. Their Tag
    ''' stays Nothing, which is how AfterSelect tells a group node from an order node.
    ''' </summary>
    Dim waitingNode As TreeNode
    Dim shippedNode As TreeNode

    ''' <summary>
    ''' The cursor and status text are reset in Finally, so a failing service call still leaves the
    ''' form usable. The error is shown, and the tree may then be empty.
    ''' </summary>
    Private Sub ShipForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Me.StatusBar1.Text = "注文情報を読み込んでいます..."
        Try
            Me.BindOrder()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            Me.StatusBar1.Text = ""
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Each order becomes a node titled with its id. ShipDateSpecified picks the group: an order
    ''' with it True goes under 出荷済, otherwise under 未出荷.
    ''' </summary>
    Private Sub BindOrder()
        Dim taltanorWs As New TALTANOR_WebService()
        waitingNode = New TreeNode("未出荷")
        shippedNode = New TreeNode("出荷済")
        ' If the service returns no orders, both groups are still added, with no children.
        Dim orders() As Order = taltanorWs.GetAllOrders()
        For Each o As Order In orders
            Dim n As New TreeNode(o.OrderId.ToString())
            n.Tag = o
            If o.ShipDateSpecified = True Then
                Me.shippedNode.Nodes.Add(n)
            Else
                Me.waitingNode.Nodes.Add(n)
            End If
        Next
        Me.OrderTree.Nodes.Add(Me.waitingNode)
        Me.OrderTree.Nodes.Add(Me.shippedNode)
        Me.OrderTree.ExpandAll()
    End Sub

    ''' <summary>
    ''' Holds the Ship returned by the most recent ship call. PrintPage reads it.
    ''' </summary>
    Private _ship As Ship
    ''' <summary>
    ''' The selected node must be an order node. AfterSelect enables this button only for unshipped
    ''' orders. A missing or wrong selection throws, and the catch shows the error.
    ''' </summary>
    Private Sub shipping_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles shipping.Click
        Dim taltanorWs As New TALTANOR_WebService()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim n As TreeNode = Me.OrderTree.SelectedNode
            Dim o As Order = CType(n.Tag, Order)
            ' The server call comes first, so if it fails, the local Order and the tree stay
            ' unchanged.
            Me._ship = taltanorWs.Ship(o.OrderId)
            ' Updating the cached Order keeps it consistent, so reselecting the node shows the
            ' local ship time and disables shipping.
            o.ShipDate = Now
            o.ShipDateSpecified = True
            Me.waitingNode.Nodes.Remove(n)
            Me.shippedNode.Nodes.Add(n)

            PrintPreviewDialog1.ShowDialog()

            ' Selecting a group root fires AfterSelect with a Nothing Tag, which clears the form
            ' and disables both buttons.
            Me.OrderTree.SelectedNode = Me.waitingNode
            Me.StatusBar1.Text = o.OrderId.ToString() & "を出荷しました。"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub OrderTree_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles OrderTree.AfterSelect
        If Me.OrderTree.SelectedNode.Tag Is Nothing Then
            Me.ClearForm()      'ノードを選択していないとき(ルートノードをクリックしたとき)はフォームをクリア
        Else
            Dim taltanorWs As New TALTANOR_WebService()
            Dim o As TALTANOR_WS.Order = CType(Me.OrderTree.SelectedNode.Tag, TALTANOR_WS.Order)
            With o
                Me.txtCustomer.Text = .CustomerName
                Me.txtEmployee.Text = .EmployeeName
                ' A web service date is used only when its Specified flag is True; otherwise the
                ' box is blanked.
                If .BillDateSpecified = True Then
                    Me.txtBillDate.Text = .BillDate.ToShortDateString()
                Else
                    Me.txtBillDate.Text = ""
                End If
                If .ShipDateSpecified = True Then
                    Me.txtShipDate.Text = .ShipDate.ToShortDateString()
                Else
                    Me.txtShipDate.Text = ""
                End If
                Try
                    ' Details are fetched on every selection. A failure leaves the grid's previous
                    ' DataSource in place.
                    Me.OrderDetail.DataSource = taltanorWs.GetOrderDetails(.OrderId)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                Finally
                    taltanorWs.Dispose()
                End Try
                ' Already shipped orders cannot be shipped again from the form.
                Me.shipping.Enabled = Not o.ShipDateSpecified
                Me.clear.Enabled = True
            End With

        End If
    End Sub

    Private Sub clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clear.Click
        Me.ClearForm()
    End Sub

    Private Sub ClearForm()
        Me.txtCustomer.Text = ""
        Me.txtEmployee.Text = ""
        Me.txtBillDate.Text = ""
        Me.txtShipDate.Text = ""
        Me.OrderDetail.DataSource = Nothing
        Me.shipping.Enabled = False
        Me.clear.Enabled = False
    End Sub


    ''' <summary>
    ''' Draws one page at fixed coordinates. The table header sits at y 400, and item rows are 25
    ''' high from y 425. For example, the third item (lineCount 2) has its frames at y 475 and its
    ''' text at y 480.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim g As Graphics = e.Graphics
        Dim lineCount As Integer = 0
        With g
            .DrawString("出荷指示書", New Font("ＭＳ ゴシック", 14, FontStyle.Bold), Brushes.Black, 100, 100)


            .DrawString("担当者 ： " & Me._ship.EmployeeOfOrder, New Font("ＭＳ ゴシック", 10, FontStyle.Bold), Brushes.Black, 400, 100)
            .DrawString("受け者 ： " & Me._ship.EmployeeInCharge, New Font("ＭＳ ゴシック", 10, FontStyle.Bold), Brushes.Black, 400, 125)

            ' With JapaneseCalendar, "g" prints the era name and "yy" the year within the era.
            Dim culture As New System.Globalization.CultureInfo("ja-JP")
            culture.DateTimeFormat.Calendar = New System.Globalization.JapaneseCalendar()
            ' The date line is right-aligned to end at x 700, on y 155.
            Me.DrawStringRight(g, DateTime.Now.ToString("gyy年M月d日", culture), New Font("ＭＳ ゴシック", 10), 155, 700)

            .DrawString("注文番号", New Font("ＭＳ ゴシック", 14, FontStyle.Bold), Brushes.Black, 100, 180)
            .DrawString(Me._ship.OrderId.ToString, New Font("ＭＳ ゴシック", 14, FontStyle.Bold), Brushes.Black, 250, 180)

            .DrawString("配送先", New Font("ＭＳ ゴシック", 14, FontStyle.Bold), Brushes.Black, 100, 250)
            .DrawString(Me._ship.CustomerName, New Font("ＭＳ ゴシック", 14, FontStyle.Bold), Brushes.Black, 100, 285)
            .DrawString(Me._ship.CustomerAddress, New Font("ＭＳ ゴシック", 14, FontStyle.Bold), Brushes.Black, 100, 320)
            .DrawString("TEL ： " & Me._ship.CustomerTel, New Font("ＭＳ ゴシック", 10), Brushes.Black, 330, 355)
            .DrawString("FAX ： " & Me._ship.CustomerFax, New Font("ＭＳ ゴシック", 10), Brushes.Black, 580, 355)

            ' The background width of 615 equals the four column widths 95+330+95+95, spanning x
            ' 100 to 715.
            .FillRectangle(New SolidBrush(Color.Silver), 100, 400, 615, 25)           'ヘッダー行の背景色
            .DrawRectangle(New Pen(Color.Black, 0.5), 100, 400, 95, 25)               'ヘッダー行の枠(ID)
            .DrawRectangle(New Pen(Color.Black, 0.5), 195, 400, 330, 25)              'ヘッダー行の枠(商品名)
            .DrawRectangle(New Pen(Color.Black, 0.5), 525, 400, 95, 25)               'ヘッダー行の枠(数量)
            .DrawRectangle(New Pen(Color.Black, 0.5), 620, 400, 95, 25)               'ヘッダー行の枠(単位)

            ' The header labels are drawn inside the loop, so with no items only the empty header
            ' frames and background appear.
            For Each item As TALTANOR_WS.OrderItem In Me._ship.Items                                 'ヘッダー行の文字

                '                                                                           'ヘッダー行
                .DrawString("商品ID", New Font("ＭＳ 明朝", 10), Brushes.Black, 122, 404)     '   ID
                .DrawString("品名", New Font("ＭＳ 明朝", 10), Brushes.Black, 355, 404)       '   名前
                .DrawString("数量", New Font("ＭＳ 明朝", 10), Brushes.Black, 555, 404)       ' 数量
                .DrawString("単位", New Font("ＭＳ 明朝", 10), Brushes.Black, 650, 404)       ' 単位

                '                   ベース垂直座標
                .DrawRectangle(New Pen(Color.Black, 0.5), 100, 425 + (lineCount * 25), 95, 25)  '   ID
                .DrawRectangle(New Pen(Color.Black, 0.5), 195, 425 + (lineCount * 25), 330, 25) '   名前
                .DrawRectangle(New Pen(Color.Black, 0.5), 525, 425 + (lineCount * 25), 95, 25)  ' 数量
                .DrawRectangle(New Pen(Color.Black, 0.5), 620, 425 + (lineCount * 25), 95, 25)  ' 単位

                ' lineCount advances with the loop, so Items(lineCount) is the current item.
                .DrawString(Me._ship.Items(lineCount).ProductId, New Font("ＭＳ 明朝", 10), Brushes.Black, 100 + 4, 430 + (lineCount * 25))      '   ID
                .DrawString(Me._ship.Items(lineCount).ProductName, New Font("ＭＳ 明朝", 10), Brushes.Black, 195 + 4, 430 + (lineCount * 25))    '   名前
                .DrawString(Me._ship.Items(lineCount).Quantity, New Font("ＭＳ 明朝", 10), Brushes.Black, 525 + 37, 430 + (lineCount * 25))      ' 数量
                .DrawString("個", New Font("ＭＳ 明朝", 10), Brushes.Black, 620 + 34, 430 + (lineCount * 25))                                    ' 単位

                lineCount = lineCount + 1

            Next

        End With
    End Sub

    ' Draws the text right-aligned so that it ends at rightBounds.
    Private Sub DrawStringRight(ByRef g As Graphics, _
        ByVal s As String, ByVal drawFont As Font, _
        ByVal y As Integer, ByVal rightBounds As Integer)

        ' The whole string is measured once. Every line is placed at the same x taken from that
        ' total width, and y steps by the total measured height.
        Dim proposedSize As SizeF = g.MeasureString(s, drawFont)
        ' A carriage return only at position 0 does not count, so that string takes the
        ' single-line branch.
        If s.IndexOf(vbCr) > 0 Then
            Dim ss As String() = s.Split(vbCr)
            For Each s1 As String In ss
                g.DrawString(s1, drawFont, Brushes.Black, rightBounds - proposedSize.Width, y)
                y = y + proposedSize.Height
            Next
        Else
            g.DrawString(s, drawFont, Brushes.Black, rightBounds - proposedSize.Width, y)
        End If
    End Sub

End Class
