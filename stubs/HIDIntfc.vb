' STAND-IN for the USB HID I/O board and its Windows HID driver, which are not on this machine.
' It answers each exchange as the board would: it keeps the last output values and directions it
' was sent and reports them back, and computes each port's input byte from them. A pin set as
' output (direction bit 1) reads the level it drives; a pin set as input reads its external
' level. External levels default to 1 (pulled up, nothing connected); when the environment
' variable HIDINTFC_INPUTS names a text file holding three hex bytes (B D F, e.g. "FF FE FF"),
' the levels are read from it on every exchange.

Public Class HIDIntfc
    Implements IDisposable

    ''' <summary>
    ''' Output values and directions as last sent: B out, B dir, D out, D dir, F out, F dir.
    ''' </summary>
    Private ReadOnly _Sent(5) As Byte

    Public Sub New(ByVal _F As FrmMain, ByVal intfc_nr As Byte)
    End Sub

    ''' <summary>
    ''' The stand-in answers at once, so it is never busy.
    ''' </summary>
    Public ReadOnly Property Busy() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Sends OutBuff (out, dir for B, D, F) and answers Resp(1..9) = (in, out, dir) for B, D, F.
    ''' </summary>
    Public Function ExchangeInputAndOutputReports(ByVal OutBuff As Byte(), ByRef Resp As Byte()) As Boolean
        Array.Copy(OutBuff, _Sent, 6)
        Dim External As Byte() = ExternalLevels()
        Resp = New Byte(9) {}
        For Port As Integer = 0 To 2
            Dim OutVal As Byte = _Sent(2 * Port)
            Dim Dirs As Byte = _Sent(2 * Port + 1)
            Resp(1 + 3 * Port) = (OutVal And Dirs) Or (External(Port) And Not Dirs)
            Resp(2 + 3 * Port) = OutVal
            Resp(3 + 3 * Port) = Dirs
        Next
        Return True
    End Function

    ''' <summary>
    ''' External levels of ports B, D and F: all 1 unless the HIDINTFC_INPUTS file sets them.
    ''' </summary>
    Private Function ExternalLevels() As Byte()
        Dim Levels As Byte() = {&HFF, &HFF, &HFF}
        Dim FileName As String = Environment.GetEnvironmentVariable("HIDINTFC_INPUTS")
        If String.IsNullOrEmpty(FileName) OrElse Not IO.File.Exists(FileName) Then Return Levels
        Dim Fields As String() = IO.File.ReadAllText(FileName).Split(New Char() {" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
        For Port As Integer = 0 To Math.Min(Fields.Length, 3) - 1
            Levels(Port) = Convert.ToByte(Fields(Port), 16)
        Next
        Return Levels
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class
