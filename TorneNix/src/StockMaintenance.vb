' Loads every product from the web service into the 在庫メンテナンス sheet and sends back edited stock
' counts. Each activation binds the UpdateStock button, clears the rows written last time and
' starts an asynchronous GetAllProducts call. The callback writes ID, name, price and stock from
' row 2 down, stores the row count in productsLength, and only then binds stockSheet so its Change
' event fires. Editing a column-D cell adds a 更新済み comment; the update button collects the marked
' rows, sends their IDs and stock, and deletes the comments.
Imports Excel = Microsoft.Office.Interop.Excel
Imports TorneNix.TALTANOR_WS
Imports Microsoft.Vbe.Interop.Forms
Imports Microsoft.Office.Tools


Public Class StockMaintenance

    Private mainCodeBehind As OfficeCodeBehind

    '更新ボタン
    Private WithEvents UpdateStock As CommandButton

    Private WithEvents stockSheet As Excel.Worksheet

    ''' <summary>
    ''' Number of product rows last written, starting at row 2; it is 0 until the first load, which
    ''' makes clearing do nothing.
    ''' </summary>
    Private productsLength As Integer

    Public Sub New(ByVal MainClass As OfficeCodeBehind)
        mainCodeBehind = MainClass
    End Sub

    'シートがアクティベートされる時に、呼ばれる。
    Friend Sub SheetActivate(ByVal sheet As Excel.Worksheet)
        ' Uses the active sheet, which at this point is the one just activated.
        UpdateStock = CType(mainCodeBehind.FindControl("UpdateStock"), CommandButton)

        ' Clears using the previous row count before reloading, so a shorter product list leaves
        ' no old rows behind.
        ClearStockMaintenanceSheet(sheet)

        CreateStockMaintenanceSheet(sheet)

    End Sub

    'シートがクローズされる時に、呼ばれる。
    Friend Sub WorkbookClose()
        If Not stockSheet Is Nothing Then
            ClearStockMaintenanceSheet(stockSheet)
        End If
    End Sub

    '在庫メンテナンスシートのクリア
    Private Sub ClearStockMaintenanceSheet(ByVal sheet As Excel.Worksheet)
        If productsLength > 0 Then
            ' Example: productsLength 5 gives rows 2:6, leaving header row 1 untouched.
            sheet.Rows("2:" & (productsLength - 1 + 2).ToString).Clear()
        End If
    End Sub

    '在庫メンテナンスシートの生成
    Private Sub CreateStockMaintenanceSheet(ByVal sheet As Excel.Worksheet)

        ' The wait cursor is reset in the callback's Finally, because this call returns before the
        ' data arrives.
        mainCodeBehind.ThisApplication.Cursor = Excel.XlMousePointer.xlWait

        Try
            Dim webService As New TALTANOR_WebService

            ' The sheet and the proxy travel in AsyncState, so the callback ends the call on the
            ' same proxy and writes to the same sheet.
            webService.BeginGetAllProducts(New AsyncCallback(AddressOf StockMaintenanceCallback), New Object() {sheet, webService})

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub StockMaintenanceCallback(ByVal ar As IAsyncResult)
        Dim sheet As Excel.Worksheet = Nothing
        Try
            ' Unbinding stockSheet first keeps the cell writes below from firing StockSheet_Change
            ' and marking every loaded stock cell.
            stockSheet = Nothing

            Dim asyncState() As Object = ar.AsyncState
            sheet = CType(asyncState(0), Excel.Worksheet)
            Dim webService As TALTANOR_WebService = CType(asyncState(1), TALTANOR_WebService)

            Dim products() As Product = webService.EndGetAllProducts(ar)

            productsLength = products.Length

            ' Product i goes to row i + 2, so the first product lands on row 2 beneath the header.
            For count As Integer = 0 To productsLength - 1
                sheet.Cells(count + 2, 1) = products(count).ProductId
                sheet.Cells(count + 2, 2) = products(count).ProductName
                sheet.Cells(count + 2, 3) = products(count).Price
                sheet.Cells(count + 2, 4) = products(count).Stock
            Next

        Catch webExc As Net.WebException
            MessageBox.Show("Webサービスに接続できませんでした。" & _
                                webExc.Message)
        Catch exc As Exception
            MessageBox.Show(exc.Message)
        Finally
            mainCodeBehind.ThisApplication.Cursor = Excel.XlMousePointer.xlDefault
            ' Rebinding also happens after a failure, so edits made afterwards are still marked.
            stockSheet = sheet
        End Try

    End Sub

    '在庫変更時、コメントを追加
    Private Sub StockSheet_Change(ByVal Target As Excel.Range) Handles stockSheet.Change
        ' A cell edited again keeps the note it has.
        If Target.Column = 4 AndAlso Target.Comment Is Nothing Then
            Target.AddComment("更新済み")
        End If
    End Sub

    '更新ボタンクリック時、
    '変更した在庫のデータをサービスに登録
    Private Sub UpdateStock_Click() Handles UpdateStock.Click

        ' Capacity allows for every loaded row being marked.
        Dim productList As New ArrayList(productsLength)
        Dim commentList As New ArrayList(productsLength)


        Dim comment As Excel.Comment


        Dim sheet As Excel.Worksheet = CType(mainCodeBehind.ThisWorkbook.Sheets("在庫メンテナンス"), Excel.Worksheet)
        Try
            For i As Integer = 0 To productsLength - 1
                ' Only rows whose column-D comment text equals 更新済み are sent; any other comment is
                ' ignored.
                comment = sheet.Range("D" & (2 + i).ToString).Comment

                If Not comment Is Nothing AndAlso _
                   comment.Text = "更新済み" Then

                    commentList.Add(comment)

                    Dim tempProduct As New Product
                    ' Only the ID and new stock are set; the other Product fields are sent at
                    ' their defaults.
                    tempProduct.ProductId = CType(sheet.Cells(2 + i, 1).Value, Integer)
                    tempProduct.Stock = CType(sheet.Cells(2 + i, 4).Value, Integer)
                    productList.Add(tempProduct)
                End If
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return
        End Try

        Dim ws As New TALTANOR_WebService()

        ' Comments are deleted only after SetProductsStock returns, so an exception there leaves
        ' the marks in place.
        ws.SetProductsStock(CType(productList.ToArray(GetType(Product)), Product()))

        For Each cm As Excel.Comment In commentList
            cm.Delete()
        Next

    End Sub
End Class
