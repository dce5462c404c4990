Imports System.Configuration
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Xml.Linq

''' <summary>
''' What the handheld tests share: a device without local databases, the user's answers to the
''' message boxes, the forms' controls and handlers, and the web application's EntryPoint service.
''' </summary>
Public Module Device

    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>
    ''' Deletes the local databases that both clients name.
    ''' </summary>
    Public Sub Clean()
        File.Delete("\Program Files\CFxKIT\CFxKIT.sdf")
        File.Delete("\Program Files\CFxKIT\CFxKITSales.sdf")
    End Sub

    ''' <summary>
    ''' Runs the action, answering every message box it shows; returns their texts.
    ''' </summary>
    Public Function Answering(ByVal answer As DialogResult, ByVal action As Action) As List(Of String)
        Dim shown As New List(Of String)
        Dim answered As New HashSet(Of Form)
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each box As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                           Dim text As FieldInfo = box.GetType().GetField("msgbox_text", Hidden)
                                           If text IsNot Nothing AndAlso answered.Add(box) Then
                                               shown.Add(CStr(text.GetValue(box)))
                                               box.DialogResult = answer
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return shown
    End Function

    ''' <summary>
    ''' A control of the form by the name of its field (the designer sets no Name on some forms).
    ''' </summary>
    Public Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.GetType().GetProperty(name, Hidden).GetValue(form), T)
    End Function

    ''' <summary>
    ''' Calls a form's own event handler, as the event it handles would.
    ''' </summary>
    Public Sub Raise(ByVal form As Form, ByVal handler As String)
        form.GetType().GetMethod(handler, Hidden).Invoke(form, New Object() {form, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Runs the action with the clients' server (appSetting SqlCeServer) on a port where nothing
    ''' listens. Mono builds AppSettings anew from the configuration it keeps in its config system.
    ''' </summary>
    Public Sub Unreachable(ByVal action As Action)
        Dim server As String = ConfigurationManager.AppSettings("SqlCeServer")
        Dim system As Object = GetType(ConfigurationManager).GetField("configSystem", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim config As Configuration = CType(system.GetType().GetField("cfg", Hidden).GetValue(system), Configuration)
        Dim setting As KeyValueConfigurationElement = config.AppSettings.Settings("SqlCeServer")
        setting.Value = "Data Source=127.0.0.1,1;Connect Timeout=2;Initial Catalog=ASPNETKIT;User ID=sa;Password=ASPNETKIT"
        Try
            action()
        Finally
            setting.Value = server
        End Try
    End Sub

    ''' <summary>
    ''' Calls an EntryPoint.asmx operation over SOAP; gives each item of its answer as the values of
    ''' the named fields, separated by spaces.
    ''' </summary>
    Public Function EntryPoint(ByVal operation As String, ByVal body As String, ByVal item As String, ByVal ParamArray fields() As String) As String()
        Dim request As WebRequest = WebRequest.Create(StandIns.Url("EntryPoint.asmx"))
        request.Method = "POST"
        request.ContentType = "text/xml; charset=utf-8"
        request.Headers.Add("SOAPAction", """urn:fentelix:zenvorix:services/" & operation & """")
        Using writer As New StreamWriter(request.GetRequestStream())
            writer.Write("<soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" & body & "</soap:Body></soap:Envelope>")
        End Using
        Using response As WebResponse = request.GetResponse()
            Return XDocument.Load(response.GetResponseStream()).Descendants().Where(Function(e) e.Name.LocalName = item) _
                .Select(Function(e) String.Join(" ", fields.Select(Function(f) e.Elements().Single(Function(c) c.Name.LocalName = f).Value))).ToArray()
        End Using
    End Function

End Module
