' Builds DataTables for choosing an employee from the local database: the distinct posts, then ID
' and name of employees holding one post. Both return Nothing after reporting errors through
' ShowErrors, so callers must allow for Nothing.
Imports System.Data.SqlServerCe

Public Class EmployeeManager

    Public Function GetPostList() As DataTable
        Dim LocalDB As New SQLCEData
        Dim SQLSelect As String = "SELECT DISTINCT Post From Employees"
        Dim ada As New SqlCeDataAdapter( _
            SQLSelect, LocalDB.LocalCon)
        Dim dtbl As New DataTable("PostList")

        Try
            ada.Fill(dtbl)
        Catch ex As Exception
            SQLCEData.ShowErrors(ex)
            Return Nothing
        End Try

        Return dtbl
    End Function

    Public Function GetEmployeeList(ByVal Post As String) As DataTable

        Dim LocalDB As New SQLCEData
        ' The ? placeholder takes its value positionally from the single NVarChar parameter added
        ' below, so the post text is never spliced into the SQL.
        Dim SQLSelect As String = "SELECT EmployeeID,Name From Employees WHERE Post = ?"

        Dim ada As New SqlCeDataAdapter(SQLSelect, LocalDB.LocalCon)
        Dim p As SqlCeParameter = ada.SelectCommand.CreateParameter
        p.SqlDbType = SqlDbType.NVarChar
        p.Value = Post
        ada.SelectCommand.Parameters.Add(p)

        Dim dtbl As New DataTable("Employees")
        Try
            ada.Fill(dtbl)
        Catch ex As Exception
            SQLCEData.ShowErrors(ex)
            Return Nothing
        Finally
            ada.Dispose()
        End Try

        Return dtbl

    End Function
End Class
