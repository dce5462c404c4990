''' <summary>
''' Binds the worksheet named Sheet1 to a managed Worksheet object and runs its startup through the
''' IStartup members. The constructor only stores the runtime service provider. Initialize then
''' fetches the host and cache services, publishes the instance through Globals.Sheet1, restores
''' cached data and opens a BeginInit scope. InitializeDataBindings closes that scope with EndInit,
''' and FinishInitialization raises Startup through OnStartup, so Initialize has to run before
''' either of them. This sheet declares no controls, components or bindings, so those steps have
''' empty bodies.
''' </summary>
<Global.Microsoft.VisualStudio.Tools.Applications.Runtime.StartupObjectAttribute(3), _
 System.Security.Permissions.PermissionSet(System.Security.Permissions.SecurityAction.Demand, Name:="FullTrust")> _
Public NotInheritable Class Sheet1
    Inherits Microsoft.Office.Tools.Excel.Worksheet
    Implements Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup

    ''' <summary>
    ''' Service provider handed in through the constructor; Initialize queries it for the host-item
    ''' and cached-data services.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)> _
    Private RuntimeCallback As Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IRuntimeServiceProvider

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)> _
    Private HostItemHost As Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider

    ''' <summary>
    ''' Cached-data service. It may be Nothing, which InitializeCachedData allows for, but the
    ''' caching helpers below use it directly and so need it set.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)> _
    Private DataHost As Global.Microsoft.VisualStudio.Tools.Applications.Runtime.ICachedDataProvider

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Sub New(ByVal RuntimeCallback As Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IRuntimeServiceProvider)
        ' In Visual Basic, MyBase.New has to be the first statement, so the host-item provider is
        ' fetched straight from the parameter before any field is assigned.
        MyBase.New(CType(RuntimeCallback.GetService(GetType(Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider)),Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider), _
                RuntimeCallback, "Sheet1", Nothing, "Sheet1")
        ' Kept so that Initialize can query the same provider later.
        Me.RuntimeCallback = RuntimeCallback
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Sub Initialize() Implements Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup.Initialize
        ' Fetched again and stored this time, because the value given to MyBase.New was not kept
        ' in a field here.
        Me.HostItemHost = CType(Me.RuntimeCallback.GetService(GetType(Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider)),Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider)
        Me.DataHost = CType(Me.RuntimeCallback.GetService(GetType(Global.Microsoft.VisualStudio.Tools.Applications.Runtime.ICachedDataProvider)),Global.Microsoft.VisualStudio.Tools.Applications.Runtime.ICachedDataProvider)
        ' Publishes this instance. Globals rejects a second assignment, so calling Initialize
        ' twice throws NotSupportedException.
        Globals.Sheet1 = Me
        ' Enables visual styles before any control setup runs.
        System.Windows.Forms.Application.EnableVisualStyles
        ' Restores cached members first. This does nothing when there is no cache service or the
        ' cache is not initialized.
        Me.InitializeCachedData
        Me.InitializeControls
        Me.InitializeComponents
        Me.InitializeData
        ' Opens the initialization scope that InitializeDataBindings later closes; the two calls
        ' must stay paired.
        Me.BeginInitialization
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Sub FinishInitialization() Implements Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup.FinishInitialization
        ' Raises Startup, which Sheet1_Startup handles.
        Me.OnStartup
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Sub InitializeDataBindings() Implements Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup.InitializeDataBindings
        ' Bindings are applied while the scope opened in Initialize is still open, and only then
        ' is it closed.
        Me.BindToData
        Me.EndInitialization
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Overrides Sub OnShutdown()
        ' Adds no cleanup of its own and defers entirely to the base class.
        MyBase.OnShutdown
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private Sub InitializeCachedData()
        ' With no cache service there is nothing to restore, so the method returns quietly.
        If (Me.DataHost Is Nothing) Then
            Return
        End If
        ' Fills only when the cache has been set up; otherwise members keep their default values.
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
        ' Reports whether DataHost currently caches the named member of this sheet.
        Return Me.DataHost.IsCached(Me, MemberName)
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private Sub BeginInitialization()
        ' Sheet-level BeginInit; EndInitialization makes the matching EndInit call.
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
    ''' Empty handler for the Startup event raised during FinishInitialization, so startup adds no
    ''' behaviour.
    ''' </summary>
    Private Sub Sheet1_Startup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Startup

    End Sub

    ''' <summary>
    ''' Empty handler for Shutdown, so closing runs no custom code.
    ''' </summary>
    Private Sub Sheet1_Shutdown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shutdown

    End Sub

End Class
