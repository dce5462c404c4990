''' <summary>
''' Holds the employee and customer ids that GetStatus reads from Status.
''' </summary>
Public Class StatusData
    Public EmpID As Integer
    Public CustID As Integer

End Class
