''' <summary>
''' When the sheet starts, fills the OrderDetail table of its ShipInfo dataset; shutdown does
''' nothing.
''' </summary>
Public Class Sheet2

    Private Sub Sheet2_Startup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Startup
        ' A fixed Guid is passed as the second argument to Fill.
        Me.OrderDetailTableAdapter.Fill(Me.ShipInfo.OrderDetail, New System.Guid("10433b39-0fd1-4de8-85bb-23676268d26b"))

    End Sub

    Private Sub Sheet2_Shutdown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shutdown

    End Sub

End Class
