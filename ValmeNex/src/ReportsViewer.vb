''' <summary>
''' 売上実績レポート: one line per order from the DALWS service, with the order's sales total.
''' </summary>
Public Class ReportsViewer
    Inherits Form

    Private ReadOnly ReportGrid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True}

    Public Sub New()
        Me.Text = "売上実績レポート"
        Me.Size = New Size(760, 420)
        Me.Controls.Add(ReportGrid)
    End Sub

    Private Sub ReportsViewer_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim service As New TALTANOR_DALWS.DALWS
        ' Assigning through the proxy's Url setter can switch off the default credentials that the
        ' constructor turned on for a local address.
        service.Url = My.Resources.ResourceManager.GetString("ValmeNex_TALTANOR_DALWS_DALWS")
        Dim report As DataTable = service.GetOrderInfo
        report.Columns.Add("売上", GetType(Decimal))
        For Each order As DataRow In report.Rows
            ' Each order makes one blocking service call. SUM over an order with no detail rows
            ' returns DBNull, which leaves that cell empty.
            order("売上") = service.GetOrderDetailInfo(order("オーダーID").ToString).Compute("SUM(小計)", Nothing)
        Next
        ReportGrid.DataSource = report
    End Sub

End Class
