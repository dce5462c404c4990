Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe

Public Class ProductManager


    ''' <summary>
    ''' 製品リストを生成する
    ''' </summary>
    ''' <returns></returns>
    Public Function GetProductList() As DataTable
        '' DB
        Dim sqlhelper As New SQLCEData()

        '' SQL文
        Dim sql As String = "SELECT ProductId,ProductName,Price,Stock FROM Products ORDER BY ProductId"

        '' コマンド作成
        Dim sqlDA As New SqlCeDataAdapter(sql, sqlhelper.SubscriptionCon)

        'データセット
        Dim dt As New DataTable("Products")

        ' データアダプターを使用してデータを取得し,
        ' データセットに入れる
        Try
            ' Fill opens the adapter's closed connection itself and closes it again afterwards, so
            ' no explicit Open is needed; rows come back ordered by ProductId.
            sqlDA.Fill(dt)

        Catch e As SqlCeException
            SQLCEData.ShowErrors(e)
            ' On a SQL CE error the caller gets Nothing rather than an empty table, so callers
            ' must check for Nothing.
            Return Nothing

        End Try

        Return (dt)

    End Function


End Class
