' Caches employee IDs and names in a shared DataSet, loaded on the first call and returned to
' every later caller.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web

Public Class Employees
    Private Shared EmployeesSet As DataSet

    Public Shared Function GetEmployees() As DataSet
        ' Only a missing set triggers a load; a set without tables is returned as is. All callers
        ' share, and can change, the one cached object.
        If EmployeesSet Is Nothing Then
            Dim connection As New SqlConnection( _
            HttpContext.Current.Application("CONNECTION_STRING"))
            Dim command As New SqlCommand( _
            "SELECT EmployeeId, Name FROM Employees", connection)
            Dim dataAdapter As New SqlDataAdapter(command)
            ' Filled before it is shared, so a failed or unfinished load is never handed out.
            Dim employeesData As New DataSet()
            connection.Open()
            Try
                dataAdapter.Fill(employeesData, "Employees")
            Finally
                connection.Close()
            End Try
            EmployeesSet = employeesData
        End If
        Return EmployeesSet
    End Function


End Class
