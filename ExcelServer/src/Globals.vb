''' <summary>
''' Keeps one assembly-wide reference to each of three sheet objects and the workbook object, shared
''' through static properties. Each setter is write-once: it stores a value only while its field is
''' still Nothing, and otherwise throws NotSupportedException, so the first assignment wins. Getters
''' return Nothing until a value is set. The attribute makes the debugger step over this code.
''' </summary>
<System.Diagnostics.DebuggerNonUserCode()> _
Friend NotInheritable Class Globals

    Private Shared _Sheet2 As Sheet2

    Private Shared _Sheet3 As Sheet3

    Private Shared _Sheet4 As Sheet4

    Private Shared _ThisWorkbook As ThisWorkbook

    Friend Shared Property Sheet2() As Sheet2
        Get
            Return _Sheet2
        End Get
        Set(ByVal value As Sheet2)
            ' Assigning Nothing leaves the field empty, so a later assignment still succeeds; the
            ' other three setters behave the same way.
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
