''' <summary>
''' Reads employee data from the local database into DataTables for the selection lists: the
''' distinct posts, and the ID and name of each employee holding one post. On a SQL CE error both
''' functions report it through SQLCEData.ShowErrors and return Nothing, while other exception types
''' propagate.
''' </summary>
Public Class EmployeeManager
    Public Function GetPostList() As DataTable
        Dim db As New SQLCEData()
        Dim sql As String
        sql = "SELECT DISTINCT Post From Employees"

        Dim da As New SqlServerCe.SqlCeDataAdapter(sql, db.LocalCon)
        Dim dt As New DataTable("PostList")
        Try
            da.Fill(dt)
        Catch ex As SqlServerCe.SqlCeException
            SQLCEData.ShowErrors(ex)
            Return Nothing
        End Try
        Return dt
    End Function

    Public Function GetEmployeeList(ByVal Post As String) As DataTable
        Dim db As New SQLCEData()
        Dim sql As String
        sql = "SELECT EmployeeID,Name From Employees WHERE Post = ?"

        Dim da As New SqlServerCe.SqlCeDataAdapter(sql, db.LocalCon)
        Dim pa As SqlServerCe.SqlCeParameter
        pa = da.SelectCommand.CreateParameter
        ' The single NVarChar parameter binds to the ? placeholder by position.
        pa.SqlDbType = SqlDbType.NVarChar
        pa.Value = Post
        da.SelectCommand.Parameters.Add(pa)

        Dim dt As New DataTable("Employees")
        Try
            da.Fill(dt)
        Catch ex As SqlServerCe.SqlCeException
            SQLCEData.ShowErrors(ex)
            Return Nothing
        Finally
            da.Dispose()
        End Try
        Return dt
    End Function
End Class
