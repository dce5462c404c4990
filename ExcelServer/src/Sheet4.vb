' Declares empty handlers for the sheet's startup and shutdown, two button clicks and edits to the
' order-detail list object, so none of these events runs any code here.
Imports Excel = Microsoft.Office.Interop.Excel

Public Partial Class Sheet4

    Private Sub Sheet4_Startup(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Startup

    End Sub

    Private Sub Sheet4_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown

    End Sub

    ''' <summary>
    ''' With no Handles clause, this runs only when attached through AddHandler.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OrderDetailListObject_Change(ByVal targetRange As Microsoft.Office.Interop.Excel.Range, ByVal changedRanges As Microsoft.Office.Tools.Excel.ListRanges) Handles OrderDetailListObject.Change

    End Sub
End Class
