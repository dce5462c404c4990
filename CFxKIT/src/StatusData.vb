''' <summary>
''' Reads the status row once, at construction, and exposes its employee and customer IDs as
''' read-only values. Only the first row of Status is read. A NULL column leaves its field at 0. Any
''' exception, such as an empty or missing table, resets both IDs to 0. The connection is closed
''' afterwards in either case.
''' </summary>
Public Class StatusData

    Friend EmpID As Integer
    Friend CustID As Integer

    Public ReadOnly Property EmployeeID() As Integer
        Get
            Return EmpID
        End Get
    End Property

    Public ReadOnly Property CustomerID() As Integer
        Get
            Return CustID
        End Get
    End Property

    Public Sub New()

        '' DB
        Dim sqlhelper As New SQLCEData()

        '' Conn
        Dim conn As System.Data.SqlServerCe.SqlCeConnection = sqlhelper.LocalCon

        Dim status As System.Data.SqlServerCe.SqlCeCommand = conn.CreateCommand
        Try

            status.CommandText = "SELECT EmployeeID,CustomerID FROM Status"
            conn.Open()
            Dim read As System.Data.SqlServerCe.SqlCeDataReader = status.ExecuteReader(System.Data.CommandBehavior.SingleRow)

            read.Read()

            If Not read.IsDBNull(0) Then
                EmpID = CInt(read.Item(0))
            End If

            If Not read.IsDBNull(1) Then
                CustID = CInt(read.Item(1))
            End If


        Catch ex As Exception
            CustID = 0
            EmpID = 0
        Finally
            conn.Close()
        End Try
    End Sub
End Class
