' Manages two local SQL Server CE files, one for status and employee data and one for a
' merge-replication subscription. RDAInitDB creates the local file or drops an old Employees table
' before RDAPullDB pulls employees from the server; ReplDb recreates the subscription file and
' synchronizes it. A one-row Status table, made by CreateStateTable, holds the current employee
' and customer ids that SetEmployee writes and GetStatus reads. Methods using LocalConn open it
' when it is closed and close it afterwards.
Imports System
Imports System.Data
Imports System.Data.SqlServerCe
Imports System.IO
Imports System.Windows.Forms
Imports System.Text

Public Class SQLCEData

    'パブリックフィールド/プロパティ
    Private LocalConn As New SqlCeConnection(LocalConnString)
    ''' <summary>
    ''' Both connections are built from shared strings declared further down; shared initializers
    ''' run before any instance is created, so those strings are already set here.
    ''' </summary>
    Private SubscriptionConn As New SqlCeConnection(SubscriptionConnString)

    ''' <summary>
    ''' Each read hands back a closed connection: an open one is closed first, and a missing one is
    ''' recreated from the local string, so callers can open or dispose it themselves.
    ''' </summary>
    Public ReadOnly Property LocalCon() As SqlCeConnection

        Get
            If Not LocalConn Is Nothing Then
                If LocalConn.State = ConnectionState.Open Then
                    LocalConn.Close() '閉じる
                End If
            Else
                LocalConn = New SqlCeConnection(LocalConnString)
            End If
            Return LocalConn

        End Get
    End Property


    Public ReadOnly Property SubscriptionCon() As SqlCeConnection

        Get
            If Not SubscriptionConn Is Nothing Then
                If SubscriptionConn.State = ConnectionState.Open Then
                    SubscriptionConn.Close() '閉じる
                End If
            Else
                SubscriptionConn = New SqlCeConnection(SubscriptionConnString)
            End If
            Return SubscriptionConn

        End Get
    End Property

    Private Shared ServerName As String = "sqlhost.example"
    Private Shared LocalDatabaseFile As String = "\Program Files\CFxKIT\CFxKIT.sdf"
    ''' <summary>
    ''' Shared initializers run in declaration order, so the file path must stay above the
    ''' connection string built from it.
    ''' </summary>
    Private Shared LocalConnString As String = "Data Source=" & LocalDatabaseFile
    Private Shared InternetUrl As String = "https://192.168.0.1/SQLCEServer/sscesa20.dll"
    ' The server's OLE DB connection string, with its account, comes from the appSetting SQLConnString.
    Private Shared SQLConnString As String = System.Configuration.ConfigurationManager.AppSettings("SQLConnString")
    Private Shared PublicationName As String = "ASPNETKIT-CFxKIT"
    Private Shared SubscriptionDatabaseFile As String = "\Program Files\CFxKIT\CFxKITSales.sdf"
    Private Shared SubscriptionConnString As String = "Data Source=" & SubscriptionDatabaseFile


     '公開プロパティ
    Public Shared ReadOnly Property LocalConString() As String

        Get
            Return LocalConnString
        End Get

    End Property

    Public Shared ReadOnly Property SQLConString() As String

        Get
            Return SQLConnString
        End Get

    End Property

     'ステータス取得
    Public Function GetStatus() As StatusData

        ' Three outcomes reach the caller: an object with both ids 0 when opening or querying
        ' fails, the stored ids when a row exists, and Nothing when Status is empty.
        Dim st As New StatusData
        Dim dr As SqlCeDataReader

        Try
            If LocalConn.State = ConnectionState.Closed Then
                LocalConn.Open()  '開く
            End If

            Dim cmd As SqlCeCommand = LocalConn.CreateCommand()
            cmd.CommandText = "SELECT EmployeeID,CustomerID FROM Status"
            dr = cmd.ExecuteReader(CommandBehavior.SingleRow)
        Catch e As Exception
            LocalConn.Close()  '閉じる
            st.CustID = 0
            st.EmpID = 0
            Return st
        End Try

        ' A NULL column maps to 0; a row of EmployeeID 7 and CustomerID NULL gives EmpID 7 and
        ' CustID 0.
        If dr.Read() Then
            If dr.IsDBNull(0) Then
                st.EmpID = 0
            Else
                st.EmpID = CInt(dr.Item(0))
            End If
            If dr.IsDBNull(1) Then
                st.CustID = 0
            Else
                st.CustID = CInt(dr.Item(1))
            End If
            LocalConn.Close()  '閉じる
            Return st
        End If

        dr.Close()
        LocalConn.Close()  '閉じる
        Return Nothing

    End Function

    'カスタマー初期化チェック
    Public Function DoesCustomerInit() As Boolean

    End Function


'RDA処理
    Public Sub RDAInitDB()
        ' On a device without the local file an empty database is created; otherwise an existing
        ' Employees table is dropped so the pull can create it anew. Errors are shown and end the
        ' method.
        Dim eng As SqlCeEngine

        If Not File.Exists(LocalDatabaseFile) Then
            eng = New SqlCeEngine(LocalConnString)
            eng.CreateDatabase()
        Else
            Try
                If LocalConn.State = ConnectionState.Closed Then
                    LocalConn.Open()  '開く
                End If
                If DoesTableExist("Employees") Then
                    DropTable("Employees")
                End If
            Catch e As Exception
                ShowErrors(e)
                Exit Sub
            Finally
                LocalConn.Close()  '閉じる
            End Try
        End If
    End Sub

    Public Sub RDAPullDB()
        ' The RDA object pairs the server agent URL with the local database, so the pulled table
        ' lands in the local file, not the subscription one.
        Dim rda As New SqlCeRemoteDataAccess(InternetUrl, LocalConnString)
        Try
            ' Tracking off means local changes to Employees are not recorded for pushing back; the
            ' server table's indexes come along with the rows.
            rda.Pull("Employees", "SELECT EmployeeID,Name,Post FROM Employees", SQLConnString, RdaTrackOption.TrackingOffWithIndexes)
        Catch e As Exception
            ShowErrors(e)
            Exit Sub
        Finally
            rda.Dispose()
        End Try
    End Sub

    Public Sub ReplDb()
        Dim rep As New SqlCeReplication

        '*** 配布情報
        rep.InternetUrl = InternetUrl
        '*** (パブ)サーバ情報
        rep.Publisher = ServerName
        rep.PublisherNetwork = NetworkType.TcpIpSockets
        rep.PublisherAddress = "192.168.0.1"
        rep.PublisherDatabase = "ASPNETKIT"
        rep.Publication = PublicationName
        '*** (配布)サーバ情報
        rep.Distributor = ServerName
        rep.DistributorNetwork = NetworkType.TcpIpSockets
        rep.DistributorAddress = "192.168.0.1"
        rep.SubscriberConnectionString = SubscriptionConnString
        rep.Subscriber = "ASPNETKITSubscribe"
        '*** OLEDBでSQL Serverに接続するためのセキュリティ情報
        rep.PublisherSecurityMode = SecurityType.NTAuthentication
        rep.DistributorSecurityMode = SecurityType.NTAuthentication
        '*** その他オプション
        rep.ExchangeType = ExchangeType.BiDirectional

        Try
            ' The subscription is added with CreateDatabase, which makes a new file, so any
            ' earlier subscription file is deleted first and the first Synchronize fills it from
            ' the publication.
            If File.Exists(SubscriptionDatabaseFile) Then
                File.Delete(SubscriptionDatabaseFile)
            End If

            rep.AddSubscription(AddOption.CreateDatabase)
            rep.Synchronize()

        Catch e As Exception
            ShowErrors(e)
            Exit Sub
        Finally
            rep.Dispose()
        End Try
    End Sub

    Public Sub RDASync()
    End Sub

    Public Sub ReplSync()
    End Sub

    '初期化処理
    Public Sub CreateStateTable()
        ' Any earlier Status table is dropped first; errors from this check and the drop reach the
        ' caller, while a failed CREATE is only shown.
        If DoesTableExist("Status") Then
            DropTable("Status")
        End If
        Try
            If LocalConn.State = ConnectionState.Closed Then
                LocalConn.Open()  '開く
            End If
            Dim cmd As SqlCeCommand = LocalConn.CreateCommand()
            ' Both columns allow NULL because SetEmployee writes only EmployeeID, leaving
            ' CustomerID NULL, which GetStatus reads as 0.
            cmd.CommandText = " CREATE TABLE Status " & _
                " (CustomerID int NULL ," & _
                "EmployeeID int  NULL)"

            cmd.ExecuteNonQuery()

        Catch e As Exception
            ShowErrors(e)
        Finally
            LocalConn.Close()  '閉じる
        End Try

    End Sub

    ''' <summary>
    ''' Needs the Status table from CreateStateTable. SetEmployee(5) leaves one row with EmployeeID
    ''' 5 and CustomerID NULL, so GetStatus then returns EmpID 5 and CustID 0; a failed delete or
    ''' insert is shown, not thrown.
    ''' </summary>
    Public Sub SetEmployee(ByVal empid As Integer)
        If LocalConn.State = ConnectionState.Closed Then
            LocalConn.Open()  '開く
        End If
        Dim cmd As SqlCeCommand = LocalConn.CreateCommand()

        Try
            ' The one status row is replaced, so the new employee is the one GetStatus reads.
            cmd.CommandText = "DELETE FROM Status"
            cmd.ExecuteNonQuery()
            ' The marker is positional, so the parameter name plays no part in binding.
            cmd.CommandText = "INSERT INTO Status (EmployeeID) VALUES (? )"
            Dim param As SqlCeParameter = New SqlCeParameter
            param.ParameterName = "@EmployeeID"
            param.SqlDbType = SqlDbType.Int
            param.Value = empid
            cmd.Parameters.Add(param)

            cmd.ExecuteNonQuery()
        Catch e As Exception
            ShowErrors(e)
        End Try

        ' Outside the Try so the connection is closed whether or not the statements succeeded.
        LocalConn.Close()  '閉じる

    End Sub

    Public Sub SetCustomer()

    End Sub


    ''' <summary>
    ''' Table names cannot be passed as parameters, so the name is joined into the DDL text; callers
    ''' in this class pass fixed names.
    ''' </summary>
    Private Sub DropTable(ByVal table As String)
        If LocalConn.State = ConnectionState.Closed Then
            LocalConn.Open()  '開く
        End If
        Dim cmd As SqlCeCommand = LocalConn.CreateCommand()
        cmd.CommandText = "DROP TABLE " & table
        cmd.ExecuteNonQuery()

        LocalConn.Close()  '閉じる

    End Sub

    ''' <summary>
    ''' Looks the name up in INFORMATION_SCHEMA.TABLES through a positional parameter and closes
    ''' LocalConn once the query has run or failed.
    ''' </summary>
    Private Function DoesTableExist(ByVal table As String) As Boolean

        If LocalConn.State = ConnectionState.Closed Then
            LocalConn.Open()  '開く
        End If
        Dim cmd As SqlCeCommand = LocalConn.CreateCommand()
        Dim param As SqlCeParameter = New SqlCeParameter
        cmd.CommandText = "SELECT COUNT(*) FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = ?"
        param.ParameterName = "@TableName"
        param.SqlDbType = SqlDbType.NVarChar
        param.Size = 128
        param.Value = table
        cmd.Parameters.Add(param)
        Try
            ' True only when the count is exactly 1. An error goes on to the caller.
            DoesTableExist = _
                cmd.ExecuteScalar().Equals(1)
        Catch e As Exception
            Throw
        Finally
            LocalConn.Close()  '閉じる
        End Try

    End Function
    ''' <summary>
    ''' Shared so other classes, such as Product, can report errors without an instance. A
    ''' SqlCeException yields one message box per error in its collection, preceded by one for any
    ''' inner exception.
    ''' </summary>
    Public Shared Sub ShowErrors(ByVal e As Exception)
        Dim errPar As String
        Dim numPar As Integer
        ' Any other exception has no error collection, so its message is shown.
        If Not TypeOf e Is SqlCeException Then
            MessageBox.Show(e.Message)
            Return
        End If
        Dim errorCollection As SqlCeErrorCollection = CType(e, SqlCeException).Errors
        Dim bld As New StringBuilder()
        Dim sce As SqlCeError

        If Not e.InnerException Is Nothing Then
            MessageBox.Show("Inner Exception: " & e.InnerException.ToString)
        End If

        For Each sce In errorCollection
            bld.Append(vbCr & " Error Code: " & sce.HResult.ToString("X"))
            bld.Append(vbCr & " Message   : " & sce.Message)
            bld.Append(vbCr & " Minor Err.: " & sce.NativeError)
            bld.Append(vbCr & " Source    : " & sce.Source)

            ' Zero numeric parameters and empty string parameters are skipped.
            For Each numPar In sce.NumericErrorParameters

                If 0 <> numPar Then
                    bld.Append(vbCr & " Num. Par. : " & numPar)
                End If
            Next

            For Each errPar In sce.ErrorParameters

                If String.Empty <> errPar Then
                    bld.Append(vbCr & " Err. Par. : " & errPar)
                End If
            Next

            MessageBox.Show(bld.ToString())
            ' Clearing the builder keeps each box to the details of one error.
            bld.Remove(0, bld.Length)
        Next
    End Sub

End Class
