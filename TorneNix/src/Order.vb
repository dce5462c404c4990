Imports Excel = Microsoft.Office.Interop.Excel
Imports TorneNix.TALTANOR_WS
Imports Microsoft.Vbe.Interop.Forms

''' <summary>
''' The order form sheet. Each activation loads the customers, employees and products into the
''' sheet's lists (顧客ID/顧客名, 社員ID/社員名, 商品ID/商品名). The order is typed into 注文明細:
''' its first row holds the customer id and the employee id, each further row a product id and a
''' quantity. The OrderConfirm button sends it to the web service.
''' </summary>
Public Class Order
    Private mainClass As OfficeCodeBehind

    '注文確定ボタン
    Private WithEvents OrderConfirm As CommandButton

    ''' <summary>
    ''' The last master data loaded. Prices of the ordered products are taken from it.
    ''' </summary>
    Private masterData As TALTANOR_WS.MasterData

    Public Sub New(ByVal MainClass As OfficeCodeBehind)
        Me.mainClass = MainClass
    End Sub

    'シートがアクティベートされた時に、呼ばれる。
    Friend Sub SheetActivate(ByVal sheet As Excel.Worksheet)
        OrderConfirm = CType(mainClass.FindControl("OrderConfirm"), CommandButton)

        ' The cursor is restored by MasterDataLoaded, or here when the request could not start.
        mainClass.ThisApplication.Cursor = Excel.XlMousePointer.xlWait
        Dim manager As New MasterDataManager(mainClass.ThisApplication)
        If manager.BeginGetMasterData(AddressOf MasterDataLoaded, sheet) Is Nothing Then
            mainClass.ThisApplication.Cursor = Excel.XlMousePointer.xlDefault
        End If
    End Sub

    'マスターデータをシートのリストに書き込む
    Private Sub MasterDataLoaded(ByVal master As TALTANOR_WS.MasterData, ByVal sheet As Excel.Worksheet)
        Try
            ' A cache that could not be read arrives as Nothing, and the lists are left as they are.
            If master Is Nothing Then Return
            masterData = master
            With Globals.Sheet2
                .Sheet2_顧客ID.Clear()
                .Sheet2_顧客名.Clear()
                For i As Integer = 0 To master.Customers.Length - 1
                    .Sheet2_顧客ID.Cells(i + 1, 1) = master.Customers(i).CustomerId
                    .Sheet2_顧客名.Cells(i + 1, 1) = master.Customers(i).CustomerName
                Next
                .Sheet2_社員ID.Clear()
                .Sheet2_社員名.Clear()
                For i As Integer = 0 To master.Employees.Length - 1
                    .Sheet2_社員ID.Cells(i + 1, 1) = master.Employees(i).EmployeeId
                    .Sheet2_社員名.Cells(i + 1, 1) = master.Employees(i).EmployeeName
                Next
                .Sheet2_商品ID.Clear()
                .Sheet2_商品名.Clear()
                For i As Integer = 0 To master.Products.Length - 1
                    .Sheet2_商品ID.Cells(i + 1, 1) = master.Products(i).ProductId
                    .Sheet2_商品名.Cells(i + 1, 1) = master.Products(i).ProductName
                Next
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            mainClass.ThisApplication.Cursor = Excel.XlMousePointer.xlDefault
        End Try
    End Sub

    '注文確定ボタンクリック時、注文明細の注文をサービスに登録
    Private Sub OrderConfirm_Click() Handles OrderConfirm.Click
        mainClass.ThisApplication.Cursor = Excel.XlMousePointer.xlWait
        Try
            Dim lines As Excel.Range = Globals.Sheet2.注文明細
            Dim items As New ArrayList

            ' Rows with no product id are skipped.
            For i As Integer = 2 To lines.Rows.Count
                If Not lines.Cells(i, 1).Value Is Nothing Then
                    Dim item As New OrderItem
                    item.ProductId = CType(lines.Cells(i, 1).Value, Integer)
                    item.ProductIdSpecified = True
                    item.Quantity = CType(lines.Cells(i, 2).Value, Integer)
                    For Each p As Product In masterData.Products
                        If p.ProductId = item.ProductId Then
                            item.Price = p.Price
                            item.PriceSpecified = True
                        End If
                    Next
                    items.Add(item)
                End If
            Next

            Dim myOrder As New TALTANOR_WS.Order
            myOrder.OrderId = Guid.NewGuid()
            myOrder.CustomerId = CType(lines.Cells(1, 1).Value, Integer)
            myOrder.CustomerIdSpecified = True
            myOrder.EmployeeId = CType(lines.Cells(1, 2).Value, Integer)
            myOrder.EmployeeIdSpecified = True
            myOrder.OrderDate = Date.Now
            myOrder.Items = CType(items.ToArray(GetType(OrderItem)), OrderItem())

            Dim ws As New TALTANOR_WebService
            ws.OrderConfirm(myOrder)

            ' The order stays on the sheet when OrderConfirm throws, so it can be sent again.
            lines.Clear()
            MessageBox.Show("注文が完了しました。" & vbCrLf & "注文番号 : " & myOrder.OrderId.ToString())
        Catch ex As Net.WebException
            MessageBox.Show("Webサービスに接続できませんでした。" & ex.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            mainClass.ThisApplication.Cursor = Excel.XlMousePointer.xlDefault
        End Try
    End Sub
End Class
