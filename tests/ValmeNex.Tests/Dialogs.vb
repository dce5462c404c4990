Imports System.Reflection

' The forms are driven from one test thread at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the modal windows that a form opens while a test drives it: every modal form is kept
''' in Seen and closed, through its OK button where it has one (message boxes, the print dialog).
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Seen As New List(Of Form)
    Private WithEvents timer As New Timer With {.Interval = 300, .Enabled = True}

    ''' <summary>The text of the index-th message box (Mono's MessageBox form keeps it in msgbox_text).</summary>
    Public Function Message(ByVal index As Integer) As String
        Return CStr(Seen(index).GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Seen(index)))
    End Function

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        For Each dialog As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f.Visible).ToList()
            Seen.Add(dialog)
            Dim ok As Button = dialog.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "OK")
            If ok Is Nothing Then dialog.Close() Else ok.PerformClick()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub

End Class

Friend Module Forms

    Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' Runs the action with the EntryPoint service (appSetting WebServiceUrl, which each proxy reads
    ''' when it is made) on a port where nothing listens.
    ''' </summary>
    Sub Unreachable(ByVal action As Action)
        Dim settings As Specialized.NameValueCollection = Configuration.ConfigurationSettings.AppSettings
        Dim url As String = settings("WebServiceUrl")
        settings("WebServiceUrl") = "http://127.0.0.1:1/TALTANOR_WS/EntryPoint.asmx"
        Try
            action()
        Finally
            settings("WebServiceUrl") = url
        End Try
    End Sub

    ''' <summary>The PrintDocument that a form prints from.</summary>
    Function PrintDocumentOf(ByVal form As Form) As Drawing.Printing.PrintDocument
        Return CType(form.GetType().GetProperty("PrintDocument1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), Drawing.Printing.PrintDocument)
    End Function

End Module
