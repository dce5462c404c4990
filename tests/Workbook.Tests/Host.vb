Imports System.Data.SqlClient

''' <summary>
''' A workbook as a user opens it: a copy of the part's workbook file (and the Word templates beside
''' it) in a new temp folder, opened by the Excel host stand-in with the part's built customization,
''' with isolated storage of its own (cache files of one run do not reach another).
''' </summary>
Friend Class Host
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "workbook-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly customization As String
    Private ReadOnly workbook As String

    Public Sub New(ByVal bin As String, ByVal name As String)
        customization = Path.Combine(StandIns.Root, bin, name & ".dll")
        Directory.CreateDirectory(Folder)
        For Each source As String In Directory.GetFiles(Path.Combine(StandIns.Root, bin))
            If source.EndsWith(".doc") OrElse Path.GetFileName(source) = name & ".xml" Then File.Copy(source, Path.Combine(Folder, Path.GetFileName(source)))
        Next
        workbook = Path.Combine(Folder, name & ".xml")
    End Sub

    ''' <summary>Plays the script's steps and returns what the host printed.</summary>
    Public Function Play(ByVal ParamArray steps() As String) As String
        Dim script As String = Path.Combine(Folder, "script.txt")
        File.WriteAllLines(script, steps)
        Dim info As New ProcessStartInfo("mono", String.Format("""{0}"" ""{1}"" ""{2}"" ""{3}""", Path.Combine(StandIns.Root, "stubs/ExcelHost/bin/Debug/net48/ExcelHost.exe"), customization, workbook, script)) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        info.EnvironmentVariables("XDG_CONFIG_HOME") = Folder
        Using running As Process = Process.Start(info)
            Dim output As Threading.Tasks.Task(Of String) = running.StandardOutput.ReadToEndAsync()
            If Not running.WaitForExit(180000) Then
                running.Kill()
                Throw New TimeoutException("The host did not finish: " & output.Result)
            End If
            Return output.Result
        End Using
    End Function

    ''' <summary>The sheet the host printed after the step.</summary>
    Public Shared Function After(ByVal output As String, ByVal [step] As String) As String
        Dim start As Integer = output.IndexOf("> " & [step] & vbLf)
        Assert.True(start >= 0, "no step " & [step] & " in " & output)
        Dim [next] As Integer = output.IndexOf(vbLf & "> ", start + 2)
        Return If([next] < 0, output.Substring(start), output.Substring(start, [next] + 1 - start))
    End Function

    Public Shared Function Query(ByVal sql As String, ByVal id As Object) As DataTable
        Using connection As New SqlConnection("Data Source=127.0.0.1,1433;Initial Catalog=ASPNETKIT;User ID=sa;Password=ASPNETKIT"), adapter As New SqlDataAdapter(sql, connection)
            adapter.SelectCommand.Parameters.AddWithValue("@id", id)
            Dim table As New DataTable
            adapter.Fill(table)
            Return table
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Folder, True)
    End Sub

End Class
