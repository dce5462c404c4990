''' <summary>
''' Loads one Employees row by ID when the object is constructed, and exposes its name, post and ID
''' read-only. The query, parameter and cleanup follow the same pattern as Customer. On any failure
''' the ID becomes 0 and both strings become empty, so a failed load never leaves partly filled
''' text.
''' </summary>
Public Class Employee
    Private EID As Integer
    Private EName As String
    Private EPost As String

    Sub New(ByVal id As Integer)
        EID = id
        Dim db As New SQLCEData()
        Dim SQLCon As SqlServerCe.SqlCeConnection = db.LocalCon
        Dim SQLCmd As SqlServerCe.SqlCeCommand = SQLCon.CreateCommand()
        Dim SQLRdr As SqlServerCe.SqlCeDataReader
        ' The ordinals read below follow this list: 0 is Name and 1 is Post.
        SQLCmd.CommandText = "SELECT Name,Post From Employees WHERE EmployeeID = ?"
        Dim SQLPar As SqlServerCe.SqlCeParameter = SQLCmd.CreateParameter()
        SQLPar.DbType = DbType.Int32
        SQLPar.Value = id
        SQLCmd.Parameters.Add(SQLPar)

        Try
            SQLCon.Open()
            SQLRdr = SQLCmd.ExecuteReader(CommandBehavior.SingleRow)
            SQLRdr.Read()
            EName = CStr(SQLRdr.Item(0))
            EPost = CStr(SQLRdr.Item(1))

        Catch ex As Exception
            ' An ID of 0 with empty strings is the only failure signal callers can check.
            EID = 0
            EName = ""
            EPost = ""
        Finally
            If Not SQLRdr Is Nothing Then SQLRdr.Close()
            SQLCmd.Dispose()
            SQLCon.Close()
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
