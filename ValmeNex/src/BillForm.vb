' Shows every order from a web service in a tree split into unbilled and billed branches, displays
' the selected order's header and line items, bills an order, and prints its invoice. BindOrder
' builds the tree once at load, and each order node carries its Order object in Tag so later
' handlers read it back without another fetch. Selecting a node fills the fields and fetches that
' order's items. Billing calls the service, keeps the returned Bill in _bill, moves the node to
' the billed branch and opens the print preview. PrintPage lays out the invoice from _bill and
' DrawStringRight, so it depends on a Bill having been stored first.
Option Explicit On 

Imports System.Data.Sql
Imports System.Drawing.Printing
Imports System.Data.SqlTypes
Imports System.Globalization


Public Class BillForm

    ''' <summary>
    ''' The two root nodes have no Tag, which is how AfterSelect tells them apart from order nodes;
    ''' billing moves order nodes from the first to the second.
    ''' </summary>
    Dim waitingNode As TreeNode
    Dim billedNode As TreeNode
    ''' <summary>
    ''' Written only by billing_Click and read by PrintPage, so it always holds the most recently
    ''' billed order and stays Nothing until a bill succeeds.
    ''' </summary>
    Dim _bill As TALTANOR_WS.Bill       ' Webサービスから取得した請求書
    Dim strSystemName As String = "ZenvaTia Corp. : Order Management System"    ' アプリケーション名

    Public Sub New()
        MyBase.New()
        '
        ' Windows フォーム デザイナ サポートに必要です。
        '
        InitializeComponent()

        '
        ' InitializeComponent() 呼び出しの後に初期化処理を追加してください。
        '
    End Sub

    ''' <summary>
    ''' フォームの初期化処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BillForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Set before the Try so that the Finally block restores the cursor and status text even
        ' when loading fails.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.StatusBar1.Text = "注文情報を読み込んでいます。"

        Try

            Me.BindOrder()

        Catch ex As Exception
            ' If the service call throws, the root nodes are never added, so the tree stays empty.
            MessageBox.Show(ex.Message)
        Finally
            Me.StatusBar1.Text = ""
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' 注文ツリーに注文をバインドする
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BindOrder()

        Dim service As New TALTANOR_WS.TALTANOR_WebService

        ' 未請求ノードと請求済ノードを生成
        Me.waitingNode = New TreeNode("未請求")
        Me.billedNode = New TreeNode("請求済")

        ' All orders come back in one call; each becomes a child whose text is the order id and
        ' whose Tag is the Order itself.
        Dim orders As TALTANOR_WS.Order() = service.GetAllOrders

        ' 請求状態別にノードに追加
        Dim order As TALTANOR_WS.Order
        For Each order In orders
            Dim child As New TreeNode(order.OrderId.ToString)
            child.Tag = order
            ' The branch is chosen by the Specified flag alone; the BillDate value is not read. An
            ' order with BillDateSpecified = True goes under 請求済, any other under 未請求.
            If order.BillDateSpecified Then
                Me.billedNode.Nodes.Add(child)
            Else
                Me.waitingNode.Nodes.Add(child)
            End If
        Next

        ' ノードをツリーに追加し、ツリービューを最展開
        Me.OrderTree.Nodes.Add(waitingNode)
        Me.OrderTree.Nodes.Add(billedNode)
        Me.OrderTree.ExpandAll()

    End Sub

    ''' <summary>
    ''' 請求処理：請求書の発行、印刷プレビュー表示
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub billing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles billing.Click

        Dim service As New TALTANOR_WS.TALTANOR_WebService
        Dim targetNode As TreeNode
        Dim target As TALTANOR_WS.Order

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            ' 選択されている注文を取得
            targetNode = Me.OrderTree.SelectedNode
            ' The billing button is enabled only after AfterSelect shows an unbilled order node,
            ' so the selection here is an order node with an Order in its Tag.
            target = DirectCast(targetNode.Tag, TALTANOR_WS.Order)

            ' 請求処理を実行（Webサービス)
            ' 請求書（Bill)構造体を取得
            _bill = service.Bill(target.OrderId)

            ' 画面の編集
            target.BillDate = Now     ' 請求日を現在時刻に設定
            target.BillDateSpecified = True

            ' ノードの移動
            Me.waitingNode.Nodes.Remove(targetNode)
            Me.billedNode.Nodes.Add(targetNode)

            ' 請求書のプリントプレビュと印刷
            Me.PrintPreviewDialog1.ShowDialog()

            ' Selecting the untagged root raises AfterSelect, which clears the form and disables
            ' the billing button, so the same order cannot be billed twice in a row.
            Me.OrderTree.SelectedNode = Me.waitingNode

            Me.StatusBar1.Text = target.OrderId.ToString & "の請求書を発行しました。"

        Catch ex As Exception
            ' If the Bill call fails, the steps after it are skipped: the node stays unbilled and
            ' _bill keeps its previous value.
            MessageBox.Show(ex.Message)

        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' オーダーツリー：画面に注文の詳細を表示
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OrderTree_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) _
                                        Handles OrderTree.AfterSelect

        ' 選択されて王子ノードに対応するデータがない場合、何もしない
        If Me.OrderTree.SelectedNode.Tag Is Nothing Then
            Me.ClearForm()
            Return
        End If

        ' Web サービス クラスのインスタンスを生成
        Dim service As New TALTANOR_WS.TALTANOR_WebService

        ' 選択された注文を取得
        Dim node As TreeNode
        Dim target As TALTANOR_WS.Order
        node = Me.OrderTree.SelectedNode

        target = DirectCast(node.Tag, TALTANOR_WS.Order)

        ' バインディング

        With target
            ' オーダー情報
            Me.txtCustomer.Text = .CustomerName
            Me.txtEmployee.Text = .EmployeeName

            ' A date is shown only when its Specified flag is set; otherwise the field is blanked
            ' so a previous order's date does not remain. ToShortDateString follows the current
            ' culture.
            If .ShipDateSpecified Then
                Me.txtShipDate.Text = .ShipDate.ToShortDateString
            Else
                Me.txtShipDate.Text = ""
            End If

            If .BillDateSpecified Then
                Me.txtBillDate.Text = .BillDate.ToShortDateString
            Else
                Me.txtBillDate.Text = ""
            End If

            ' 注文明細
            Try
                ' Each selection costs a service round trip; on failure the message is shown and
                ' the grid keeps its previous data source.
                Dim details As TALTANOR_WS.OrderItem() = service.GetOrderDetails(.OrderId)
                Me.OrderDetail.DataSource = details
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                ' In Finally so the proxy is disposed whether or not the details call succeeds.
                service.Dispose()
            End Try

            ' 請求ボタンを Enable にする
            Me.billing.Enabled = Not .BillDateSpecified

            ' クリアボタンを enable にする
            Me.clear.Enabled = True
        End With

        ' 外の注文のバインディングの解放
        target = Nothing

    End Sub

    ''' <summary>
    ''' クリアボタン：画面をクリアする
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clear.Click
        Me.ClearForm()
    End Sub

    ''' <summary>
    ''' 画面をクリアする
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ClearForm()
        ' Resets every field and disables both buttons; only AfterSelect on an order node enables
        ' them again.
        Me.txtCustomer.Text = ""
        Me.txtEmployee.Text = ""
        Me.txtBillDate.Text = ""
        Me.txtShipDate.Text = ""
        Me.OrderDetail.DataSource = Nothing
        Me.billing.Enabled = False
        Me.clear.Enabled = False
    End Sub


    ''' <summary>
    ''' 請求書印刷
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' *****************************************************
        ' 請求書レイアウト作成処理
        ' *****************************************************

        Dim g As Graphics

        ' Table row index: row n has its top at 475 + n × 30, and text sits 7 units lower. Row 0
        ' is the header, items start at row 1, and three summary rows follow the items.
        Dim listItemLoopCount As Integer = 0

        ' Tax is 5% of the pre-tax total; 0.05 is a Double, so the product is computed as a Double
        ' and converted back to Decimal. For TotalPrice 1000, tax is 50 and the total is 1050.
        Dim estimatedTax As Decimal = _bill.TotalPrice * 0.05
        Dim estimatedTotal As Decimal = _bill.TotalPrice + estimatedTax

        ' *****************************
        ' 年月日取得
        ' *****************************
        ' CalendarをJapaneseCalendarに設定
        Dim ciJapan As New CultureInfo("ja-JP")
        ' With the Japanese calendar on this culture, the "g" and "yy" specifiers below print the
        ' era name and the year within that era.
        ciJapan.DateTimeFormat.Calendar = New JapaneseCalendar

        g = e.Graphics

        With g

            ' ○タイトル　”請求書”出力
            .DrawString("請求書", _
                          New Font("ＭＳ ゴシック", 16, FontStyle.Bold), _
                          Brushes.Black, 100, 100)

            ' ○顧客名　”___　御中”出力
            .DrawString(_bill.CustomerName & "御中", _
                        New Font("ＭＳ ゴシック", 12, FontStyle.Underline), _
                        Brushes.Black, 100, 130)

            '　請求日付の出力
            Call DrawStringRight(g, Date.Now.ToString("gyy年M月d日", ciJapan), _
                                 New Font("ＭＳ ゴシック", 11, FontStyle.Regular), _
                                  160, 700)

            ' 請求元参照点出力
            .DrawString("ZenvaTia Corp.", _
                          New Font("ＭＳ ゴシック", 12, FontStyle.Regular), _
                          Brushes.Black, 445, 210)

            ' ○印の作成
            .DrawRectangle(New Pen(Color.Black, 0.5), 660, 189, 60, 60)  ' 枠
            .DrawString("印", _
                          New Font("ＭＳ 明朝", 11, FontStyle.Regular), _
                          Brushes.Black, 680, 212)

            ' 請求元の住所出力
            Call DrawStringRight(g, "〒000-0000", _
                                New Font("ＭＳ 明朝", 11, FontStyle.Regular), _
                                 275, 700)
            ' Each address line is positioned by its own right edge (700, 673, 694), not by a
            ' common margin.
            Call DrawStringRight(g, "東京都架空区見本町1丁目1番1号", _
                                New Font("ＭＳ 明朝", 11, FontStyle.Regular), _
                                 300, 673)
            Call DrawStringRight(g, "00-0000-0000", _
                                New Font("ＭＳ 明朝", 11, FontStyle.Regular), _
                                 325, 694)

            ' ○金額　”金　"__円　也”出力

            ' 金額枠の選択項目部分の決定
            .FillRectangle(New SolidBrush(Color.Silver), 310, 365, 200, 35)  ' 金額枠選択項目
            .DrawRectangle(New Pen(Color.Black, 0.5), 310, 365, 200, 35)  ' 枠

            ' 金額枠の決定
            .DrawString("合計金額", _
                        New Font("ＭＳ 明朝", 12, FontStyle.Regular), _
                        Brushes.Black, 375, 375)

            ' 金額枠の決定
            .DrawString(estimatedTotal.ToString("C"), _
                        New Font("ＭＳ 明朝", 16, FontStyle.Bold), _
                        Brushes.Black, 395, 410)

            ' 罫線描く
            .DrawRectangle(New Pen(Color.Black, 0.5), 310, 400, 200, 50)  ' 枠

            ' リストへの色付け
            .FillRectangle(New SolidBrush(Color.Silver), 100, 475, 275, 30)  ' 枠
            .FillRectangle(New SolidBrush(Color.Silver), 375, 475, 75, 30)  ' 枠
            .FillRectangle(New SolidBrush(Color.Silver), 450, 475, 50, 30)  ' 枠
            .FillRectangle(New SolidBrush(Color.Silver), 500, 475, 100, 30)  ' 枠
            .FillRectangle(New SolidBrush(Color.Silver), 600, 475, 120, 30)  ' 枠

            ' 罫線描く
            .DrawRectangle(New Pen(Color.Black, 0.5), 100, 475 + listItemLoopCount * 30, 275, 30)  ' 枠
            .DrawRectangle(New Pen(Color.Black, 0.5), 375, 475 + listItemLoopCount * 30, 75, 30)  ' 枠
            .DrawRectangle(New Pen(Color.Black, 0.5), 450, 475 + listItemLoopCount * 30, 50, 30)  ' 枠
            .DrawRectangle(New Pen(Color.Black, 0.5), 500, 475 + listItemLoopCount * 30, 100, 30)  ' 枠
            .DrawRectangle(New Pen(Color.Black, 0.5), 600, 475 + listItemLoopCount * 30, 120, 30)  ' 枠

            ' タイトル　”品名”出力　　  
            .DrawString("品名", _
                        New Font("ＭＳ 明朝", 12, FontStyle.Regular), _
                        Brushes.Black, 230, 480)

            ' タイトル　”数量”出力　　  
            .DrawString("数量", _
                        New Font("ＭＳ 明朝", 12, FontStyle.Regular), _
                        Brushes.Black, 395, 480)

            ' タイトル　”単位”出力　　  
            .DrawString("単位", _
                        New Font("ＭＳ 明朝", 12, FontStyle.Regular), _
                        Brushes.Black, 455, 480)

            ' タイトル　”単価”出力　　  
            .DrawString("単価", _
                        New Font("ＭＳ 明朝", 12, FontStyle.Regular), _
                        Brushes.Black, 530, 480)

            ' タイトル　”金額"出力　　  
            .DrawString("金額", _
                        New Font("ＭＳ 明朝", 12, FontStyle.Regular), _
                        Brushes.Black, 640, 480)

            ' ループカウントの加算
            listItemLoopCount += 1

            Dim orderitem As TALTANOR_WS.OrderItem
            '
            ' *****************************
            ' リスト表示
            ' *****************************
            '
            For Each orderitem In _bill.Items

                ' 罫線描く
                .DrawRectangle(New Pen(Color.Black, 0.5), 100, 475 + listItemLoopCount * 30, 275, 30)  ' 枠
                .DrawRectangle(New Pen(Color.Black, 0.5), 375, 475 + listItemLoopCount * 30, 75, 30)  ' 枠
                .DrawRectangle(New Pen(Color.Black, 0.5), 450, 475 + listItemLoopCount * 30, 50, 30)  ' 枠
                .DrawRectangle(New Pen(Color.Black, 0.5), 500, 475 + listItemLoopCount * 30, 100, 30)  ' 枠
                .DrawRectangle(New Pen(Color.Black, 0.5), 600, 475 + listItemLoopCount * 30, 120, 30)  ' 枠

                ' 品名出力
                .DrawString(orderitem.ProductName, _
                                     New Font("ＭＳ 明朝", 12, FontStyle.Regular), _
                                     Brushes.Black, 105, 482 + listItemLoopCount * 30)

                ' 数量出力
                .DrawString(orderitem.Quantity.ToString, _
                                     New Font("ＭＳ 明朝", 12, FontStyle.Regular), _
                                     Brushes.Black, 402, 482 + listItemLoopCount * 30)
                ' ○単位
                .DrawString("個", _
                                    New Font("ＭＳ 明朝", 12, FontStyle.Regular), _
                                    Brushes.Black, 455 + 10, 482 + listItemLoopCount * 30)

                ' 単価出力
                .DrawString(orderitem.Price.ToString("C"), _
                                    New Font("ＭＳ 明朝", 12, FontStyle.Regular), _
                                    Brushes.Black, 525 + 5, 482 + listItemLoopCount * 30)

                ' 小計出力
                .DrawString(orderitem.SubTotal.ToString("C"), _
                                    New Font("ＭＳ 明朝", 12, FontStyle.Regular), _
                                    Brushes.Black, 650, 482 + listItemLoopCount * 30)

                ' ループカウントの加算
                listItemLoopCount += 1
            Next

            ' リストへの色付け
            .FillRectangle(New SolidBrush(Color.Silver), 100, 475 + listItemLoopCount * 30, 500, 30)  ' 枠

            ' 罫線描く
            .DrawRectangle(New Pen(Color.Black, 0.5), 100, 475 + listItemLoopCount * 30, 500, 30)  ' 枠
            .DrawRectangle(New Pen(Color.Black, 0.5), 600, 475 + listItemLoopCount * 30, 120, 30)  ' 枠

            ' 品名出力　"小計"
            .DrawString("小計", _
                        New Font("ＭＳ 明朝", 12, FontStyle.Regular), _
                        Brushes.Black, 550 + 5, 482 + listItemLoopCount * 30)

            ' 合計出力
            .DrawString(_bill.TotalPrice.ToString("C"), _
                                New Font("ＭＳ 明朝", 12, FontStyle.Regular), _
                                Brushes.Black, 650 - 10, 482 + listItemLoopCount * 30)


            ' ループカウントの加算
            listItemLoopCount += 1

            ' リストへの色付け
            .FillRectangle(New SolidBrush(Color.Silver), 100, 475 + listItemLoopCount * 30, 500, 30)  ' 枠

            ' 罫線描く
            .DrawRectangle(New Pen(Color.Black, 0.5), 100, 475 + listItemLoopCount * 30, 500, 30)  ' 枠
            .DrawRectangle(New Pen(Color.Black, 0.5), 600, 475 + listItemLoopCount * 30, 120, 30)  ' 枠

            ' 品名出力　"消費税"
            .DrawString("消費税", _
                        New Font("ＭＳ 明朝", 12, FontStyle.Regular), _
                        Brushes.Black, 538, 482 + listItemLoopCount * 30)

            ' 合計出力
            .DrawString(estimatedTax.ToString("C"), _
                               New Font("ＭＳ 明朝", 12, FontStyle.Regular), _
                               Brushes.Black, 650 - 10, 482 + listItemLoopCount * 30)

            ' ループカウントの加算
            listItemLoopCount += 1

            ' リストへの色付け
            .FillRectangle(New SolidBrush(Color.Silver), 100, 475 + listItemLoopCount * 30, 500, 30)  ' 枠

            ' 罫線描く
            .DrawRectangle(New Pen(Color.Black, 0.5), 100, 475 + listItemLoopCount * 30, 500, 30)  ' 枠
            .DrawRectangle(New Pen(Color.Black, 0.5), 600, 475 + listItemLoopCount * 30, 120, 30)  ' 枠

            ' 品名出力　"合計"
            .DrawString("合計", _
                        New Font("ＭＳ 明朝", 12, FontStyle.Regular), _
                        Brushes.Black, 550 + 5, 482 + listItemLoopCount * 30)

            ' 合計出力
            .DrawString(estimatedTotal.ToString("C"), _
                                New Font("ＭＳ 明朝", 12, FontStyle.Regular), _
                                Brushes.Black, 650 - 10, 482 + listItemLoopCount * 30)

        End With

        ' The whole invoice goes on one page; nothing compares the row positions with the page
        ' height.
        e.HasMorePages = False

    End Sub

    ''' <summary>
    ''' 右揃え文字出力用関数
    ''' </summary>
    ''' <param name="g">グラフィック環境</param>
    ''' <param name="s">出力文字列</param>
    ''' <param name="drawFont">フォント設定</param>
    ''' <param name="y">y座標</param>
    ''' <param name="rightBounds">x座標</param>
    ''' <remarks></remarks>
    Private Sub DrawStringRight(ByRef g As Graphics, ByVal s As String, ByVal drawFont As Font, ByVal y As Integer, ByVal rightBounds As Integer)

        ' Places s so that it ends at rightBounds, with x = rightBounds - measured width. The
        ' size is measured once for the whole string, in the font it is drawn with. The multiline
        ' branch runs only when a vbCr appears after the first character, and the strings passed
        ' in this form contain no vbCr.
        Dim stringSize As SizeF
        stringSize = g.MeasureString(s, drawFont)  ' The size of the string
        ' Single line is easy
        If s.IndexOf(vbCr) > 0 Then
            Dim stringCollection() As String
            stringCollection = s.Split(vbCr)
            ' Multiline is harder, 
            ' but it's the same principle for each line
            Dim strTemp As String
            For Each strTemp In stringCollection
                g.DrawString(strTemp, drawFont, Brushes.Black, _
                             rightBounds - stringSize.Width, y)
                ' Each line moves down by the height measured for the whole string; adding that
                ' Single to the Integer y rounds it.
                y += stringSize.Height
            Next
        Else
            g.DrawString(s, drawFont, Brushes.Black, rightBounds - stringSize.Width, y)
        End If

    End Sub

End Class
