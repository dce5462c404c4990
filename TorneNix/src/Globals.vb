''' <summary>
''' Holds one shared reference per workbook host item, so any code can reach a sheet or the workbook
''' without passing it around. Each property can be set only once: the first assignment stores the
''' instance and any later one throws NotSupportedException. Reads return Nothing until the matching
''' assignment has happened. The sheet classes fill their slots from their own Initialize methods,
''' so read these properties only after startup has run.
''' </summary>
<System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend NotInheritable Class Globals

    ''' <summary>
    ''' Stays Nothing until Sheet1.Initialize assigns itself here.
    ''' </summary>
    Private Shared _Sheet1 As Sheet1
    Private Shared _Sheet2 As Sheet2
    Private Shared _Sheet3 As Sheet3
    Private Shared _Sheet4 As Sheet4
    Private Shared _ThisWorkbook As ThisWorkbook

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
    End Sub

    Friend Shared Property Sheet1() As Sheet1
        Get
            Return _Sheet1
        End Get
        Set(ByVal value As Sheet1)
            ' The guard tests for Nothing, not for equality, so assigning the same instance a
            ' second time still throws.
            If (_Sheet1 Is Nothing) Then
                _Sheet1 = value
            Else
                ' Stops a second Initialize call from silently replacing the published instance.
                Throw New System.NotSupportedException
            End If
        End Set
    End Property

    Friend Shared Property Sheet2() As Sheet2
        Get
            Return _Sheet2
        End Get
        Set(ByVal value As Sheet2)
            If (_Sheet2 Is Nothing) Then
                _Sheet2 = value
            Else
                Throw New System.NotSupportedException
            End If
        End Set
    End Property

    Friend Shared Property Sheet3() As Sheet3
        Get
            Return _Sheet3
        End Get
        Set(ByVal value As Sheet3)
            If (_Sheet3 Is Nothing) Then
                _Sheet3 = value
            Else
                Throw New System.NotSupportedException
            End If
        End Set
    End Property

    Friend Shared Property Sheet4() As Sheet4
        Get
            Return _Sheet4
        End Get
        Set(ByVal value As Sheet4)
            If (_Sheet4 Is Nothing) Then
                _Sheet4 = value
            Else
                Throw New System.NotSupportedException
            End If
        End Set
    End Property

    Friend Shared Property ThisWorkbook() As ThisWorkbook
        Get
            Return _ThisWorkbook
        End Get
        Set(ByVal value As ThisWorkbook)
            If (_ThisWorkbook Is Nothing) Then
                _ThisWorkbook = value
            Else
                Throw New System.NotSupportedException
            End If
        End Set
    End Property

End Class
