Option Strict On
Option Explicit On

<Microsoft.VisualStudio.Tools.Applications.Runtime.StartupObjectAttribute(2), _
 System.Security.Permissions.PermissionSetAttribute(System.Security.Permissions.SecurityAction.Demand, Name:="FullTrust")> _
Partial Public NotInheritable Class Sheet2
    Inherits Microsoft.Office.Tools.Excel.Worksheet
    Implements Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup

    Friend WithEvents OrderDetailListObject As Microsoft.Office.Tools.Excel.ListObject

    Friend WithEvents Sheet2_Print_Area As Microsoft.Office.Tools.Excel.NamedRange

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Private RuntimeCallback As Microsoft.VisualStudio.Tools.Applications.Runtime.IRuntimeServiceProvider

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Private HostItemHost As Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Private DataHost As Microsoft.VisualStudio.Tools.Applications.Runtime.ICachedDataProvider

    <System.Diagnostics.DebuggerNonUserCode()> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public Sub New(ByVal RuntimeCallback As Microsoft.VisualStudio.Tools.Applications.Runtime.IRuntimeServiceProvider)
        MyBase.New(CType(RuntimeCallback.GetService(GetType(Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider)), Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider), RuntimeCallback, "Sheet2", Nothing, "Sheet2")
        Me.RuntimeCallback = RuntimeCallback
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public Sub Initialize() Implements Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup.Initialize
        Me.HostItemHost = CType(RuntimeCallback.GetService(GetType(Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider)), Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider)
        Me.DataHost = CType(RuntimeCallback.GetService(GetType(Microsoft.VisualStudio.Tools.Applications.Runtime.ICachedDataProvider)), Microsoft.VisualStudio.Tools.Applications.Runtime.ICachedDataProvider)

        Globals.Sheet2 = Me

        Windows.Forms.Application.EnableVisualStyles()
        Me.InitializeCachedData()
        Me.InitializeControls()
        Me.InitializeComponents()
        Me.InitializeData()
        Me.BeginInitialization()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public Sub FinishInitialization() Implements Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup.FinishInitialization
        Me.OnStartup()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public Sub InitializeDataBindings() Implements Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup.InitializeDataBindings
        Me.BindToData()
        Me.EndInitialization()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public Overrides Sub OnShutdown()
        MyBase.OnShutdown()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Private Sub InitializeCachedData()
        If (Me.DataHost Is Nothing) Then
            Return
        End If
        If Me.DataHost.IsCacheInitialized Then
            Me.DataHost.FillCachedData(Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Private Sub InitializeData()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Private Sub BindToData()
        Me.OrderDetailListObject.SetDataBinding(Me.OrderDetailBindingSource, "", "ProductId", "ProductName", "Quantity")
        Me.Sheet2_Print_Area.DataBindings.Add("Value2", Me.OrderBindingSource, "OrderDate", True, Me.Sheet2_Print_Area.DataBindings.DefaultDataSourceUpdateMode)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Sub StartCaching(ByVal MemberName As String)
        Me.DataHost.StartCaching(Me, MemberName)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Sub StopCaching(ByVal MemberName As String)
        Me.DataHost.StopCaching(Me, MemberName)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Function IsCached(ByVal MemberName As String) As Boolean
        Return Me.DataHost.IsCached(Me, MemberName)
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Private Sub BeginInitialization()
        Me.BeginInit()
        Me.OrderDetailListObject.BeginInit()
        Me.Sheet2_Print_Area.BeginInit()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Private Sub EndInitialization()
        Me.Sheet2_Print_Area.EndInit()
        Me.OrderDetailListObject.EndInit()
        Me.EndInit()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Private Sub InitializeControls()
        Me.OrderDetailListObject = New Microsoft.Office.Tools.Excel.ListObject(Me.HostItemHost, Me.RuntimeCallback, "Sheet2:OrderDetailListObject", Me, "OrderDetailListObject")
        Me.Sheet2_Print_Area = New Microsoft.Office.Tools.Excel.NamedRange(Me.HostItemHost, Me.RuntimeCallback, "Sheet2!Print_Area", Me, "Sheet2!Print_Area")
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Private Sub InitializeComponents()
        Me.components = New System.ComponentModel.Container
        If (Me.ShipInfo Is Nothing) Then
            Me.ShipInfo = New Global.ExcelServer.ShipInfo
        End If
        Me.OrderDetailTableAdapter = New Global.ExcelServer.ShipInfoTableAdapters.OrderDetailTableAdapter
        Me.OrderDetailBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.OrderTableAdapter = New Global.ExcelServer.ShipInfoTableAdapters.OrderTableAdapter
        Me.OrderBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.OrderDetailListObject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sheet2_Print_Area, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShipInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OrderDetailBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OrderBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'ShipInfo
        '
        Me.ShipInfo.DataSetName = "ShipInfo"
        '
        'OrderDetailTableAdapter
        '
        Me.OrderDetailTableAdapter.ClearBeforeFill = True
        '
        'OrderDetailBindingSource
        '
        Me.OrderDetailBindingSource.DataMember = "OrderDetail"
        Me.OrderDetailBindingSource.DataSource = Me.ShipInfo
        '
        'OrderTableAdapter
        '
        Me.OrderTableAdapter.ClearBeforeFill = True
        '
        'OrderBindingSource
        '
        Me.OrderBindingSource.DataMember = "Order"
        Me.OrderBindingSource.DataSource = Me.ShipInfo
        CType(Me.OrderDetailListObject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sheet2_Print_Area, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShipInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OrderDetailBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OrderBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Private Function NeedsFill(ByVal MemberName As String) As Boolean
        Return Me.DataHost.NeedsFill(Me, MemberName)
    End Function

    Friend WithEvents ShipInfo As Global.ExcelServer.ShipInfo

    Friend WithEvents OrderDetailBindingSource As System.Windows.Forms.BindingSource
    Private components As System.ComponentModel.IContainer
    Friend WithEvents OrderDetailTableAdapter As Global.ExcelServer.ShipInfoTableAdapters.OrderDetailTableAdapter

    Friend WithEvents OrderTableAdapter As Global.ExcelServer.ShipInfoTableAdapters.OrderTableAdapter

    Friend WithEvents OrderBindingSource As System.Windows.Forms.BindingSource
End Class
