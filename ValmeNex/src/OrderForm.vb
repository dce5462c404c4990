' Runs an order-entry window. On load it fetches all master data from the web service in one call
' and fills the product tree, the customer list and the employee list. Picking a product node
' shows its details and caps the quantity. Adding the product appends an OrderLine to the shared
' _orderLines list, which backs the grid. Placing the order checks the customer, the employee and
' the lines, builds one Order from the list, sends it, then empties the list and reloads the
' products. Clear and grid-cell removal change the same list, and grid removal disables the order
' and clear buttons once the list is empty.
Option Strict On

Imports ValmeNex.TALTANOR_WS

Public Class OrderForm

    ''' <summary>
    ''' Holds pending OrderLine objects in entry order. Grid row numbers match list indexes, which
    ''' OrderGrid_Click relies on when it removes a row.
    ''' </summary>
    Private _orderLines As New ArrayList()
    ''' <summary>
    ''' Caption shown on the form's message boxes.
    ''' </summary>
    Private strSystemName As String _
        = "Example Office Supply Co. : Order Management System"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub OrderForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        StatusBar1.Text = "マスターデータを読み込んでいます。"

        Dim allMasterData As MasterData
        Dim ws As TALTANOR_WebService = New TALTANOR_WebService()
        ' All three master lists come from this single call, and the controls are filled only
        ' after it returns. The proxy is disposed afterwards.
        allMasterData = ws.GetAllMasterData()

        SetupProducts(allMasterData.Products)
        SetupCustomers(allMasterData.Customers)
        SetupEmployees(allMasterData.Employees)

        ws.Dispose()
        StatusBar1.Text = ""
        Cursor = Cursors.Default
    End Sub

    Private Sub SetupProducts(ByVal products As Product())
        productTree.Nodes.Clear()

        Dim categories As TreeNode
        Dim node As TreeNode
        Dim p As Product

        ' Single root node: every product is a child of it and carries its Product in Tag, while
        ' the root's Tag stays Nothing.
        categories = New TreeNode("商品")

        For Each p In products
            node = New TreeNode(p.ProductName)
            node.Tag = p
            categories.Nodes.Add(node)
        Next

        productTree.Nodes.Add(categories)
        productTree.ExpandAll()
    End Sub

    Private Sub SetupCustomers(ByVal customers As Customer())
        Dim c As Customer

        ' The Customer objects themselves are the items, so btnOrder_Click can cast SelectedItem
        ' back to Customer. DisplayMember picks the text that is shown.
        customer.DisplayMember = "CustomerName"
        customer.ValueMember = "CustomerId"

        customer.Items.Clear()
        For Each c In customers
            customer.Items.Add(c)
        Next
    End Sub

    Private Sub SetupEmployees(ByVal employees As Employee())
        Dim em As Employee

        employee.DisplayMember = "EmployeeName"
        employee.ValueMember = "EmployeeId"

        employee.Items.Clear()
        For Each em In employees
            employee.Items.Add(em)
        Next
    End Sub

    Private Sub addOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addOrder.Click
        Dim line As OrderLine
        Dim lin As OrderLine

        ' When the root node is selected its Tag is Nothing, so prd is Nothing and the error below
        ' is shown.
        Dim prd As Product = CType(productTree.SelectedNode.Tag, Product)

        If prd Is Nothing Then
            MessageBox.Show("商品を選択してください。", strSystemName, _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim vol As Int32 = CType(txtQuantity.Value, Int32)

        Try
            ' Keeps one line per product: a product already in the list is rejected rather than
            ' merged, and quantity changes go through editing instead.
            If _orderLines.Count > 0 Then
                For Each lin In _orderLines
                    If lin.ProductId = prd.ProductId Then
                        MessageBox.Show( _
                            "商品が重複しています。編集機能を使ってください。", _
                            strSystemName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Next
            End If

            Cursor = Cursors.WaitCursor
            line = New OrderLine()

            line.Product = prd
            line.Quantity = vol
            line.IsOrder = True

            _orderLines.Add(line)

            ' Clearing DataSource before reassigning the same ArrayList forces the grid to rebind,
            ' since an ArrayList raises no change notifications.
            OrderGrid.DataSource = Nothing
            OrderGrid.DataSource = _orderLines

            btnOrder.Enabled = True
            clear.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Cursor = Cursors.Default
    End Sub

Private Sub btnOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrder.Click
' The checks run in order (customer, employee, then lines). The first failure shows a message and
' stops before any web call.
If customer.SelectedIndex = -1 Then
    MessageBox.Show("お客様を選択してください。", _
        strSystemName, MessageBoxButtons.OK, MessageBoxIcon.Error)
    customer.Focus()
    Exit Sub
End If
Dim selectedCustomer As Customer = _
CType(customer.SelectedItem, Customer)
If employee.SelectedIndex = -1 Then
    MessageBox.Show("担当社員を選択してください。", _
        strSystemName, MessageBoxButtons.OK, MessageBoxIcon.Error)
    employee.Focus()
    Exit Sub
End If
Dim selectedEmployee As Employee = _
CType(employee.SelectedItem, Employee)
If _orderLines.Count = 0 Then
    MessageBox.Show("注文を追加してから発注してください。", _
    strSystemName, MessageBoxButtons.OK, MessageBoxIcon.Error)
    Exit Sub
End If
Cursor = Cursors.WaitCursor
Dim myOrder As New Order
Try
    With myOrder
        .OrderId = Guid.NewGuid()
        .CustomerId = selectedCustomer.CustomerId
        ' The Specified flags make XML serialization include the matching value fields. Without
        ' True, those fields are left out of the request.
        .CustomerIdSpecified = True
        .EmployeeId = selectedEmployee.EmployeeId
        .EmployeeIdSpecified = True
        .OrderDate = Date.Now()
        ' The bound is the last index, so three lines give New OrderItem(2), slots 0 to 2, filled
        ' in list order by counter.
        myOrder.Items = New OrderItem(_orderLines.Count - 1) {}
        Dim counter As Int32 = 0
        Dim line As OrderLine
        For Each line In _orderLines
            .Items(counter) = New OrderItem
            .Items(counter).ProductId = line.ProductId
            .Items(counter).ProductIdSpecified = True
            .Items(counter).Price = line.Price
            .Items(counter).PriceSpecified = True
            .Items(counter).Quantity = line.Quantity
            counter += 1
        Next
    End With
    ' Using disposes the proxy even when OrderConfirm or GetAllProducts throws, and the Catch
    ' below then shows the message.
    Using ws As TALTANOR_WebService = New TALTANOR_WebService()
    ws.OrderConfirm(myOrder)
    OrderGrid.DataSource = Nothing
    ' The lines are cleared as soon as OrderConfirm returns. If the call throws, the list stays
    ' intact so the user can try again.
    _orderLines.Clear()
    btnOrder.Enabled = False
    clear.Enabled = False
    ' Rebuilding the tree from a fresh product list drops the old selection. ClearForm after it
    ' blanks the detail fields and disables adding.
    Dim myProducts() As Product = ws.GetAllProducts()
    SetupProducts(myProducts)
    End Using
    ClearForm()
    StatusBar1.Text = "発注が完了しました。"
    MessageBox.Show("注文が完了しました。" & ControlChars.CrLf & "注文番号 : " & _
        myOrder.OrderId.ToString(), "Example Office Supply Co. : Order " & _
        "Management System", _
        MessageBoxButtons.OK, MessageBoxIcon.Information)
Catch ex As Exception
    MessageBox.Show(ex.Message)
End Try
Cursor = Cursors.Default

End Sub

Private Sub productTree_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles productTree.AfterSelect
Dim currentNode As TreeNode = e.Node
' Only the root node has no Parent, so selecting it blanks the details.
If currentNode.Parent Is Nothing Then
    ClearForm()
Else
    Dim p As Product = CType(currentNode.Tag, Product)
    txtProductName.Text = p.ProductName
    txtStock.Text = CStr(p.Stock)
    txtPrice.Text = CStr(p.Price)
    txtQuantity.Minimum = 1
    ' The quantity is capped at the product's stock, and Maximum stays at least the Minimum of 1.
    txtQuantity.Maximum = Math.Max(p.Stock, 1)
    ' The bitmap is an embedded resource named from the product ID; for example, ID 7 reads
    ' ValmeNex.7.bmp.
    productImage.Image = Image.FromStream(System.Reflection.Assembly. _
        GetExecutingAssembly.GetManifestResourceStream _
        ("ValmeNex." + p.ProductId.ToString + ".bmp"))
    ' A product out of stock can't be ordered.
    addOrder.Enabled = p.Stock > 0
End If

End Sub

Private Sub txtQuantity_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtQuantity.Validating
' Compares the typed text with the stock cap. For example, with stock 5, typing 8 shows the
' message and returns focus to the field.
If CType(txtQuantity.Text, Decimal) > txtQuantity.Maximum Then
    MessageBox.Show("発注数は在庫数を超えることはできません", _
        strSystemName, MessageBoxButtons.OK, MessageBoxIcon.Error)
    txtQuantity.Focus()
End If
End Sub

Private Sub clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clear.Click
' Only a Yes answer empties the list and unbinds the grid; No leaves everything as it was.
If MessageBox.Show("登録した注文をクリアしてもよろしいですか？", strSystemName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
    ClearForm()
    OrderGrid.DataSource = Nothing
    _orderLines.Clear()
End If
End Sub

Private Sub ClearForm()
txtProductName.Text = ""
txtStock.Text = ""
txtPrice.Text = ""
txtQuantity.Value = 1
productImage.Image = Nothing
addOrder.Enabled = False
End Sub


Private Sub OrderGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrderGrid.Click
' Column 3 of the grid acts as the remove action for the clicked row.
If OrderGrid.CurrentCell.ColumnNumber = 3 Then
    Dim ordline As OrderLine = Nothing
    Try
        ordline = CType(_orderLines(OrderGrid.CurrentCell.RowNumber), OrderLine)
    Catch ex As Exception
        MessageBox.Show(ex.ToString)
    End Try
    If MessageBox.Show("注文内容をクリアしてもよろしいですか？", strSystemName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
        Cursor = Cursors.WaitCursor
        ' Removing through the form's CurrencyManager for _orderLines deletes the item from the
        ' list itself and keeps the grid's position in step.
        Dim cursorManager As CurrencyManager = CType(BindingContext(_orderLines), CurrencyManager)
        cursorManager.RemoveAt(OrderGrid.CurrentCell.RowNumber)
        cursorManager.Refresh()
        ' Once the last line is gone, the grid is unbound and ordering and clearing are disabled.
        If cursorManager.Count = 0 Then
            OrderGrid.DataSource = Nothing
            btnOrder.Enabled = False
            clear.Enabled = False
        End If
        Cursor = Cursors.Default
    Else
        ' On No, the row is kept and its IsOrder flag is set to True.
        ordline.IsOrder = True
    End If
End If
End Sub

End Class
