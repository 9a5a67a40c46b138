' Holds one keyboard entry: a Windows Forms key, a key number, base and upper-case text, and the
' make and break byte sequences for PS/2 scan code sets 1 and 2. All values are fixed through the
' full constructor and exposed only through read-only properties. Print builds one tab-separated
' line from them, turning each byte sequence into hex text through PrintHexArray.
Public Class cConvertKeySet1ToKeySet2
    Private _VKey As System.Windows.Forms.Keys
    Private _IBM_KeyNr As Byte
    Private _KeySet1MakeCode As Byte()
    Private _KeySet1BreakCode As Byte()
    Private _KeySet2MakeCode As Byte()
    Private _KeySet2BreakCode As Byte()
    Private _BaseCase As String = ""
    Private _UpperCase As String = ""
    ''' <summary>
    ''' Leaves all four code arrays Nothing, and PrintHexArray reads ba.Length, so Print works only
    ''' on entries built with the other constructor.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' The parameters come in the order set 1 make, set 2 make, set 1 break, set 2 break, not the
    ''' order the fields are declared in. The arrays are stored as references, so later changes made
    ''' by the caller to those arrays show through the properties.
    ''' </summary>
    Public Sub New(ByVal VKey As System.Windows.Forms.Keys, _
                      ByVal IBM_KeyNr As Byte, _
                      ByVal KeySet1MakeCode() As Byte, _
                      ByVal KeySet2MakeCode() As Byte, _
                      ByVal KeySet1BreakCode() As Byte, _
                      ByVal KeySet2BreakCode() As Byte, _
                      ByVal BaseCase As String, _
                      ByVal UpperCase As String)
        _VKey = VKey
        _IBM_KeyNr = IBM_KeyNr
        _BaseCase = BaseCase
        _UpperCase = UpperCase
        _KeySet1MakeCode = KeySet1MakeCode
        _KeySet1BreakCode = KeySet1BreakCode
        _KeySet2MakeCode = KeySet2MakeCode
        _KeySet2BreakCode = KeySet2BreakCode
    End Sub
    Public ReadOnly Property VKey() As System.Windows.Forms.Keys
        Get
            VKey = _VKey
        End Get
    End Property
    Public ReadOnly Property BaseCase() As String
        Get
            BaseCase = _BaseCase
        End Get
    End Property
    Public ReadOnly Property UpperCase() As String
        Get
            UpperCase = _UpperCase
        End Get
    End Property
    Public ReadOnly Property KeySet1MakeCode() As Byte()
        Get
            KeySet1MakeCode = _KeySet1MakeCode
        End Get
    End Property
    Public ReadOnly Property KeySet1BreakCode() As Byte()
        Get
            KeySet1BreakCode = _KeySet1BreakCode
        End Get
    End Property
    Public ReadOnly Property KeySet2MakeCode() As Byte()
        Get
            KeySet2MakeCode = _KeySet2MakeCode
        End Get
    End Property
    Public ReadOnly Property KeySet2BreakCode() As Byte()
        Get
            KeySet2BreakCode = _KeySet2BreakCode
        End Get
    End Property
    ''' <summary>
    ''' Fields are written in a fixed order (key, base, upper, set 1 make, set 1 break, set 2 make,
    ''' set 2 break), separated by tabs, with no tab after the last one.
    ''' </summary>
    Public ReadOnly Property Print() As String
        Get
            Dim s As String
            s = "Vkey: " & VKey.ToString & vbTab
            s = s & "Base: " & BaseCase & vbTab
            s = s & "Upper: " & UpperCase & vbTab
            s = s & "PS/2 SET 1 make: " & PrintHexArray(KeySet1MakeCode) & vbTab
            s = s & "PS/2 SET 1 break: " & PrintHexArray(KeySet1BreakCode) & vbTab
            s = s & "PS/2 SET 2 make: " & PrintHexArray(KeySet2MakeCode) & vbTab
            s = s & "PS/2 SET 2 break: " & PrintHexArray(KeySet2BreakCode)
            Print = s
        End Get
    End Property
    ''' <summary>
    ''' Writes each byte as two lowercase hex digits followed by a space, so {&amp;HE0, &amp;H12}
    ''' gives "e0 12 " with a trailing space. The capacity of ba.Length * 2 is only a starting size;
    ''' the builder grows as needed at three characters per byte.
    ''' </summary>
    Private Function PrintHexArray(ByVal ba As Byte()) As String
        Dim hex As New System.Text.StringBuilder(ba.Length * 2)
        For Each b As Byte In ba
            hex.AppendFormat("{0:x2} ", b)
        Next b
        PrintHexArray = hex.ToString
    End Function
End Class
