''' <summary>
''' Attaches handlers to the sheet's Startup and Shutdown events, and both handlers do nothing.
''' </summary>
Public Class Sheet3

    Private Sub Sheet3_Startup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Startup

    End Sub

    Private Sub Sheet3_Shutdown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shutdown

    End Sub

End Class
