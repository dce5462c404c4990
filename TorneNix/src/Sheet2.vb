''' <summary>
''' Binds the worksheet named Sheet2 to a managed Worksheet object and wraps seven named ranges from
''' the workbook as NamedRange fields. Initialize fetches the host and cache services, publishes the
''' instance through Globals.Sheet2 and restores cached data. It then creates the range wrappers and
''' opens nested BeginInit scopes on the sheet and on each range. InitializeDataBindings closes
''' these scopes in the reverse order, and FinishInitialization raises Startup. Because the wrappers
''' are built inside Initialize, the range fields stay Nothing until Initialize has run.
''' </summary>
<Global.Microsoft.VisualStudio.Tools.Applications.Runtime.StartupObjectAttribute(2), _
 System.Security.Permissions.PermissionSet(System.Security.Permissions.SecurityAction.Demand, Name:="FullTrust")> _
Public NotInheritable Class Sheet2

    Inherits Microsoft.Office.Tools.Excel.Worksheet
    Implements Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup

    ''' <summary>
    ''' Declared WithEvents so that handlers can attach with Handles clauses. The field is Nothing
    ''' until InitializeControls runs.
    ''' </summary>
    Friend WithEvents Sheet2_顧客ID As Microsoft.Office.Tools.Excel.NamedRange

    Friend WithEvents Sheet2_顧客名 As Microsoft.Office.Tools.Excel.NamedRange

    Friend WithEvents Sheet2_社員ID As Microsoft.Office.Tools.Excel.NamedRange

    Friend WithEvents Sheet2_社員名 As Microsoft.Office.Tools.Excel.NamedRange

    Friend WithEvents Sheet2_商品ID As Microsoft.Office.Tools.Excel.NamedRange

    Friend WithEvents Sheet2_商品名 As Microsoft.Office.Tools.Excel.NamedRange

    ''' <summary>
    ''' Wraps a range named without a sheet prefix, unlike the six Sheet2! ranges above.
    ''' </summary>
    Friend WithEvents 注文明細 As Microsoft.Office.Tools.Excel.NamedRange

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)> _
    Private RuntimeCallback As Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IRuntimeServiceProvider

    ''' <summary>
    ''' Host-item service. InitializeControls passes it to every NamedRange, so it has to be set
    ''' before that call.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)> _
    Private HostItemHost As Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider

    ''' <summary>
    ''' Cached-data service. It may be Nothing, which InitializeCachedData allows for, but the
    ''' caching helpers call it directly.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)> _
    Private DataHost As Global.Microsoft.VisualStudio.Tools.Applications.Runtime.ICachedDataProvider

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Sub New(ByVal RuntimeCallback As Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IRuntimeServiceProvider)
        ' MyBase.New has to come first, so the host-item provider is taken straight from the
        ' parameter before any field exists.
        MyBase.New(CType(RuntimeCallback.GetService(GetType(Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider)),Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider), _
                RuntimeCallback, "Sheet2", Nothing, "Sheet2")
        Me.RuntimeCallback = RuntimeCallback
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Sub Initialize() Implements Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup.Initialize
        ' Fetched again and stored here because InitializeControls needs HostItemHost, and the
        ' value used by the constructor was not kept.
        Me.HostItemHost = CType(Me.RuntimeCallback.GetService(GetType(Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider)),Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider)
        Me.DataHost = CType(Me.RuntimeCallback.GetService(GetType(Global.Microsoft.VisualStudio.Tools.Applications.Runtime.ICachedDataProvider)),Global.Microsoft.VisualStudio.Tools.Applications.Runtime.ICachedDataProvider)
        ' Publishes this instance. A second Initialize call throws, because Globals accepts only
        ' one assignment.
        Globals.Sheet2 = Me
        System.Windows.Forms.Application.EnableVisualStyles
        ' Restores cached members before the range wrappers are created.
        Me.InitializeCachedData
        ' Has to run before BeginInitialization, which calls BeginInit on each range field and
        ' would fail on Nothing.
        Me.InitializeControls
        Me.InitializeComponents
        Me.InitializeData
        ' Opens the scopes that InitializeDataBindings closes.
        Me.BeginInitialization
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Sub FinishInitialization() Implements Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup.FinishInitialization
        ' Raises Startup, which Sheet2_Startup handles.
        Me.OnStartup
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Sub InitializeDataBindings() Implements Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup.InitializeDataBindings
        ' Bindings are applied while every range is still inside its BeginInit scope.
        Me.BindToData
        Me.EndInitialization
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Overrides Sub OnShutdown()
        ' Defers entirely to the base class.
        MyBase.OnShutdown
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private Sub InitializeCachedData()
        ' No cache service means nothing to restore.
        If (Me.DataHost Is Nothing) Then
            Return
        End If
        ' Restores cached values only when the cache is ready.
        If Me.DataHost.IsCacheInitialized Then
            Me.DataHost.FillCachedData(Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private Sub InitializeData()
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private Sub BindToData()
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Private Sub StartCaching(ByVal MemberName As String)
        ' Asks DataHost to start caching the named member of this sheet.
        Me.DataHost.StartCaching(Me, MemberName)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Private Sub StopCaching(ByVal MemberName As String)
        Me.DataHost.StopCaching(Me, MemberName)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Private Function IsCached(ByVal MemberName As String) As Boolean
        ' Reports whether DataHost caches the named member.
        Return Me.DataHost.IsCached(Me, MemberName)
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private Sub BeginInitialization()
        ' The sheet's scope is opened first and each range's scope inside it. If you add a range,
        ' add it here and in EndInitialization.
        Me.BeginInit
        Me.Sheet2_顧客ID.BeginInit
        Me.Sheet2_顧客名.BeginInit
        Me.Sheet2_社員ID.BeginInit
        Me.Sheet2_社員名.BeginInit
        Me.Sheet2_商品ID.BeginInit
        Me.Sheet2_商品名.BeginInit
        Me.注文明細.BeginInit
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private Sub EndInitialization()
        ' Closes the scopes in exactly the reverse of the opening order, so the ranges finish
        ' before the sheet. For example, 注文明細 opened last and is closed first.
        Me.注文明細.EndInit
        Me.Sheet2_商品名.EndInit
        Me.Sheet2_商品ID.EndInit
        Me.Sheet2_社員名.EndInit
        Me.Sheet2_社員ID.EndInit
        Me.Sheet2_顧客名.EndInit
        Me.Sheet2_顧客ID.EndInit
        Me.EndInit
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private Sub InitializeControls()
        ' Each wrapper receives the host service, the runtime callback, the name of the range in
        ' the workbook, this sheet as container, and the same name again. The names must match
        ' ranges that exist in the workbook.
        Me.Sheet2_顧客ID = New Microsoft.Office.Tools.Excel.NamedRange(Me.HostItemHost, Me.RuntimeCallback, "Sheet2!顧客ID", Me, "Sheet2!顧客ID")
        Me.Sheet2_顧客名 = New Microsoft.Office.Tools.Excel.NamedRange(Me.HostItemHost, Me.RuntimeCallback, "Sheet2!顧客名", Me, "Sheet2!顧客名")
        Me.Sheet2_社員ID = New Microsoft.Office.Tools.Excel.NamedRange(Me.HostItemHost, Me.RuntimeCallback, "Sheet2!社員ID", Me, "Sheet2!社員ID")
        Me.Sheet2_社員名 = New Microsoft.Office.Tools.Excel.NamedRange(Me.HostItemHost, Me.RuntimeCallback, "Sheet2!社員名", Me, "Sheet2!社員名")
        Me.Sheet2_商品ID = New Microsoft.Office.Tools.Excel.NamedRange(Me.HostItemHost, Me.RuntimeCallback, "Sheet2!商品ID", Me, "Sheet2!商品ID")
        Me.Sheet2_商品名 = New Microsoft.Office.Tools.Excel.NamedRange(Me.HostItemHost, Me.RuntimeCallback, "Sheet2!商品名", Me, "Sheet2!商品名")
        ' Refers to the range by its bare name, with no sheet qualifier.
        Me.注文明細 = New Microsoft.Office.Tools.Excel.NamedRange(Me.HostItemHost, Me.RuntimeCallback, "注文明細", Me, "注文明細")
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private Sub InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private Function NeedsFill(ByVal MemberName As String) As Boolean
        ' Asks DataHost whether the named member still needs filling.
        Return Me.DataHost.NeedsFill(Me, MemberName)
    End Function

    ''' <summary>
    ''' Empty Startup handler, so startup adds no behaviour.
    ''' </summary>
    Private Sub Sheet2_Startup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Startup

    End Sub

    ''' <summary>
    ''' Empty Shutdown handler.
    ''' </summary>
    Private Sub Sheet2_Shutdown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shutdown

    End Sub

End Class
