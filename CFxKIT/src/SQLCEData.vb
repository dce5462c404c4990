Imports System
Imports System.Data.SqlServerCe
Imports System.Text
Imports System.Windows.Forms

''' <summary>
''' Wraps two SQL Server Compact files: a local database filled by remote data access and a
''' subscription database filled by merge replication. It also has helpers that check for, drop and
''' report on tables.
''' </summary>
Public Class SQLCEData

    'local
    Private LocalConn As SqlCeConnection
    ''' <summary>
    ''' Only the SubscriptionCon property uses this connection; the replication methods reach the
    ''' same file through SubscriptionConnString.
    ''' </summary>
    Private SubscriptionConn As SqlCeConnection

    '定数
    Private Shared ServerName As String = "dbserver.example"

    '差異パースクトを初期化するためのファイル（クライアントデータベース）
    Private Shared LocalDatabaseFile As String = "\Program Files\CFxKIT\CFxKIT.sdf"
    '接続文字列
    Private Shared LocalConnString As String = "Data Source=" & LocalDatabaseFile
    'RDA
    Private Shared InternetUrl As String = "https://dbserver.example/sqlce/sqlcesa30.dll"
    'サーバーの接続文字列
    Private Shared SQLConnString As String = "Provider=sqloledb;data source=dbserver.example;initial catalog=ASPNETKIT;user id=sa;password=<password>;"

    'Replication
    Private Shared PublicationName As String = "ASPNETKIT"

    '初期化するサブスクライバーデータベース（クライアントデータベース）
    Private Shared SubscriptionDatabaseFile As String = "\Program Files\CFxKIT\CFxKITSales.sdf"
    '接続文字列
    Private Shared SubscriptionConnString As String = "Data Source=" & SubscriptionDatabaseFile

    Public Sub New()
        ' Shared fields are initialized before any instance exists, so both connection strings
        ' already hold their paths here.
        LocalConn = New SqlCeConnection(LocalConnString)
        SubscriptionConn = New SqlCeConnection(SubscriptionConnString)
    End Sub


    ''' <summary>
    ''' ローカルコネクション
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property LocalCon() As SqlCeConnection

        Get
            ' The caller always gets the connection closed and must open it. A Nothing field is
            ' rebuilt from the fixed string.
            If Not (LocalConn Is Nothing) Then
                If (LocalConn.State = ConnectionState.Open) Then
                    LocalConn.Close()
                End If

            Else
                LocalConn = New SqlCeConnection(LocalConnString)

            End If
            Return LocalConn
        End Get

    End Property

    ''' <summary>
    ''' サブスクリプション
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property SubscriptionCon() As SqlCeConnection

        Get
            ' Same rule as LocalCon, applied to the subscription database.
            If Not (SubscriptionConn Is Nothing) Then
                If (SubscriptionConn.State = ConnectionState.Open) Then
                    SubscriptionConn.Close()
                End If

            Else
                SubscriptionConn = New SqlCeConnection(SubscriptionConnString)

            End If
            Return SubscriptionConn
        End Get

    End Property

    ''' <summary>
    ''' ローカル文字列
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared ReadOnly Property LocalConString() As String
        Get
            Return LocalConnString
        End Get
    End Property

    ''' <summary>
    ''' サーバー文字列
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared ReadOnly Property SQLConString() As String
        Get
            Return SQLConnString
        End Get
    End Property

#Region "RDA"

    ''' <summary>
    ''' データベース初期化
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RDAInitDB()
        ' A missing file gets a new empty database that needs no cleanup. An existing file keeps
        ' its data except Employees, which is dropped so the next Pull can create it again.
        If Not System.IO.File.Exists(LocalDatabaseFile) Then
            '元データベースを作成
            Dim eng As New SqlCeEngine(LocalConnString)

            eng.CreateDatabase()

        Else
            Try

                If LocalConn.State = ConnectionState.Closed Then
                    LocalConn.Open()
                End If

                ' DoesTableExist and DropTable each open LocalConn if needed and close it when
                ' done, so the connection is closed after each call.
                If DoesTableExist("Employees") Then
                    DropTable("Employees")
                End If

            Catch ex As SqlCeException
                ' Only SqlCeException is caught here; any other exception still passes through
                ' Finally and then goes to the caller.
                ShowErrors(ex)
            Finally
                LocalConn.Close()
            End Try

        End If

    End Sub

    Sub RDAPullDB()

        Dim rda As New SqlCeRemoteDataAccess(InternetUrl, LocalConnString)

        '    'データ取得テーブル
        Try
            ' Pull builds the local Employees table from the server query. Tracking with indexes
            ' records later local changes so RDASync can push them back.
            rda.Pull("Employees", "SELECT EmployeeID,Name,Post FROM Employees", SQLConnString, RdaTrackOption.TrackingOnWithIndexes)
        Catch ex As SqlCeException
            ShowErrors(ex)
        Finally
            rda.Dispose()
        End Try


    End Sub

    Sub RDASync()

        Dim rda As New SqlCeRemoteDataAccess(InternetUrl, LocalConnString)

        '    'データ取得テーブル
        Try
            ' Push sends back only the changes tracked since the pull, so the table must have been
            ' pulled with tracking on, as RDAPullDB does.
            rda.Push("Employees", SQLConnString)
        Catch ex As SqlCeException
            ShowErrors(ex)
        Finally
            rda.Dispose()
        End Try

    End Sub

#End Region

#Region "Replication"
    Sub ReplDb()

        Dim rep As New SqlCeReplication()

        'Core
        rep.InternetUrl = InternetUrl
        rep.Publisher = ServerName
        rep.PublisherDatabase = "ASPNETKIT"
        ' The publisher is reached with Windows authentication, so SQLConnString plays no part in
        ' replication.
        rep.PublisherSecurityMode = SecurityType.NTAuthentication
        rep.Publication = PublicationName
        rep.SubscriberConnectionString = SubscriptionConnString
        rep.Subscriber = "ASPNETKITSubscribe"
        rep.ExchangeType = ExchangeType.BiDirectional

        '+++++++++++++++++++++
        Try
            ' AddSubscription with CreateDatabase makes a new file, so an existing subscription
            ' database is deleted first and any changes it had not synchronized are lost.
            If System.IO.File.Exists(SubscriptionDatabaseFile) Then
                System.IO.File.Delete(SubscriptionDatabaseFile)

            End If

            ' This registers the subscription; the new file gets its data from the first
            ' Synchronize call.
            rep.AddSubscription(AddOption.CreateDatabase)

            ' Execute the Synchronize method.
            rep.Synchronize()

        Catch ex As SqlCeException

            'Handle the error conditions
            ShowErrors(ex)

        Finally

            ' Clean up the replication object
            rep.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Synchronizes an existing subscription without recreating the file, so ReplDb must have run
    ''' once first. Changes go both ways.
    ''' </summary>
    Sub ReplSync()
        Dim rep As New SqlCeReplication()

        'Core
        rep.InternetUrl = InternetUrl
        rep.Publisher = ServerName
        rep.PublisherDatabase = "ASPNETKIT"
        rep.Publication = PublicationName
        rep.SubscriberConnectionString = SubscriptionConnString
        rep.Subscriber = "ASPNETKITSubscribe"
        rep.PublisherSecurityMode = SecurityType.NTAuthentication
        rep.ExchangeType = ExchangeType.BiDirectional

        Try

            ' Execute the Synchronize method.
            rep.Synchronize()

        Catch ex As SqlCeException

            'Handle the error conditions
            ShowErrors(ex)

        Finally

            ' Clean up the replication object
            rep.Dispose()

        End Try

    End Sub

#End Region

#Region "クライアントデータベース設定"



    ''' <summary>
    ''' テーブルを削除する
    ''' </summary>
    ''' <param name="table">テーブル名</param>
    Public Sub DropTable(ByVal table As String)
        ' Works with LocalConn open or closed and always leaves it closed.
        If LocalConn.State = ConnectionState.Closed Then
            LocalConn.Open()
        End If


        Dim dropTab As SqlCeCommand = LocalConn.CreateCommand()
        ' A table name cannot be passed as a parameter, so the name goes into the statement text
        ' as given.
        dropTab.CommandText = "DROP TABLE " + table
        dropTab.ExecuteNonQuery()
        LocalConn.Close()

    End Sub

    ''' <summary>
    ''' テーブルが存在している場合はTrue
    '''いない場合はFalse
    '''</summary>
    '''<param name="table">テーブル名</param>
    Public Function DoesTableExist(ByVal table As String) As Boolean

        If LocalConn.State = ConnectionState.Closed Then
            LocalConn.Open()
        End If

        Dim cmd As SqlCeCommand = LocalConn.CreateCommand()
        Dim paramTableName As SqlCeParameter = New SqlCeParameter()
        ' The positional ? marker binds to the single parameter added below, so the parameter name
        ' has no effect.
        cmd.CommandText = "SELECT COUNT(*) FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = ?"
        paramTableName.ParameterName = "@TableName"
        paramTableName.SqlDbType = SqlDbType.NVarChar
        paramTableName.Size = 128
        paramTableName.Value = table
        cmd.Parameters.Add(paramTableName)
        Try
            ' COUNT gives 1 when the name matches a table and 0 when it does not, so an existing
            ' Employees returns True and a missing one returns False.
            Return cmd.ExecuteScalar().Equals(1)
        Catch ex As Exception
            ' The error reaches the caller unchanged, after Finally has closed the connection.
            Throw
        Finally
            LocalConn.Close()
        End Try
    End Function

#End Region

#Region "その他設定"
    ''' <summary>
    ''' エラー出力
    ''' </summary>
    Public Shared Sub ShowErrors(ByVal e As SqlCeException)

        Dim errorCollection As SqlCeErrorCollection = e.Errors
        Dim bld As StringBuilder = New StringBuilder()
        Dim inner As Exception = e.InnerException

        ' An inner exception gets its own message box before the listed errors.
        If Not inner Is Nothing Then
            MessageBox.Show("Inner Exception: " & inner.ToString())
        End If

        Dim err As SqlCeError
        ' Each error in the collection is shown in its own message box, and the builder is emptied
        ' after each one.
        For Each err In errorCollection
            ' The HResult is written in hexadecimal, so 255 appears as FF. vbCr puts each field on
            ' its own line.
            bld.Append(vbCr & " Error Code: " & err.HResult.ToString("X"))
            bld.Append(vbCr & " Message   : " & err.Message)
            bld.Append(vbCr & " Minor Err.: " & err.NativeError)
            bld.Append(vbCr & " Source    : " & err.Source)

            ' Enumerate the numeric parameters
            For Each numPar As Integer In err.NumericErrorParameters
                ' Numeric parameters equal to zero and empty string parameters are skipped, so
                ' only the values that are set appear.
                If 0 <> numPar Then bld.Append(vbCr & " Num. Par. : " & numPar)
            Next

            ' Enumerate the string parameters
            For Each errPar As String In err.ErrorParameters
                If String.Empty <> errPar Then bld.Append(vbCr & " Err. Par. : " & errPar)
            Next

            MessageBox.Show(bld.ToString())
            bld.Remove(0, bld.Length)
        Next
    End Sub

#End Region


End Class
