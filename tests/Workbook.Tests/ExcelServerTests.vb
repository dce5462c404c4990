''' <summary>
''' Opens the ExcelServer workbook in a host process, activates Sheet4 and closes it. The sheet
''' printed on opening must show a header at row 3, then one row per detail of the fixed order from
''' row 4. Each row is matched against the database, ordered by product ID.
''' </summary>
<Collection("StandIns")>
Public Class ExcelServerTests

    <Fact>
    Public Sub SheetsShowTheShipInformationOfTheOrder()
        Using book As New Host("ExcelServer/src/bin/Debug/net48", "ExcelServer")
            Dim output As String = book.Play("activate Sheet4", "close")
            Dim details As String = Host.After(output, "open")
            Assert.Contains("3: ProductId | ProductName | Quantity" & vbLf, details)
            Dim lines As DataTable = Host.Query("SELECT d.ProductID, p.ProductName, d.Quantity FROM [Order Details] d INNER JOIN Products p ON d.ProductID = p.ProductID WHERE d.OrderID = @id ORDER BY d.ProductID", New Guid("10433b39-0fd1-4de8-85bb-23676268d26b"))
            Assert.NotEqual(0, lines.Rows.Count)
            For i As Integer = 0 To lines.Rows.Count - 1
                Assert.Contains(String.Format("{0}: {1} | {2} | {3}" & vbLf, i + 4, lines.Rows(i)(0), lines.Rows(i)(1), lines.Rows(i)(2)), details)
            Next
        End Using
    End Sub

End Class
