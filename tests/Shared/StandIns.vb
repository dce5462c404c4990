Imports System.IO
Imports System.Net.Sockets

''' <summary>
''' The SQL Server stand-in (on a new copy of the ASPNETKIT database) and the web host stand-in
''' serving the TALTANOR_WS site, at the addresses the programs' config files name. One that is
''' already listening is used as it is.
''' </summary>
Public Class StandIns
    Implements IDisposable

    ''' <summary>
    ''' The ports are fixed because the programs' config files name these addresses.
    ''' </summary>
    Public Const SqlPort As Integer = 1433
    Public Const WebPort As Integer = 8080
    ''' <summary>
    ''' The solution folder is found once, from the test output directory.
    ''' </summary>
    Public Shared ReadOnly Root As String = FindRoot(AppDomain.CurrentDomain.BaseDirectory)
    ''' <summary>
    ''' Only the processes this instance started are kept here, so Dispose stops none that were
    ''' already running.
    ''' </summary>
    Private ReadOnly started As New List(Of Process)

    Public Sub New()
        ' A new database file with a GUID in its name, so no run sees changes from an earlier one.
        ' It is used only if Start launches the SQL server.
        Dim database As String = Path.Combine(Path.GetTempPath(), "ASPNETKIT-" & Guid.NewGuid.ToString & ".db")
        Start(SqlPort, "stubs/SqlServer/bin/Debug/net48/SqlServer.exe", SqlPort & " " & database)
        Start(WebPort, "stubs/WebHost/bin/Debug/net48/WebHost.exe", """" & Path.Combine(Root, "ASPNETKIT/TALTANOR_WS") & """ " & WebPort)
    End Sub

    Public Shared Function Url(ByVal page As String) As String
        Return "http://127.0.0.1:" & WebPort & "/TALTANOR_WS/" & page
    End Function

    Private Sub Start(ByVal port As Integer, ByVal program As String, ByVal arguments As String)
        ' A port that already accepts connections is taken as served, and nothing is started for
        ' it.
        If Listening(port) Then Return
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(Root, program) & """ " & arguments) With {.UseShellExecute = False}
        ' MONO_IOMAP=all lets Mono resolve paths whose case or separators differ from the files on
        ' disk.
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        started.Add(Process.Start(info))
        ' Polls every 200 ms. If the port has not opened within 60 seconds, a TimeoutException
        ' naming the program is thrown.
        Dim deadline As Date = Date.Now.AddSeconds(60)
        Do Until Listening(port)
            If Date.Now > deadline Then Throw New TimeoutException(program & " is not listening on " & port)
            Threading.Thread.Sleep(200)
        Loop
    End Sub

    ''' <summary>
    ''' A completed TCP connect counts as listening, and the connection is closed at once. A refused
    ''' connect raises SocketException, which means not listening.
    ''' </summary>
    Private Shared Function Listening(ByVal port As Integer) As Boolean
        Try
            Using client As New TcpClient("127.0.0.1", port)
                Return True
            End Using
        Catch ex As SocketException
            Return False
        End Try
    End Function

    Private Shared Function FindRoot(ByVal folder As String) As String
        Do Until File.Exists(Path.Combine(folder, "Backend.slnx"))
            ' TrimEnd drops the trailing separator of BaseDirectory, so GetDirectoryName returns
            ' the parent and not the same folder.
            folder = Path.GetDirectoryName(folder.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return folder
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each running As Process In started
            running.Kill()
        Next
    End Sub

End Class

''' <summary>
''' Each class marked Collection("StandIns") shares a single StandIns instance. It is created before
''' the first of those tests and disposed after the last.
''' </summary>
<CollectionDefinition("StandIns")> _
Public Class StandInsCollection
    Implements ICollectionFixture(Of StandIns)
End Class
