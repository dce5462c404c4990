''' <summary>
''' Loads one row of the Customers table from the local database when the object is constructed, and
''' exposes its columns through read-only properties. The constructor binds the ID to a positional
''' parameter, opens the connection, reads a single row and copies eight columns by ordinal into the
''' fields. Any failure is caught and sets CustomerID to 0 as the only failure marker. Failures
''' include no matching row, or a null column that CStr cannot convert. The Finally block releases
''' the reader, the command and the connection in every case.
''' </summary>
Public Class Customer
    Private CID As Integer
    Private CName As String
    Private CContactName As String
    Private CTitle As String
    Private CPost As String
    Private CAddress As String
    Private CPhone As String
    Private CFax As String
    Private CEmail As String

    Public ReadOnly Property CustomerID() As Integer
        Get
            Return CID
        End Get
    End Property

    Public ReadOnly Property CustomerName() As String
        Get
            Return CName
        End Get
    End Property
    Public ReadOnly Property ContactName() As String
        Get
            Return CContactName
        End Get
    End Property
    Public ReadOnly Property Title() As String
        Get
            Return CTitle
        End Get
    End Property
    Public ReadOnly Property Post() As String
        Get
            Return CPost
        End Get
    End Property
    Public ReadOnly Property Address() As String
        Get
            Return CAddress
        End Get
    End Property
    Public ReadOnly Property Phone() As String
        Get
            Return CPhone
        End Get
    End Property
    Public ReadOnly Property Fax() As String
        Get
            Return CFax
        End Get
    End Property
    Public ReadOnly Property EMail() As String
        Get
            Return CEmail
        End Get
    End Property

    Sub New(ByVal id As Integer)
        CID = id
        Dim db As New SQLCEData()
        Dim SQLCon As SqlServerCe.SqlCeConnection = db.LocalCon
        Dim SQLCmd As SqlServerCe.SqlCeCommand = SQLCon.CreateCommand()
        Dim SQLRdr As SqlServerCe.SqlCeDataReader
        ' The SELECT column order fixes the ordinals read below: 0 is CustomerName and 7 is EMail.
        SQLCmd.CommandText = "SELECT CustomerName,ContactName,Title,Post,Address,Phone,Fax,EMail From Customers WHERE CustomerID = ?"
        Dim SQLPar As SqlServerCe.SqlCeParameter = SQLCmd.CreateParameter()
        SQLPar.DbType = DbType.Int32
        SQLPar.Value = id
        SQLCmd.Parameters.Add(SQLPar)

        Try
            SQLCon.Open()
            SQLRdr = SQLCmd.ExecuteReader(CommandBehavior.SingleRow)
            SQLRdr.Read()
            CName = CStr(SQLRdr.Item(0))
            CContactName = CStr(SQLRdr.Item(1))
            CTitle = CStr(SQLRdr.Item(2))
            CPost = CStr(SQLRdr.Item(3))
            CAddress = CStr(SQLRdr.Item(4))
            CPhone = CStr(SQLRdr.Item(5))
            CFax = CStr(SQLRdr.Item(6))
            CEmail = CStr(SQLRdr.Item(7))

        Catch ex As Exception
            ' String fields copied before the failure keep their values, so only CustomerID shows
            ' that the load failed.
            CID = 0
        Finally
            ' SQLRdr is still Nothing if Open or ExecuteReader threw, hence the check.
            If Not SQLRdr Is Nothing Then SQLRdr.Close()
            SQLCmd.Dispose()
            SQLCon.Close()
        End Try

    End Sub
End Class
