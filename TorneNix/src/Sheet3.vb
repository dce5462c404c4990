' Binds the worksheet named Sheet3 to a managed Worksheet object, with no controls or ranges of
' its own. The constructor stores the runtime service provider. Initialize fetches the host and
' cache services, publishes the instance through Globals.Sheet3, restores cached data and opens a
' BeginInit scope. InitializeDataBindings closes that scope, and FinishInitialization raises
' Startup, so Initialize has to run first.
Imports Excel = Microsoft.Office.Interop.Excel

''' <summary>
''' The FullTrust demand means callers of this type need full trust.
''' </summary>
<Global.Microsoft.VisualStudio.Tools.Applications.Runtime.StartupObjectAttribute(4), _
 System.Security.Permissions.PermissionSet(System.Security.Permissions.SecurityAction.Demand, Name:="FullTrust")> _
Public NotInheritable Class Sheet3

    Inherits Microsoft.Office.Tools.Excel.Worksheet
    Implements Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)> _
    Private RuntimeCallback As Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IRuntimeServiceProvider

    ''' <summary>
    ''' Host-item service, stored by Initialize.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)> _
    Private HostItemHost As Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider

    ''' <summary>
    ''' Cached-data service. It may be Nothing, which InitializeCachedData allows for, but
    ''' StartCaching, StopCaching, IsCached and NeedsFill use it directly.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)> _
    Private DataHost As Global.Microsoft.VisualStudio.Tools.Applications.Runtime.ICachedDataProvider

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Sub New(ByVal RuntimeCallback As Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IRuntimeServiceProvider)
        ' MyBase.New has to be the first statement, so the provider is read from the parameter
        ' rather than from the field, which is assigned just after.
        MyBase.New(CType(RuntimeCallback.GetService(GetType(Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider)),Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider), _
                RuntimeCallback, "Sheet3", Nothing, "Sheet3")
        ' Kept for Initialize, which queries it again for both services.
        Me.RuntimeCallback = RuntimeCallback
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Sub Initialize() Implements Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup.Initialize
        Me.HostItemHost = CType(Me.RuntimeCallback.GetService(GetType(Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider)),Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider)
        Me.DataHost = CType(Me.RuntimeCallback.GetService(GetType(Global.Microsoft.VisualStudio.Tools.Applications.Runtime.ICachedDataProvider)),Global.Microsoft.VisualStudio.Tools.Applications.Runtime.ICachedDataProvider)
        ' Publishes this instance once. A repeated Initialize call throws NotSupportedException
        ' from Globals.
        Globals.Sheet3 = Me
        ' Enables visual styles before any control setup.
        System.Windows.Forms.Application.EnableVisualStyles
        ' Restores cached members; this does nothing without a ready cache service.
        Me.InitializeCachedData
        Me.InitializeControls
        Me.InitializeComponents
        Me.InitializeData
        ' Opens the scope that InitializeDataBindings closes with EndInit.
        Me.BeginInitialization
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Sub FinishInitialization() Implements Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup.FinishInitialization
        ' Raises Startup, which Sheet3_Startup handles.
        Me.OnStartup
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Sub InitializeDataBindings() Implements Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup.InitializeDataBindings
        ' Binds data inside the open scope, then closes it.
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
        ' Returns quietly when no cache service was provided.
        If (Me.DataHost Is Nothing) Then
            Return
        End If
        ' Fills only when the cache has been set up; otherwise members keep their defaults.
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
        ' Asks DataHost to stop caching the named member.
        Me.DataHost.StopCaching(Me, MemberName)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Private Function IsCached(ByVal MemberName As String) As Boolean
        ' Reports whether DataHost currently caches the named member.
        Return Me.DataHost.IsCached(Me, MemberName)
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private Sub BeginInitialization()
        ' Pairs with the EndInit call in EndInitialization.
        Me.BeginInit
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private Sub EndInitialization()
        Me.EndInit
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private Sub InitializeControls()
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private Sub InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private Function NeedsFill(ByVal MemberName As String) As Boolean
        ' Asks DataHost whether the named member still needs filling from the cache.
        Return Me.DataHost.NeedsFill(Me, MemberName)
    End Function

    ''' <summary>
    ''' Attached through Handles Me.Startup; it is empty, so startup adds no behaviour.
    ''' </summary>
    Private Sub Sheet3_Startup(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Startup

    End Sub

    ''' <summary>
    ''' Attached through Handles Me.Shutdown; it is empty, so shutdown runs no custom code.
    ''' </summary>
    Private Sub Sheet3_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown

    End Sub

End Class
