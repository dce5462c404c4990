''' <summary>
''' Shows the employee from StatusData and a customer list, and opens the order, reset and sync
''' screens. Each activation first hides the employee and customer controls. It shows them again
''' only when EmployeeID is non-zero. The customer list, its label and the Order button appear only
''' if CustomerManager returns a table. Order stores the selected CustomerID through StatusManager
''' before opening OrderForm, and a failure there stops OrderForm from opening.
''' </summary>
Public Class MainForm

  Public Sub New()
    MyBase.New()

    InitializeComponent()

  End Sub

  Shared Sub Main()
    Application.Run(New MainForm)
  End Sub

  ''' <summary>
  ''' Handles every activation, not just the first, so the controls are reset and rebuilt each time
  ''' the form comes to the front.
  ''' </summary>
  Private Sub MainForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
    Dim data As New SQLCEData
    Dim stat As New StatusData
    lblEmpNameLabel.Visible = False
    lblEmployeeName.Visible = False
    lstCustomers.Visible = False
    lblCustomers.Visible = False
    cmdOrder.Visible = False
    If Not stat Is Nothing Then
      If stat.EmployeeID <> 0 Then
        lblEmployeeName.Text = Nothing
        lblEmpNameLabel.Visible = True
        Dim emp As New Employee(stat.EmployeeID)
        lblEmployeeName.Text = emp.Post & "  " & emp.Name
        lblEmployeeName.Visible = True
        Try
          ' If loading customers fails, the list, its label and the Order button stay hidden from
          ' the reset above.
          ShowSelectCustomer()
        Catch ex As Exception
          Return
        End Try
      End If
    End If
  End Sub

  Private Sub ShowSelectCustomer()
    Dim cust As New CustomerManager
    Dim ds As DataTable
    ds = cust.GetCustomers
    If ds Is Nothing Then Return
    ' The list displays CustomerName, while SelectedValue yields CustomerID, which cmdOrder_Click
    ' casts to Integer.
    lstCustomers.ValueMember = "CustomerID"
    lstCustomers.DisplayMember = "CustomerName"
    lstCustomers.DataSource = ds
    lstCustomers.Visible = True
    lblCustomers.Visible = True
    cmdOrder.Visible = True
  End Sub

  Private Sub cmdOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOrder.Click
    Dim st As New StatusManager
    Try
      st.SetCustomer(CType(lstCustomers.SelectedValue, Integer))
    Catch ex As Exception
      MessageBox.Show(ex.Message)
      Return
    End Try
    Dim ofrm As New OrderForm
    ofrm.Show()
  End Sub

  Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
    Dim ifrm As New InitForm
    ifrm.Show()
  End Sub

  Private Sub cmdSync_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSync.Click
    Dim data As New SQLCEData
    Try
      ' Replication sync runs before the RDA sync. An error from either one stops the rest and
      ' skips the completion message.
      data.ReplSync()
      data.RDASync()
    Catch ex As System.Data.SqlServerCe.SqlCeException
      SQLCEData.ShowErrors(ex)
      Return
    Catch ex As Exception
      MessageBox.Show(ex.Message)
      Return
    End Try
    MessageBox.Show("SQL Server との同期が完了しました。")

  End Sub
End Class
