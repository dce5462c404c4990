Public Class StartFormTests

    <Fact>
    Public Sub StartFormOpensWithItsPictures()
        Using form As New ValmeNex.StartForm
            form.Show()
            For Each name As String In {"btnOrder", "btnShip", "btnBill", "btnStock"}
                Assert.NotNull(CType(form.Controls.Find(name, True)(0), Button).Image)
            Next
        End Using
    End Sub

End Class
