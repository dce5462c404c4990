''' <summary>
''' A launcher window that opens one of four modal child forms from its buttons, whose pictures are
''' loaded from embedded resources in the constructor. Each click handler shows a status message and
''' a wait cursor before ShowDialog. childForm_Activated clears both when the child becomes active,
''' so the feedback lasts only while the child is built and loaded. ShowDialog blocks until the
''' child closes, and only then does the handler dispose it. Main runs the message loop with this
''' form on a single-threaded apartment thread.
''' </summary>
Public Class StartForm

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' ボタンにガイフィックを設定まで
        Me.btnOrder.Image = Drawing.Image.FromStream(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("ValmeNex.order.gif"))
        Me.btnShip.Image = Drawing.Image.FromStream(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("ValmeNex.ship.gif"))
        Me.btnBill.Image = Drawing.Image.FromStream(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("ValmeNex.bill.gif"))
        Me.btnStock.Image = Drawing.Image.FromStream(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("ValmeNex.stock.gif"))

    End Sub

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment for features such as the clipboard, drag and
    ''' drop and common dialogs.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New StartForm)
    End Sub

    Private Sub btnOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrder.Click
        Dim childForm As New OrderForm()
        StatusBar1.Text = "発注フォームを開いています。"
        Me.Cursor = Cursors.WaitCursor
        ' The handler is attached before ShowDialog so that the child's first activation resets
        ' the status text and cursor set above.
        AddHandler childForm.Activated, AddressOf Me.childForm_Activated
        childForm.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here once
        ' the dialog returns.
        childForm.Dispose()
    End Sub

    Private Sub btnShip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShip.Click
        Dim childForm As New ShipForm()
        StatusBar1.Text = "出荷指示フォームを開いています。"
        Me.Cursor = Cursors.WaitCursor
        AddHandler childForm.Activated, AddressOf Me.childForm_Activated
        childForm.ShowDialog()
        childForm.Dispose()
    End Sub

    Private Sub btnBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBill.Click
        Dim childForm As New BillForm()
        StatusBar1.Text = "請求書発行フォームを開いています。"
        Me.Cursor = Cursors.WaitCursor
        AddHandler childForm.Activated, AddressOf Me.childForm_Activated
        childForm.ShowDialog()
        childForm.Dispose()
    End Sub

    Private Sub btnStock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStock.Click
        StatusBar1.Text = "在庫管理フォームを開いています。"
        Me.Cursor = Cursors.WaitCursor
        Dim childForm As New StockForm()
        AddHandler childForm.Activated, AddressOf Me.childForm_Activated
        childForm.ShowDialog()
        childForm.Dispose()
    End Sub

    ''' <summary>
    ''' All four buttons use this handler, and it ignores sender.
    ''' </summary>
    Private Sub childForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.StatusBar1.Text = ""
        Me.Cursor = Cursors.Default
    End Sub

End Class
