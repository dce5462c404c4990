Imports System.Text.RegularExpressions
Imports ValmeNex.TALTANOR_DALWS

''' <summary>
''' MainForm's tabs driven through its own controls, against the web application.
''' </summary>
<Collection("StandIns")> _
Public Class MainFormTests

    ''' <summary>
    ''' A proxy to DALWS.asmx on the web host, used to read back what the forms wrote.
    ''' </summary>
    Private ReadOnly service As New DALWS With {.Url = StandIns.Url("DALWS.asmx")}

    <Fact>
    Public Sub OrderTabSendsAnOrderThatShipFormLists()
        ' Dialogs is created with the form, so its timer answers the message boxes that the clicks
        ' open.
        Using form As New ValmeNex.MainForm, dialogs As New Dialogs
            form.Show()
            Find(Of ListBox)(form, "ProductsListBox").SelectedValue = 3
            Find(Of NumericUpDown)(form, "QuantityInput").Value = 4
            Find(Of Button)(form, "btnAdd").PerformClick()
            Find(Of Button)(form, "SendOrderButton").PerformClick()
            ' The new order's ID is taken from the first message box, as its first 36-character
            ' run of hex digits and dashes.
            Dim id As String = Regex.Match(dialogs.Message(0), "[0-9a-f-]{36}").Value
            ' Read through the service rather than the form, this shows the order was stored with
            ' one line: product 3 with quantity 4.
            Dim lines As LANDETRA.ASPNETKITDataSet.OrderDetailDataTable = service.GetOrderDetailInfo(id)
            Assert.Equal(1, lines.Count)
            Dim line As LANDETRA.ASPNETKITDataSet.OrderDetailRow = lines(0)
            Assert.Equal(3, line.商品ID)
            Assert.Equal(4, line.数量)
            Using ship As New ValmeNex.ShipForm
                ship.Show()
                ' A separate ShipForm is expected to list the new ID among the children of its
                ' tree's first node.
                Assert.Contains(id, Find(Of TreeView)(ship, "OrderTree").Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ProductPictureComesFromVeldaVia()
        Using form As New ValmeNex.MainForm
            form.Show()
            ' Selecting the second product is expected to load a picture into PictureBox1.
            Find(Of ListBox)(form, "ProductsListBox").SelectedIndex = 1
            Assert.NotNull(Find(Of PictureBox)(form, "PictureBox1").Image)
        End Using
    End Sub

    <Fact>
    Public Sub ShipTabFindsAnOrderByPrefixAndPrintsItsInstruction()
        Using form As New ValmeNex.MainForm, dialogs As New Dialogs
            form.Show()
            Find(Of TabControl)(form, "TabControl1").SelectedIndex = 1
            ' Typing the first eight characters of the ID is expected to select that order and
            ' fill the grid with its two lines.
            Find(Of TextBox)(form, "FindOrderTextBox").Text = "10433b39"
            Assert.Equal(New Guid("10433b39-0fd1-4de8-85bb-23676268d26b"), Find(Of ListBox)(form, "OrdersListBox").SelectedValue)
            Assert.Equal(2, CType(Find(Of DataGridView)(form, "OrderDetailGrid").DataSource, DataTable).Rows.Count)
            Dim pages As Integer
            ' Counts the PrintPage events, so one call to the handler means exactly one page was
            ' printed.
            AddHandler PrintDocumentOf(form).PrintPage, Sub() pages += 1
            Find(Of Button)(form, "ShipPrintButton").PerformClick()
            Assert.Equal(1, pages)
            ' The only modal form seen is expected to be the print dialog.
            Assert.Equal("Print", dialogs.Seen.Single().Text)
        End Using
    End Sub

    <Fact>
    Public Sub StockTabRejectsABadValueAndUpdatesTheStock()
        Using form As New ValmeNex.MainForm, dialogs As New Dialogs
            form.Show()
            Find(Of TabControl)(form, "TabControl1").SelectedIndex = 2
            Dim grid As DataGridView = Find(Of DataGridView)(form, "StockGrid")
            ' Row index 4 is treated as product 5, since its stock is what the service reads back
            ' as 345.
            grid.CurrentCell = grid.Rows(4).Cells("在庫")
            ' "abc" is expected to be rejected with one message box. Then "345" is entered into
            ' the same cell.
            For Each value As String In {"abc", "345"}
                grid.BeginEdit(True)
                grid.EditingControl.Text = value
                grid.EndEdit()
            Next
            Assert.Equal("入力に誤りがあります。", dialogs.Message(0))
            Find(Of Button)(form, "StockUpdateButton").PerformClick()
            ' The second message box follows the update, after the rejection message.
            Assert.Equal("更新が完了しました", dialogs.Message(1))
            Assert.Equal(345, service.GetStockInfo().FindBy商品ID(5).在庫)
        End Using
    End Sub

    <Fact>
    Public Sub ReportButtonShowsTheSalesReport()
        Using form As New ValmeNex.MainForm, dialogs As New Dialogs
            form.Show()
            Find(Of TabControl)(form, "TabControl1").SelectedIndex = 3
            Find(Of Button)(form, "ReportShowButton").PerformClick()
            Dim report As Form = dialogs.Seen.Single()
            Assert.Equal("売上実績レポート", report.Text)
            Dim order As DataRow = CType(report.Controls.OfType(Of DataGridView).Single().DataSource, DataTable).Select("オーダーID = '10433b39-0fd1-4de8-85bb-23676268d26b'")(0)
            ' The sample order's sales total 12 × 250 + 3 × 420 = 4260.
            Assert.Equal(12 * 250 + 3 * 420D, CDec(order("売上")))
        End Using
    End Sub

End Class
