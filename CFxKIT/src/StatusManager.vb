Imports System
Imports System.Data.SqlServerCe
Public Class StatusManager

    ''' <summary>
    ''' Recreates the Status table empty by dropping any existing copy first, so no row exists until
    ''' SetEmployee inserts one.
    ''' </summary>
    Sub CreateStateTable()

        '' DB
        Dim sqlhelper As New SQLCEData()

        'table がある場合は消す
        If sqlhelper.DoesTableExist("Status") Then
            sqlhelper.DropTable("Status")
        End If

        Dim Conn As SqlCeConnection = sqlhelper.LocalCon

        Try
            'データベース内にテーブル作成
            Dim create As SqlCeCommand = Conn.CreateCommand

            ' Both columns allow NULL because SetEmployee inserts only EmployeeID and SetCustomer
            ' fills CustomerID later.
            create.CommandText = " CREATE TABLE Status " + _
                                    " (CustomerID int NULL " + _
                                    ",EmployeeID int  NULL)"

            Conn.Open()

            create.ExecuteNonQuery()

        Catch e As SqlCeException
            SQLCEData.ShowErrors(e)

        Finally
            Conn.Close()

        End Try

    End Sub

    Sub SetEmployee(ByVal empid As Integer)

        '' DB
        Dim sqlhelper As New SQLCEData()

        Dim Conn As SqlCeConnection = sqlhelper.LocalCon

        Try

            Dim status As System.Data.SqlServerCe.SqlCeCommand = Conn.CreateCommand
            ' The one status row is replaced, so the new employee is the one StatusData reads.
            Dim clear As SqlCeCommand = Conn.CreateCommand
            clear.CommandText = "DELETE FROM Status"

            status.CommandText = "INSERT INTO Status (EmployeeID) " + _
                                  "VALUES (" + empid.ToString + " )"

            Conn.Open()

            ' The DELETE must run before the INSERT on the same open connection; in the reverse
            ' order the new row would be wiped.
            clear.ExecuteNonQuery()
            status.ExecuteNonQuery()
        Catch e As SqlCeException
            SQLCEData.ShowErrors(e)

        Finally
            Conn.Close()

        End Try


    End Sub

    ''' <summary>
    ''' SetEmployee must run first, because StatusData reports 0 when no employee is stored, and
    ''' this method then throws.
    ''' </summary>
    Sub SetCustomer(ByVal custid As Integer)

        Dim state As New StatusData

        If state.EmployeeID = 0 Then
            Throw New ApplicationException("データが初期化されていません")
        End If

        '' DB
        Dim sqlhelper As New SQLCEData()

        Dim Conn As SqlCeConnection = sqlhelper.LocalCon

        Try

            Dim setstate As System.Data.SqlServerCe.SqlCeCommand = Conn.CreateCommand

            ' The WHERE targets the employee that StatusData just read. For example, employee 5
            ' and custid 12 give UPDATE Status SET CustomerID = 12 WHERE EmployeeID = 5. If no row
            ' matches, nothing changes and no error is raised.
            setstate.CommandText = "UPDATE Status SET CustomerID = " + custid.ToString _
                        + "  WHERE EmployeeID = " + state.EmployeeID.ToString

            Conn.Open()

            setstate.ExecuteNonQuery()
        Catch e As System.Data.SqlServerCe.SqlCeException
            SQLCEData.ShowErrors(e)

        Finally
            Conn.Close()

        End Try

    End Sub

End Class
