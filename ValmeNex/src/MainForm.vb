''' <summary>
''' Runs an order-entry client whose data all comes from the web service WebService1 and is kept in
''' bound controls. On load, the form records the security zone it was launched from, then fills the
''' product, customer, employee, order and stock views, and refreshes each tab's data when that tab
''' is selected. productTable, orderinfoTable and orderdetailTable are shared between handlers:
''' adding a line reads productTable, and printing reads orderinfoTable and orderdetailTable. New
''' order lines collect in NewOrderGrid, whose cells 0, 2 and 3 are turned into XML and sent to the
''' service. Report display is allowed only in the MyComputer zone.
''' </summary>
Public Class MainForm
    ''' <summary>
    ''' Kept so btnAdd_Click can look up a product's name and unit price by 商品ID without another
    ''' service call.
    ''' </summary>
    Dim productTable As TALTANOR_DALWS.ASPNETKITDataSet.ProductsDataTable
    ''' <summary>
    ''' Searched by PrintPage for the selected order's header fields; it is replaced whenever the
    ''' orders list is reloaded.
    ''' </summary>
    Dim orderinfoTable As TALTANOR_DALWS.ASPNETKITDataSet.OrderInfoDataTable
    ''' <summary>
    ''' Holds the detail rows of the order most recently selected in OrdersListBox, and PrintPage
    ''' prints exactly these rows.
    ''' </summary>
    Dim orderdetailTable As TALTANOR_DALWS.ASPNETKITDataSet.OrderDetailDataTable
    ''' <summary>
    ''' Set once on load and read by the report button to decide whether ReportsViewer may open.
    ''' </summary>
    Dim zone As Security.SecurityZone

    '画面ロード
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'ゾーンチェック用
        Dim args As Object = _
               System.AppDomain.CurrentDomain.GetData("APP_LAUNCH_URL")
        ' Without a launch URL in the AppDomain data, the assembly's own file path is used, which
        ' Zone.CreateFromUrl maps to a local zone.
        If args Is Nothing Then
            args = System.Reflection.Assembly.GetExecutingAssembly.Location
        End If

        ' The CType assumes the launch data is a string; both sources above supply one.
        zone = _
            System.Security.Policy.Zone.CreateFromUrl(CType(args, String)).SecurityZone

        Select Case zone
            Case Security.SecurityZone.Internet
                Me.ToolStripStatusLabel1.Text = "インターネット"
            Case Security.SecurityZone.Intranet
                Me.ToolStripStatusLabel1.Text = "イントラネット"
            Case Security.SecurityZone.MyComputer
                Me.ToolStripStatusLabel1.Text = "マイコンピュータ"
            Case Security.SecurityZone.Trusted
                Me.ToolStripStatusLabel1.Text = "信頼済みサイト"
            Case Security.SecurityZone.Untrusted
                Me.ToolStripStatusLabel1.Text = "制限つきサイト"
            Case Security.SecurityZone.NoZone
                Me.ToolStripStatusLabel1.Text = "不明なゾーン"
        End Select

        '接続先はプロジェクトのプロパティで設定
        WebService1.Url = My.Resources.ResourceManager.GetString("ValmeNex_TALTANOR_DALWS_DALWS")

        '商品一覧の取得とリストボックスへの描画
        productTable = WebService1.GetProductInfo
        ' The list's SelectedValue is used as the product ID both for the image name and for the
        ' lookup in btnAdd_Click.
        ProductsListBox.DataSource = productTable

        '顧客名一覧の取得とコンボボックスへの描画
        CustomerComboBox.DataSource = WebService1.GetCustomersInfo

        '従業員名一覧の取得とコンボボックスへの描画
        EmployeeComboBox.DataSource = WebService1.GetEmpolyeesInfo

        'オーダー一覧の取得とリストボックスへの描画
        orderinfoTable = WebService1.GetOrderInfo
        OrdersListBox.DataSource = orderinfoTable

        '在庫一覧の取得とデータグリッドへの描画
        StockGrid.DataSource = WebService1.GetStockInfo
    End Sub

    '商品リストのカレントが変わった時
    Private Sub ProductsListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductsListBox.SelectedIndexChanged
        ' The image resource name is "Image" followed by the product ID, e.g. product "5" loads
        ' "Image5".
        Me.PictureBox1.Image = LoadImage("Image" + ProductsListBox.SelectedValue.ToString)
    End Sub

    'オーダーリストのカレントが変わった時
    Private Sub OrdersListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrdersListBox.SelectedIndexChanged
        ' SelectedIndex becomes -1 when the search box finds no match, and the handler then exits
        ' before calling the service.
        If OrdersListBox.SelectedIndex = -1 Then Exit Sub

        'オーダーの明細を取得し選択したオーダーの明細を描画
        orderdetailTable = WebService1.GetOrderDetailInfo(OrdersListBox.SelectedValue.ToString)
        ' Rebinding replaces the grid contents with only this order's lines.
        OrderDetailGrid.DataSource = orderdetailTable
    End Sub

    'レポート表示ボタン押下
    Private Sub ReportShowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportShowButton.Click
        ' Only the MyComputer zone opens the report; every other zone, including NoZone, gets the
        ' message with the zone name.
        If Me.zone = Security.SecurityZone.MyComputer Then
            Dim frm As New ReportsViewer()
            frm.ShowDialog(Me)
        Else
            MessageBox.Show("レポート表示は、アプリケーションインストール時のみ実行できます。" + vbNewLine + "ゾーン = " + zone.ToString)
            Exit Sub
        End If
    End Sub

    '発注ボタン押下
    Private Sub SendOrderButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendOrderButton.Click
        '明らかにおかしいのはここで排除する
        If NewOrderGrid.RowCount <= 1 Then
            ' One row or fewer counts as empty because the last grid row is never sent as an order
            ' line (see the loop below).
            MessageBox.Show("「入力に誤りがあります。")
            Exit Sub
        End If

        '発注に必要なデータをXMLに整形
        Dim doc As New Xml.XmlDocument
        ' The message has a NewOrder root with CustomerID and EmployeeID children, followed by one
        ' OrderItem element per line.
        Dim root_node As Xml.XmlNode = doc.CreateElement("NewOrder")
        Dim customerid_node As Xml.XmlNode = doc.CreateElement("CustomerID")
        Dim employeeid_node As Xml.XmlNode = doc.CreateElement("EmployeeID")
        ' CStr of a Nothing SelectedValue gives an empty string, so an empty combo sends an empty
        ' ID element.
        customerid_node.InnerText = CStr(CustomerComboBox.SelectedValue)
        employeeid_node.InnerText = CStr(EmployeeComboBox.SelectedValue)
        doc.AppendChild(root_node)
        root_node.AppendChild(customerid_node)
        root_node.AppendChild(employeeid_node)

        '明細情報をXMLに整形
        Dim rowsnum As Int32 = NewOrderGrid.Rows.Count
        ' The loop stops before the last row, e.g. 4 rows gives i = 0 to 2 and three OrderItem
        ' elements.
        For i As Integer = 0 To rowsnum - 2
            Dim orderItem_node As Xml.XmlNode = doc.CreateElement("OrderItem")
            Dim prod_attr As Xml.XmlAttribute = doc.CreateAttribute("ProductID")
            Dim quan_attr As Xml.XmlAttribute = doc.CreateAttribute("Quantity")
            Dim price_attr As Xml.XmlAttribute = doc.CreateAttribute("Price")
            ' Cells 0, 2 and 3 are the ID, quantity and unit price written by btnAdd_Click; the
            ' name in cell 1 and the subtotal in cell 4 are not sent.
            prod_attr.Value = CStr(NewOrderGrid.Rows.Item(i).Cells(0).Value)
            quan_attr.Value = CStr(NewOrderGrid.Rows.Item(i).Cells(2).Value)
            price_attr.Value = CStr(NewOrderGrid.Rows.Item(i).Cells(3).Value)
            orderItem_node.Attributes.Append(prod_attr)
            orderItem_node.Attributes.Append(quan_attr)
            orderItem_node.Attributes.Append(price_attr)
            root_node.AppendChild(orderItem_node)
        Next

        '整えたデータでサーバコール
        MessageBox.Show("オーダー番号：" + vbNewLine + WebService1.CreateNewOrder(doc) + vbNewLine + "　で受付けられました。")
    End Sub

    '商品の追加ボタン
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click, ProductsListBox.DoubleClick
        ' Also runs on a double-click in the product list, so both add whatever product is
        ' currently selected.
        Dim selectedprod As String = CStr(ProductsListBox.SelectedValue)

        ' The selected ID is placed in quotes inside a DataTable filter expression, and
        ' products(0) below takes the first match.
        Dim products() As TALTANOR_DALWS.ASPNETKITDataSet.ProductsRow = _
           productTable.Select(String.Format("商品ID = '{0}'", selectedprod))

        Dim prodname As String = products(0).商品名
        Dim quantity As Int32 = CInt(QuantityInput.Value)
        Dim price As Int32 = CInt(products(0).単価)
        ' The subtotal is unit price times quantity, e.g. 300 × 4 = 1200, kept as Int32.
        Dim sumprice As Int32 = products(0).単価 * quantity

        'ここに追加処理
        Dim newrow As Int32 = NewOrderGrid.Rows.Add()

        Dim colum1 As New DataGridViewTextBoxCell()
        colum1.Value = selectedprod
        ' Each cell is replaced with a new text cell holding the value, filling columns 0 to 4 in
        ' the order that SendOrderButton_Click reads them.
        NewOrderGrid.Rows.Item(newrow).Cells(0) = colum1

        Dim colum2 As New DataGridViewTextBoxCell()
        colum2.Value = prodname
        NewOrderGrid.Rows.Item(newrow).Cells(1) = colum2

        Dim colum3 As New DataGridViewTextBoxCell()
        colum3.Value = quantity
        NewOrderGrid.Rows.Item(newrow).Cells(2) = colum3

        Dim colum4 As New DataGridViewTextBoxCell()
        colum4.Value = price
        NewOrderGrid.Rows.Item(newrow).Cells(3) = colum4

        Dim colum5 As New DataGridViewTextBoxCell()
        colum5.Value = sumprice
        NewOrderGrid.Rows.Item(newrow).Cells(4) = colum5
    End Sub

    '検索ボックスの内容が変わった
    Private Sub FindOrderTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindOrderTextBox.TextChanged
        'FindString：現在のItem内で、前方一致する該当案件のIndex返す。
        Dim forcus_index As Int32 = OrdersListBox.FindString(FindOrderTextBox.Text)

        'Itemの移動。かつ、カレント状態へと移動。SelectedIndexChangedの発火。
        OrdersListBox.SelectedIndex = forcus_index
    End Sub

    '在庫更新ボタンが押された時
    Private Sub StockUpdateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockUpdateButton.Click
        'サーバーコール
        WebService1.UpdateStockInfo(StockGrid.DataSource)
        ' The message appears after the service call returns, so it is shown only if
        ' UpdateStockInfo does not throw.
        MessageBox.Show("更新が完了しました")
    End Sub

    '出荷指示書印刷ボタン
    Private Sub ShipPrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShipPrintButton.Click
        ' With no order selected, as after a search that finds none, there is nothing to print.
        If OrdersListBox.SelectedIndex = -1 Then Exit Sub
        ' The dialog is pointed at PrintDocument1 so the chosen printer settings apply to it, and
        ' it is disposed whether or not the user prints.
        Dim pd As New PrintDialog
        pd.Document = PrintDocument1
        If DialogResult.OK = pd.ShowDialog Then
            PrintDocument1.Print()
        End If
        pd.Dispose()
    End Sub

    '印刷処理
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        'rowは印刷行
        Dim row As Int32 = 0

        'ダイアログのGraphicsを取得
        Dim grf As Graphics = e.Graphics
        '明細を取得
        Dim order As TALTANOR_DALWS.ASPNETKITDataSet.OrderInfoRow = orderinfoTable.Select(String.Format("オーダーID = '{0}' ", OrdersListBox.SelectedValue))(0)

        '描画処理
        With grf '出荷指示書タイトル
            ' All positions are in page units from the top-left corner, and everything is drawn on
            ' one page since HasMorePages is never set.
            .DrawString("出荷指示書", New Font("ＭＳ ゴシック", 14, FontStyle.Bold), Brushes.Black, 100, 100)
            '担当者名
            .DrawString("担当者 ： " & order.担当者, New Font("ＭＳ ゴシック", 10, FontStyle.Bold), Brushes.Black, 400, 100)
            .DrawString("受付者 ： " & order.顧客窓口, New Font("ＭＳ ゴシック", 10, FontStyle.Bold), Brushes.Black, 400, 125)
            '日付を和暦で表示するための設定
            Dim cultureInfo As New System.Globalization.CultureInfo("ja-JP")
            ' Swapping in JapaneseCalendar makes the "g" specifier in the date format print the
            ' Japanese era name with the era year.
            cultureInfo.DateTimeFormat.Calendar = New System.Globalization.JapaneseCalendar()

            .DrawString(Date.Now.ToString("gyy年M月d日", cultureInfo), New Font("ＭＳ ゴシック", 10), Brushes.Black, 155, 700)
            .DrawString("注文番号", New Font("ＭＳ ゴシック", 14, FontStyle.Bold), Brushes.Black, 100, 180)
            .DrawString(order.オーダーID.ToString, New Font("ＭＳ ゴシック", 14, FontStyle.Bold), Brushes.Black, 250, 180)
            .DrawString("配送先", New Font("ＭＳ ゴシック", 14, FontStyle.Bold), Brushes.Black, 100, 250)
            .DrawString(order.顧客名, New Font("ＭＳ ゴシック", 14, FontStyle.Bold), Brushes.Black, 100, 285)
            .DrawString(order.住所, New Font("ＭＳ ゴシック", 14, FontStyle.Bold), Brushes.Black, 100, 320)
            .DrawString("TEL ： " & order.電話番号, New Font("ＭＳ ゴシック", 10), Brushes.Black, 330, 355)
            .DrawString("FAX ： " & order.FAX, New Font("ＭＳ ゴシック", 10), Brushes.Black, 580, 355)

            '明細ヘッダー
            'ヘッダー背景描画
            .FillRectangle(New SolidBrush(Color.Silver), 100, 400, 615, 25)
            '罫線描画
            .DrawRectangle(New Pen(Color.Black, 0.5), 100, 400, 95, 25) '商品ID
            .DrawRectangle(New Pen(Color.Black, 0.5), 195, 400, 330, 25) '品名
            .DrawRectangle(New Pen(Color.Black, 0.5), 525, 400, 95, 25) '数量
            ' The four header cells together span 95 + 330 + 95 + 95 = 615 units, matching the
            ' silver band filled above.
            .DrawRectangle(New Pen(Color.Black, 0.5), 620, 400, 95, 25) '単位

            ' Each detail row sits 25 units below the previous one, e.g. row 2 has its boxes at y
            ' = 475 and its text at y = 480.
            For Each detailitem As TALTANOR_DALWS.ASPNETKITDataSet.OrderDetailRow In orderdetailTable.Rows
                '文字列描画
                .DrawString("商品ID", New Font("ＭＳ 明朝", 10), Brushes.Black, 122, 404)
                .DrawString("品名", New Font("ＭＳ 明朝", 10), Brushes.Black, 355, 404)
                .DrawString("数量", New Font("ＭＳ 明朝", 10), Brushes.Black, 555, 404)
                .DrawString("単位", New Font("ＭＳ 明朝", 10), Brushes.Black, 650, 404)

                .DrawRectangle(New Pen(Color.Black, 0.5), 100, 425 + (row * 25), 95, 25) '商品ID
                .DrawRectangle(New Pen(Color.Black, 0.5), 195, 425 + row * 25, 330, 25) '品名
                .DrawRectangle(New Pen(Color.Black, 0.5), 525, 425 + row * 25, 95, 25) '数量
                .DrawRectangle(New Pen(Color.Black, 0.5), 620, 425 + row * 25, 95, 25) '単位

                .DrawString(detailitem.商品ID.ToString, New Font("ＭＳ 明朝", 10), Brushes.Black, 104, 430 + row * 25)
                .DrawString(detailitem.商品名, New Font("ＭＳ 明朝", 10), Brushes.Black, 199, 430 + row * 25)
                .DrawString(detailitem.数量, New Font("ＭＳ 明朝", 10), Brushes.Black, 562, 430 + row * 25)
                ' The unit column always shows "個", whatever the item.
                .DrawString("個", New Font("ＭＳ 明朝", 10), Brushes.Black, 654, 430 + row * 25)
                row += 1
            Next
        End With
    End Sub

    '画像取得の関数（リフレクション）
    Protected Function LoadImage(ByVal imageName As String) As Image
        ' The assembly is loaded by name on every call. The base name "VeldaVia.Images" must
        ' match the resource file embedded in that assembly.
        Dim assembly As System.Reflection.Assembly = _
              System.Reflection.Assembly.Load("VeldaVia")
        ' The assembly is loaded by name on every call. The base name "VeldaVia.Images" must match
        ' the resource file embedded in that assembly.
        Dim rm As New System.Resources.ResourceManager( _
              "VeldaVia.Images", assembly)

        ' ResourceManager.GetObject returns Nothing for an unknown name, so a product without an
        ' image clears the picture box.
        Return CType(rm.GetObject(imageName), Image)
    End Function


    '各タブのセレクトが変わったらデータを更新
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The service URL is set again from the resource before each reload.
        WebService1.Url = My.Resources.ResourceManager.GetString("ValmeNex_TALTANOR_DALWS_DALWS")

        ' Each tab reloads only its own data: index 0 reloads the order-entry lists, 1 reloads
        ' orders, and 2 reloads stock.
        Select Case TabControl1.SelectedIndex
            Case 0 '受発注
                CustomerComboBox.DataSource = WebService1.GetCustomersInfo
                EmployeeComboBox.DataSource = WebService1.GetEmpolyeesInfo
                productTable = WebService1.GetProductInfo
                ProductsListBox.DataSource = productTable
            Case 1 '出荷指示
                orderinfoTable = WebService1.GetOrderInfo
                ' Rebinding makes PrintPage search the newly loaded orders rather than the ones
                ' from load time.
                OrdersListBox.DataSource = orderinfoTable
            Case 2 '在庫管理
                StockGrid.DataSource = WebService1.GetStockInfo
        End Select
    End Sub


    ''' <summary>
    ''' Handling DataError replaces the grid's default error dialog with this message when an edited
    ''' stock value does not fit its column.
    ''' </summary>
    Private Sub StockGrid_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles StockGrid.DataError
        MessageBox.Show("入力に誤りがあります。", "")
    End Sub
End Class
