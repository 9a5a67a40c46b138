' Builds one I/O port from the application's configuration file by trying pin numbers 0 to 7 and
' keeping, in GP, only the pins whose section was found and enabled. The port owns three packed
' bytes for direction, input and output values, holding one bit per pin number. The pins read and
' write these bytes through IO_DIRS, IO_INVALS and IO_OUTVALS. The indexed Pin* properties forward
' to the pin at a given position in GP. Dispose cascades to every kept pin.
Option Explicit On
Option Strict On
Option Infer Off
Imports System.Threading
Imports System.Configuration

Friend Class cIOPort
    Implements IDisposable

    ' To detect redundant calls to Dispose. Requires VS 2005 or higher.
    Private disposed As Boolean = False

    ' Override Dispose to clean up objects created. This method disposes objects contained within this object.
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        ' Check to see if Dispose has already been called.
        If Not Me.disposed Then
            ' Dispose managed resources.
            If disposing Then
                ' Dispose managed objects owned by this object.
                If Me.GP IsNot Nothing Then
                    ' Each pin's Dispose also disposes the HIDIntfc it was given, which is the
                    ' interface this port passed to every pin.
                    For Each Pin As cIOPort_GPPin In Me.GP
                        Pin.Dispose()
                    Next
                End If
            End If
        End If
        ' Set on every call, so a repeat call does not dispose the pins again.
        Me.disposed = True
    End Sub

    ' Dispose. This method is used to dispose this object, and all the object/s it contains.
    ' Multiple calls to this procedure will work.
    ' This Dispose call will call the previous Dispose procedure, which will dispose only its own Managed resources.
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code. Put cleanup code in the above Dispose(ByVal disposing As Boolean) procedure.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ' Take care: once in a while people forget to call .Dispose() - In this case, if add code for the finalizer:
    ' !!! DO NOT ADD CODE for a Finalize procedure - It seems we also do not need it !!!

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' cIOPort: Run I/O checks on single BIT changes:                   '
    ' - In case the USB receives the USBRead event, all buttons/       '
    '   switches DIR bit values are filled into array GP(i)            '
    ' - cIOPort has an object for each POrt                            '
    ' - Each POrt represents an array of upt to 8 pins.                '
    ' - Each pin can be set to 1 of the 4 formats:                     '
    '   input switch                                                   '
    '   input button                                                   '
    '   output led                                                     '
    '   output command button                                          '
    '   All values are set from the Configuration file               '
    ' - The cIoPort object keeps track of the Data input values       '
    '   which can change due to:                                       '
    '   - PC set I/O output value       --> to be implemented yet      '
    '   - User input on PICDEM I/O devices     -->  USBRead response   '
    '                                                                  '
    ' Buffers Management: A buffer array of 8 bytes is used to        '
    '                    keep track of the I/O status.               '
    ' Updates: I/O input change requires USB device polling regularly.'
    '         A thread handles this function parsing each individual '
    '         cIOPort object and then its related GPPime array list. '
    '         At the end of the read drain the _UsbReadBuffer status '
    '         is recorded.                                           '
    '         The I/O status records can now be compared with the    '
    '         previous status buffer values.                         '
    '         Only if needed values are modified.
    '                                                                '
    ' Tooltip Text: It's a long term target of this Class.          '
    '               Once implemented tooltip text needs to be filled '
    '               based on the value recorded.                     '
    '
    ' CmdButtons: have no input value and their output value resets  '
    '             to 0 after the underlying code is executed by firmware '
    '
    ' The constructor requires the USB device handle to be defined. '
    '

    ' GP Pin array
    Private GP As List(Of cIOPort_GPPin) = Nothing
    ''' <summary>
    ''' Port letter, such as A, used to find the PORT_&lt;name&gt; group.
    ''' </summary>
    Private _port_name As String = ""

    ' USB interface
    Private _Frm As FrmMain = Nothing
    Private _USBIntfc As HIDIntfc = Nothing

    ''' <summary>
    ''' One bit per pin number 0..7, 1 for output and 0 for input, written through each pin's DIR
    ''' property.
    ''' </summary>
    Private _CompactDirs As Byte = 0
    ''' <summary>
    ''' Output bit per pin number, written through each pin's OUT_VAL property and first filled from
    ''' the configured Value entries.
    ''' </summary>
    Private _Compact_Out_Vals As Byte = 0
    ''' <summary>
    ''' Input bit per pin number, accessed through each pin's IN_VAL property.
    ''' </summary>
    Private _Compact_In_Vals As Byte = 0

    Private _FrmControls As cIOPort_FrmControls = Nothing
    Private _PortIOPending As Boolean = False

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Form reference to the 2 delegate functions for the FrmMain form '
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Delegate Sub MarshalToForm(ByVal action As String, ByVal textToAdd As String)

    ''' <summary>
    ''' If ConfigName has no PORT_&lt;name&gt; group, GP stays Nothing and the port has no pins.
    ''' </summary>
    Public Sub New(ByVal _F As LabIntfc.FrmMain, ByVal _USBIntfc As HIDIntfc, ByVal _ConfigName As String, ByVal _PortName As String, ByVal _FrmCtrls As cIOPort_FrmControls)
        Dim MyConfiguration As Configuration
        _port_name = _PortName

        Me._USBIntfc = _USBIntfc

        Me.Form = _F
        MyConfiguration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)

        ' Portname: A, B, C, D, E --> [PORT_A], [PORT_B] etc.
        Dim MySectionGroup As ConfigurationSectionGroup = Nothing
        ' Example: _PortName B looks up group PORT_B inside group _ConfigName.
        MySectionGroup = MyConfiguration.SectionGroups(_ConfigName).SectionGroups("PORT_" & _PortName)

        If Not MySectionGroup Is Nothing Then
            ' Each candidate pin is built with PinIdx equal to the current count, so kept pins get
            ' 0, 1, 2 and so on without gaps; with PIN_0, PIN_2 and PIN_5 configured, GP(1) is pin
            ' 2 with PinIdx 1.
            Me.GP = New List(Of cIOPort_GPPin)

            ' Portnr: 0..7 --> [PIN_0], [PIN_1] etc.
            ' NOTE: Only enabled pins (Enabled = True in the config file) are included in the GP() list !!!!

            Dim CurrPin As UInt32 = 0
            ' Tries each pin number in ascending order, so GP stays sorted by pin number; a
            ' disabled pin leaves its constructor before loading configuration, so removing it
            ' leaves the packed bytes untouched.
            While CurrPin <= 7
                ' PinIdx is considered with regard to ENABLED pins only.
                Me.GP.Add(New cIOPort_GPPin(_USBIntfc, CurrPin, CType(Me.GP.Count, UInt32), _F, _ConfigName, _PortName, Me))

                ' If the GPPIN is not enabled, remove it from memory
                If Not Me.GP(Me.GP.Count - 1).Enabled Then
                    ' Remove the pin, if the section does not exist
                    Me.GP.RemoveAt(Me.GP.Count - 1)
                End If

                CurrPin += 1UI
            End While

        End If

        Me._FrmControls = _FrmCtrls
    End Sub

    Public ReadOnly Property USBIntfc() As HIDIntfc
        Get
            Return Me._USBIntfc
        End Get
    End Property


    Public Property Form() As FrmMain
        Get
            Return _Frm
        End Get
        Set(ByVal Value As FrmMain)
            _Frm = Value
        End Set
    End Property

    ' In TimerIOPORTS_Tick we stop the sub when a change is found in the I/O
    ' and start processing it there. PortIPPending is reset at the end of the IOPort Tick Func.
    Public Property PortIOPending() As Boolean
        Get
            Return Me._PortIOPending
        End Get
        Set(ByVal Value As Boolean)
            Me._PortIOPending = Value
        End Set
    End Property

    Public ReadOnly Property PortName() As String
        Get
            Return Me._port_name
        End Get
    End Property

    ''' <summary>
    ''' Same marshalling as the pin's version: runs FrmMain.AccessForm on the UI thread and waits
    ''' for it.
    ''' </summary>
    Private Sub MyMarshalToForm(ByVal action As String, ByVal textToDisplay As String)
        If (Me.Form.IsDisposed) Then Exit Sub

        Dim args(1) As Object
        args(0) = action
        args(1) = textToDisplay
        Dim m As New MarshalToForm(AddressOf _Frm.AccessForm)
        _Frm.Invoke(m, args)
    End Sub

    Private Sub DisplayException(ByVal moduleName As String, ByVal e As Exception)
        Dim errorMessage As String
        errorMessage = "Exception: " & e.Message & ControlChars.CrLf _
            & "Module: " & moduleName & ControlChars.CrLf _
            & "Method: " & e.TargetSite.Name

        Const caption As String = "Unexpected Exception"
        MessageBox.Show(errorMessage, caption, MessageBoxButtons.OK)
    End Sub

    Private Property PinIdx(ByVal Idx As UInt32) As UInt32
        Get

            ' Idx is a position in GP, not a pin number.
            Return Me.GP(CType(Idx, Integer)).PinIdx

        End Get
        Set(ByVal Value As UInt32)
            Me.GP(CType(Idx, Integer)).PinIdx = Value
        End Set
    End Property

    '''''''''''''''''''''''' OUTPUT VALUE '''''''''''''''''''''''''''''''''''
    Public Property PinOutVal(ByVal Idx As UInt32) As Byte
        Get

            ' Idx counts only enabled pins: with pins 0, 2 and 5 configured, PinOutVal(2) reads
            ' bit 5 of the output byte.
            Return Me.GP(CType(Idx, Integer)).OUT_VAL

        End Get
        Set(ByVal Value As Byte)
            ' The pin's setter ignores values other than 0 or 1.
            Me.GP(CType(Idx, Integer)).OUT_VAL = Value
        End Set
    End Property
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''


    '''''''''''''''''''''''' INPUT VALUE '''''''''''''''''''''''''''''''''''
    Public Property PinInVal(ByVal Idx As UInt32) As Byte
        Get
            ' Forwards to that pin's bit in the shared input byte, using the same list position as
            ' PinOutVal.
            Return Me.GP(CType(Idx, Integer)).IN_VAL
        End Get
        Set(ByVal Value As Byte)
            Me.GP(CType(Idx, Integer)).IN_VAL = Value
        End Set
    End Property
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    '''''''''''''''''''''''' DIRECTION '''''''''''''''''''''''''''''''''''
    Public Property PinDir(ByVal Idx As UInt32) As Byte
        Get
            ' Forwards to that pin's bit in the shared direction byte: 0 is input and 1 is output.
            Return Me.GP(CType(Idx, Integer)).DIR
        End Get
        Set(ByVal Value As Byte)
            Me.GP(CType(Idx, Integer)).DIR = Value
        End Set
    End Property
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''


#Region "IOVALS_CHANGE"
    ''' <summary>
    ''' Declared with the sender, the port name and a pin index, so handlers can tell which pin the
    ''' change concerns.
    ''' </summary>
    Public Event IOVALS_ChangeStart(ByVal sender As Object, ByVal PortName As String, ByVal PinIndex As Integer)
    Public Event IOVALS_ChangeEnd(ByVal sender As Object, ByVal PortName As String, ByVal PinIndex As Integer)

#End Region


    ''' <summary>
    ''' Input bits as last coloured; _Colorized stays False until the first colouring, which
    ''' colours every pin.
    ''' </summary>
    Private _Colorized_In_Vals As Byte = 0
    Private _Colorized As Boolean = False
    ''' <summary>
    ''' Colours the label of each pin whose input value changed since the last call: 0 green, 1 red.
    ''' </summary>
    Friend Sub Colorize_IO_INVALS_Change()
        If Me.GP Is Nothing Then Exit Sub
        For Each Pin As cIOPort_GPPin In Me.GP
            Dim LastVal As Byte = CType((Me._Colorized_In_Vals >> CInt(Pin.PinNr)) And 1, Byte)
            If Not Me._Colorized OrElse Pin.IN_VAL <> LastVal Then
                Me._FrmControls.IO_Label_Color(Me.PortName, Pin.PinIdx) = Pin.IN_VAL
            End If
        Next
        Me._Colorized_In_Vals = Me._Compact_In_Vals
        Me._Colorized = True
    End Sub
    ''''''''''''''''''''' USB: DEBUG
    Friend Function Print() As String
        ' Concatenates each pin's debug line followed by vbCrLf, then drops the final vbCrLf; a
        ' port without pins gives an empty string.
        Dim S As String = ""
        If Me.GP Is Nothing Then Return S
        For Each Pin As cIOPort_GPPin In Me.GP
            S &= Pin.Print & vbCrLf
        Next
        Return Left(S, Math.Max(S.Length - 2, 0))
    End Function

#Region "Compact I/O VAlue access"
    ''' <summary>
    ''' Pins read this as UInt32 and convert it to Byte; the setter keeps only a Byte, and with
    ''' Visual Basic's default integer overflow checking, CType fails for values above 255.
    ''' </summary>
    Public Property IO_DIRS() As UInt32
        Get
            Return Me._CompactDirs
        End Get
        Set(ByVal value As UInt32)
            _CompactDirs = CType(value, Byte)
        End Set
    End Property

    ''' <summary>
    ''' Packed input bits, stored in the same way as IO_DIRS.
    ''' </summary>
    Public Property IO_INVALS() As UInt32
        Get
            Return Me._Compact_In_Vals
        End Get
        Set(ByVal value As UInt32)
            _Compact_In_Vals = CType(value, Byte)
        End Set
    End Property

    ''' <summary>
    ''' Packed output bits, stored in the same way as IO_DIRS.
    ''' </summary>
    Public Property IO_OUTVALS() As UInt32
        Get
            Return Me._Compact_Out_Vals
        End Get
        Set(ByVal value As UInt32)
            _Compact_Out_Vals = CType(value, Byte)
        End Set
    End Property

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''


#End Region


End Class
