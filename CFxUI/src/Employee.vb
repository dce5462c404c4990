' Looks up one employee's name and post by ID when constructed and exposes them, with the ID, as
' read-only properties. The constructor opens the local connection only for the single-row query
' and closes it in Finally. Callers see ID 0 and empty strings when the lookup failed.
Imports System.Data.SqlServerCe

Public Class Employee

    Private EID As Integer
    Private EName As String
    Private EPost As String
    Public Sub New(ByVal id As Integer)
        EID = id

        Dim SQLDB As New SQLCEData
        Dim sqlcn As SqlCeConnection = SQLDB.LocalCon
        Dim sqlcmd As SqlCeCommand = sqlcn.CreateCommand
        sqlcmd.CommandText = "SELECT Name,Post From Employees WHERE EmployeeID = ?"
        Dim p1 As SqlCeParameter = sqlcmd.CreateParameter
        p1.DbType = DbType.Int32
        p1.Value = id
        sqlcmd.Parameters.Add(p1)
        Try
            sqlcn.Open()

            Dim dr As SqlCeDataReader = _
            sqlcmd.ExecuteReader(CommandBehavior.SingleRow)

            dr.Read()
            EName = CType(dr(0), String)
            EPost = CType(dr(1), String)
        Catch ex As Exception
            ' If no row matches, Read returns False and reading a column throws, so this branch
            ' also covers an unknown ID.
            EID = 0
            EName = ""
            EPost = ""
        Finally
            sqlcn.Close()
        End Try
    End Sub

    Public ReadOnly Property Name() As String
        Get
            Return EName
        End Get
    End Property

    Public ReadOnly Property Post() As String
        Get
            Return EPost
        End Get
    End Property

    Public ReadOnly Property ID() As Integer
        Get
            Return EID
        End Get
    End Property

End Class
