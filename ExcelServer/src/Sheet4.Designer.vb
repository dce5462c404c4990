<Microsoft.VisualStudio.Tools.Applications.Runtime.StartupObjectAttribute(1),  _
 System.Security.Permissions.PermissionSetAttribute(System.Security.Permissions.SecurityAction.Demand, Name:="FullTrust")>  _
Partial Public NotInheritable Class Sheet4

    Inherits Microsoft.Office.Tools.Excel.Worksheet
    Implements Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private RuntimeCallback As Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IRuntimeServiceProvider

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private HostItemHost As Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private DataHost As Global.Microsoft.VisualStudio.Tools.Applications.Runtime.ICachedDataProvider

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Sub New(ByVal RuntimeCallback As Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IRuntimeServiceProvider)
        MyBase.New(CType(RuntimeCallback.GetService(GetType(Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider)),Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider), RuntimeCallback, "Sheet4", Nothing, "Sheet4")
        Me.RuntimeCallback = RuntimeCallback
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Sub Initialize() Implements Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup.Initialize
        Me.HostItemHost = CType(Me.RuntimeCallback.GetService(GetType(Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider)),Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider)
        Me.DataHost = CType(Me.RuntimeCallback.GetService(GetType(Global.Microsoft.VisualStudio.Tools.Applications.Runtime.ICachedDataProvider)),Global.Microsoft.VisualStudio.Tools.Applications.Runtime.ICachedDataProvider)
        ExcelServer.Globals.Sheet4 = Me
        Global.System.Windows.Forms.Application.EnableVisualStyles
        Me.InitializeCachedData
        Me.InitializeControls
        Me.InitializeComponents
        Me.InitializeData
        Me.BeginInitialization
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Sub FinishInitialization() Implements Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup.FinishInitialization
        Me.OnStartup
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Sub InitializeDataBindings() Implements Global.Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup.InitializeDataBindings
        Me.BindToData
        Me.EndInitialization
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Public Overrides Sub OnShutdown()
        MyBase.OnShutdown
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private Sub InitializeCachedData()
        If (Me.DataHost Is Nothing) Then
            Return
        End If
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
        Me.OrderDetailListObject.SetDataBinding(Me.OrderDetailBindingSource, "", "ProductId", "ProductName", "Quantity")
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Private Sub StartCaching(ByVal MemberName As String)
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
        Return Me.DataHost.IsCached(Me, MemberName)
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private Sub BeginInitialization()
        Me.BeginInit
        Me.OrderDetailListObject.BeginInit
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private Sub EndInitialization()
        Me.OrderDetailListObject.EndInit
        Me.EndInit
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private Sub InitializeControls()
        Me.OrderDetailListObject = New Microsoft.Office.Tools.Excel.ListObject(Me.HostItemHost, Me.RuntimeCallback, "Sheet4:OrderDetailListObject", Me, "OrderDetailListObject")
        Me.Label2 = New Microsoft.Office.Tools.Excel.Controls.Label(Me.HostItemHost, Me.RuntimeCallback, "8D306404E8F0E6843BC8B0C28078C816267458", "8D306404E8F0E6843BC8B0C28078C816267458", Me, "Label2")
        Me.OrderIDLabel = New Microsoft.Office.Tools.Excel.Controls.Label(Me.HostItemHost, Me.RuntimeCallback, "90843463993E97944469841392AD312A438329", "90843463993E97944469841392AD312A438329", Me, "OrderIDLabel")
        Me.Label4 = New Microsoft.Office.Tools.Excel.Controls.Label(Me.HostItemHost, Me.RuntimeCallback, "1BDEE390B13E90145EF18E15126BEDB0205FC1", "1BDEE390B13E90145EF18E15126BEDB0205FC1", Me, "Label4")
        Me.OrderDateLabel = New Microsoft.Office.Tools.Excel.Controls.Label(Me.HostItemHost, Me.RuntimeCallback, "10A073445183301430718752186FCFA02DB861", "10A073445183301430718752186FCFA02DB861", Me, "OrderDateLabel")
        Me.Label5 = New Microsoft.Office.Tools.Excel.Controls.Label(Me.HostItemHost, Me.RuntimeCallback, "1D27293211FAC41443918FAD1E5B3795533991", "1D27293211FAC41443918FAD1E5B3795533991", Me, "Label5")
        Me.ShipDateLabel = New Microsoft.Office.Tools.Excel.Controls.Label(Me.HostItemHost, Me.RuntimeCallback, "111D5F13113634140E71A96B1D1BBD48F4C041", "111D5F13113634140E71A96B1D1BBD48F4C041", Me, "ShipDateLabel")
        Me.Label6 = New Microsoft.Office.Tools.Excel.Controls.Label(Me.HostItemHost, Me.RuntimeCallback, "1CF7542F710EBB144CE1B4961B781FC0846471", "1CF7542F710EBB144CE1B4961B781FC0846471", Me, "Label6")
        Me.AddressLabel = New Microsoft.Office.Tools.Excel.Controls.Label(Me.HostItemHost, Me.RuntimeCallback, "13CE703EC1F066143E2197671FF84B324A6FF1", "13CE703EC1F066143E2197671FF84B324A6FF1", Me, "AddressLabel")
        Me.Label7 = New Microsoft.Office.Tools.Excel.Controls.Label(Me.HostItemHost, Me.RuntimeCallback, "10CECB9E611058145D5193EC1B56901987D3A1", "10CECB9E611058145D5193EC1B56901987D3A1", Me, "Label7")
        Me.CustomerNameLabel = New Microsoft.Office.Tools.Excel.Controls.Label(Me.HostItemHost, Me.RuntimeCallback, "284846F7C2AF3424E802BD2326C72D303ACE92", "284846F7C2AF3424E802BD2326C72D303ACE92", Me, "CustomerNameLabel")
        Me.ContactNameLabel = New Microsoft.Office.Tools.Excel.Controls.Label(Me.HostItemHost, Me.RuntimeCallback, "28AAA34D62AC9B245D128E44237680E11F3CE2", "28AAA34D62AC9B245D128E44237680E11F3CE2", Me, "ContactNameLabel")
        Me.Label9 = New Microsoft.Office.Tools.Excel.Controls.Label(Me.HostItemHost, Me.RuntimeCallback, "29E96BC762AEE82484229F81204EE159027C52", "29E96BC762AEE82484229F81204EE159027C52", Me, "Label9")
        Me.PhoneLabel = New Microsoft.Office.Tools.Excel.Controls.Label(Me.HostItemHost, Me.RuntimeCallback, "2A2BCF1C9220022416F2A95B25238EF5C9A102", "2A2BCF1C9220022416F2A95B25238EF5C9A102", Me, "PhoneLabel")
        Me.Label10 = New Microsoft.Office.Tools.Excel.Controls.Label(Me.HostItemHost, Me.RuntimeCallback, "2A580EA0122D9324C8028F2020DBB2283BAF82", "2A580EA0122D9324C8028F2020DBB2283BAF82", Me, "Label10")
        Me.FaxLabel = New Microsoft.Office.Tools.Excel.Controls.Label(Me.HostItemHost, Me.RuntimeCallback, "2A470B77E208EB249952BED6271AB40D706082", "2A470B77E208EB249952BED6271AB40D706082", Me, "FaxLabel")
        Me.Label11 = New Microsoft.Office.Tools.Excel.Controls.Label(Me.HostItemHost, Me.RuntimeCallback, "2987A43632F021247D42BECF26D72B68F60AB2", "2987A43632F021247D42BECF26D72B68F60AB2", Me, "Label11")
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private Sub InitializeComponents()
        Me.components = New System.ComponentModel.Container
        Me.OrderBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        If (Me.ShipInfo Is Nothing) Then
            Me.ShipInfo = New ExcelServer.ShipInfo
        End If
        Me.OrderDetailTableAdapter = New ExcelServer.ShipInfoTableAdapters.OrderDetailTableAdapter
        Me.OrderDetailBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.OrderTableAdapter = New ExcelServer.ShipInfoTableAdapters.OrderTableAdapter
        CType(Me.OrderBindingSource, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ShipInfo, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.OrderDetailListObject, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.OrderDetailBindingSource, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit
        '
        'Label2
        '
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "注文番号: "
        '
        'OrderIDLabel
        '
        Me.OrderIDLabel.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.OrderBindingSource, "OrderID", true))
        Me.OrderIDLabel.Name = "OrderIDLabel"
        '
        'OrderBindingSource
        '
        Me.OrderBindingSource.DataMember = "Order"
        Me.OrderBindingSource.DataSource = Me.ShipInfo
        '
        'ShipInfo
        '
        Me.ShipInfo.DataSetName = "ShipInfo"
        '
        'Label4
        '
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "注文日："
        '
        'OrderDateLabel
        '
        Me.OrderDateLabel.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.OrderBindingSource, "OrderDate", true))
        Me.OrderDateLabel.Name = "OrderDateLabel"
        '
        'Label5
        '
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "出荷日："
        '
        'ShipDateLabel
        '
        Me.ShipDateLabel.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.OrderBindingSource, "ShipDate", true))
        Me.ShipDateLabel.Name = "ShipDateLabel"
        '
        'Label6
        '
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "住所："
        '
        'AddressLabel
        '
        Me.AddressLabel.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.OrderBindingSource, "Address", true))
        Me.AddressLabel.Name = "AddressLabel"
        '
        'Label7
        '
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "お客様名： "
        '
        'CustomerNameLabel
        '
        Me.CustomerNameLabel.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.OrderBindingSource, "CustomerName", true))
        Me.CustomerNameLabel.Name = "CustomerNameLabel"
        '
        'ContactNameLabel
        '
        Me.ContactNameLabel.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.OrderBindingSource, "ContactName", true))
        Me.ContactNameLabel.Name = "ContactNameLabel"
        '
        'Label9
        '
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "TEL:"
        '
        'PhoneLabel
        '
        Me.PhoneLabel.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.OrderBindingSource, "Phone", true))
        Me.PhoneLabel.Name = "PhoneLabel"
        '
        'Label10
        '
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Fax: "
        '
        'FaxLabel
        '
        Me.FaxLabel.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.OrderBindingSource, "Fax", true))
        Me.FaxLabel.Name = "FaxLabel"
        '
        'Label11
        '
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "様"
        '
        'OrderDetailTableAdapter
        '
        Me.OrderDetailTableAdapter.ClearBeforeFill = true
        '
        'OrderDetailBindingSource
        '
        Me.OrderDetailBindingSource.DataMember = "OrderDetail"
        Me.OrderDetailBindingSource.DataSource = Me.ShipInfo
        '
        'OrderTableAdapter
        '
        Me.OrderTableAdapter.ClearBeforeFill = true
        CType(Me.OrderBindingSource, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.ShipInfo, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.OrderDetailListObject, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.OrderDetailBindingSource, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit
        Me.Label2.BindingContext = Me.BindingContext
        Me.OrderIDLabel.BindingContext = Me.BindingContext
        Me.Label4.BindingContext = Me.BindingContext
        Me.OrderDateLabel.BindingContext = Me.BindingContext
        Me.Label5.BindingContext = Me.BindingContext
        Me.ShipDateLabel.BindingContext = Me.BindingContext
        Me.Label6.BindingContext = Me.BindingContext
        Me.AddressLabel.BindingContext = Me.BindingContext
        Me.Label7.BindingContext = Me.BindingContext
        Me.CustomerNameLabel.BindingContext = Me.BindingContext
        Me.ContactNameLabel.BindingContext = Me.BindingContext
        Me.Label9.BindingContext = Me.BindingContext
        Me.PhoneLabel.BindingContext = Me.BindingContext
        Me.Label10.BindingContext = Me.BindingContext
        Me.FaxLabel.BindingContext = Me.BindingContext
        Me.Label11.BindingContext = Me.BindingContext
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>  _
    Private Function NeedsFill(ByVal MemberName As String) As Boolean
        Return Me.DataHost.NeedsFill(Me, MemberName)
    End Function

    Friend WithEvents OrderDetailListObject As Microsoft.Office.Tools.Excel.ListObject
    Friend WithEvents Label2 As Microsoft.Office.Tools.Excel.Controls.Label
    Friend WithEvents OrderIDLabel As Microsoft.Office.Tools.Excel.Controls.Label
    Friend WithEvents Label4 As Microsoft.Office.Tools.Excel.Controls.Label
    Friend WithEvents OrderDateLabel As Microsoft.Office.Tools.Excel.Controls.Label
    Friend WithEvents Label5 As Microsoft.Office.Tools.Excel.Controls.Label
    Friend WithEvents ShipDateLabel As Microsoft.Office.Tools.Excel.Controls.Label
    Friend WithEvents Label6 As Microsoft.Office.Tools.Excel.Controls.Label
    Friend WithEvents AddressLabel As Microsoft.Office.Tools.Excel.Controls.Label
    Friend WithEvents Label7 As Microsoft.Office.Tools.Excel.Controls.Label
    Friend WithEvents CustomerNameLabel As Microsoft.Office.Tools.Excel.Controls.Label
    Friend WithEvents ContactNameLabel As Microsoft.Office.Tools.Excel.Controls.Label
    Friend WithEvents Label9 As Microsoft.Office.Tools.Excel.Controls.Label
    Friend WithEvents PhoneLabel As Microsoft.Office.Tools.Excel.Controls.Label
    Friend WithEvents Label10 As Microsoft.Office.Tools.Excel.Controls.Label
    Friend WithEvents FaxLabel As Microsoft.Office.Tools.Excel.Controls.Label
    Friend WithEvents Label11 As Microsoft.Office.Tools.Excel.Controls.Label
    <Microsoft.VisualStudio.Tools.Applications.Runtime.CachedAttribute()>  _
    Public WithEvents ShipInfo As Global.ExcelServer.ShipInfo
    Friend WithEvents OrderDetailBindingSource As System.Windows.Forms.BindingSource
    Private components As System.ComponentModel.IContainer
    Friend WithEvents OrderTableAdapter As ExcelServer.ShipInfoTableAdapters.OrderTableAdapter
    Friend WithEvents OrderBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents OrderDetailTableAdapter As ExcelServer.ShipInfoTableAdapters.OrderDetailTableAdapter
End Class
