''' <summary>
''' Main window that, whenever it gets focus or is activated, reads the stored status and, if it
''' names a nonzero employee ID, shows that employee's post and name plus a customer list. Otherwise
''' those controls stay hidden. The buttons open the order and reset forms as separate windows.
''' </summary>
Public Class MainForm

    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New MainForm())
    End Sub

    Private Sub cmdOrder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOrder.Click
        Dim frm As New OrderForm

        frm.Show()
    End Sub

    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        Dim frm As New InitForm

        frm.Show()
    End Sub

    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub


    Private Sub ShowSelectCustomer()
        Dim cst As New Customer
        Dim cstList As DataTable = cst.GetCustomers

        ' The table from GetCustomers must have CustomerID and CustomerName columns. Selections
        ' yield the ID, and the list shows the name.
        lstCustomers.ValueMember = "CustomerID"
        lstCustomers.DisplayMember = "CustomerName"
        lstCustomers.DataSource = cstList

        lstCustomers.Visible = True
        lblCustomers.Visible = True
        cmdOrder.Visible = True

    End Sub

    Private Sub ShowEmployeeName()
        Dim db As New SQLCEData
        Dim stat As StatusData = db.GetStatus
        ' Hidden until the current status shows an employee again, so a reset leaves none shown.
        lblEmpNameLabel.Visible = False
        lblEmployeeName.Visible = False
        lstCustomers.Visible = False
        lblCustomers.Visible = False
        cmdOrder.Visible = False

        If Not stat Is Nothing Then
            ' An ID of zero counts as no employee, so the customer list and order button stay
            ' hidden.
            If stat.EmpID <> 0 Then
                lblEmpNameLabel.Visible = True
                Dim emp As New Employee(stat.EmpID)
                lblEmployeeName.Text = emp.Post + "  " + emp.Name
                lblEmployeeName.Visible = True
                ShowSelectCustomer()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Handling both events refreshes the view on returning from another form, so a status changed
    ''' there is picked up.
    ''' </summary>
    Private Sub MainForm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus, MyBase.Activated
        ShowEmployeeName()
    End Sub
End Class
