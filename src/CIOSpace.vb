' Groups three I/O ports, B, D and F, as cIOPort objects that share one HID interface and one set
' of form controls. Each port caches its output values, directions and input values. The
' properties here read or write those caches and, when UpdateReg is True, call HIDSendRecv, which
' sends all six output and direction bytes in one report and reads back one response. The port
' bytes are taken from that response at fixed offsets. Poll_IO_INVALS_Change refreshes the inputs
' and then has each port colour the changed pins, and Dispose releases the ports, the interface
' and the controls.

Partial Friend Class CIOSpace
    Implements IDisposable
    ''' <summary>
    ''' Set once the first Dispose call has finished, so any later call releases nothing again.
    ''' </summary>
    Private disposed As Boolean = False

    ''' <summary>
    ''' disposing is True only when called through the public Dispose. The ports are released before
    ''' the USB interface they were built with.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not disposed Then
            If disposing Then
                ' Dispose of any managed resources here if called from user code; 
                GP_B.Dispose()
                GP_D.Dispose()
                GP_F.Dispose()
                USBIntfc.Dispose()
                _FrmControls.Dispose()
            End If

            ' Release unmanaged resources. 
        End If
        disposed = True
    End Sub

    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Use SupressFinalize in case a subclass of this type implements a finalizer.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub


    ''' <summary>
    ''' One shared instance is passed to all three ports, so they work on the same form controls.
    ''' </summary>
    Private WithEvents _FrmControls As cIOPort_FrmControls = Nothing

    ''' <summary>
    ''' A switch click flips the pin's output value; a button press flips it and the release flips
    ''' it back. The new value is sent to the board and colours the clicked pin.
    ''' </summary>
    Private Sub FrmControls_IO_Pin_Flip(ByVal sender As Object, ByVal PortName As String, ByVal PinIndex As Integer) Handles _FrmControls.IO_Switch_Toggle, _FrmControls.IO_Button_Press, _FrmControls.IO_Button_Release
        Dim NewVal As Byte = 1 - Me(PortName, PinIndex, False)
        Me(PortName, PinIndex, True) = NewVal
        _FrmControls.IO_Label_Color(sender) = NewVal
    End Sub

    Private GP_B As cIOPort
    Private GP_D As cIOPort
    Private GP_F As cIOPort


    ''' <summary>
    ''' Order matters: _USBIntfc must exist before the ports receive it, and Form must be set before
    ''' the controls are built from it.
    ''' </summary>
    Public Sub New(ByVal _F As FrmMain, ByVal _intfc_nr As Byte, ByVal _ConfigName As String)
        _USBIntfc = New HIDIntfc(_F, _intfc_nr)
        Form = _F

        _FrmControls = New cIOPort_FrmControls(Form, _ConfigName)

        GP_B = New cIOPort(_F, _USBIntfc, _ConfigName, "B", _FrmControls)
        GP_D = New cIOPort(_F, _USBIntfc, _ConfigName, "D", _FrmControls)
        GP_F = New cIOPort(_F, _USBIntfc, _ConfigName, "F", _FrmControls)

        ' daca se trimite comanda VMB_IO_GET_INVALS la toate placile AVR, se face un Reset
        ' pentru ca placile AVR sa fie in aceasi stare initiala, trebuie trimisi doar 2 pachete 
        ' din cauza bug-ului de la generatorul de linie pe modulul USB-VMB
        Dim Resp As Byte() = Nothing
        ' Both responses are thrown away. The packets carry whatever output and direction values
        ' the three ports hold just after construction.
        HIDSendRecv(Resp)
        HIDSendRecv(Resp)
    End Sub
    Private _USBIntfc As HIDIntfc = Nothing
    Public Property USBIntfc() As HIDIntfc
        Get
            USBIntfc = _USBIntfc
        End Get
        Set(ByVal Value As HIDIntfc)
            _USBIntfc = Value
        End Set
    End Property
    Private _Frm As FrmMain = Nothing
    Public Property Form() As FrmMain
        Get
            Form = _Frm
        End Get
        Set(ByVal Value As FrmMain)
            _Frm = Value
        End Set
    End Property
    Private _PortIOPending As Boolean = False
    Public Property PortIOPending() As Boolean
        Get
            PortIOPending = _PortIOPending
        End Get
        Set(ByVal Value As Boolean)
            _PortIOPending = Value
        End Set
    End Property
    Private _port_name As String = ""
    Public ReadOnly Property PortName() As String
        Get
            PortName = _port_name
        End Get
    End Property
    Private Delegate Sub MarshalToForm(ByVal action As String, ByVal textToAdd As String)
    ''' <summary>
    ''' Form.Invoke runs Form.AccessForm on the form's UI thread and blocks until it returns.
    ''' Nothing is sent once the form is disposed.
    ''' </summary>
    Private Sub MyMarshalToForm(ByVal action As String, ByVal textToDisplay As String)
        If Form.IsDisposed Then Exit Sub
        Dim args() As Object = New Object() {action, textToDisplay}
        Dim x As New MarshalToForm(AddressOf Form.AccessForm)
        Form.Invoke(x, args)
    End Sub
    Private Sub DisplayException(ByVal moduleName As String, ByVal e As Exception)
        ' Create an error message.
        Dim message As String = "Exception: " & e.Message & ControlChars.CrLf & _
           "Module: " & moduleName & ControlChars.CrLf & _
           "Method: " & e.TargetSite.Name
        Dim caption As String = "Unexpected Exception"
        MessageBox.Show(message, caption, _
           MessageBoxButtons.OK)
    End Sub
    'intoarce pinul de iesire 
    '  PortName                     - numele portului pentru care se transmite comanda
    ' Idx                           - indexul pinului pentru care se transmite comanda
    Public Delegate Sub IOVALS_ChangeEndEventHandler(ByVal sender As Object, ByVal PortName As String, ByVal PinIndex As Integer)
    Public Delegate Sub IOVALS_ChangeStartEventHandler(ByVal sender As Object, ByVal PortName As String, ByVal PinIndex As Integer)
    Public Event IOVALS_ChangeStart As IOVALS_ChangeStartEventHandler
    Public Event IOVALS_ChangeEnd As IOVALS_ChangeEndEventHandler
    ''' <summary>
    ''' Default indexed property. On read, it first refreshes all output caches from the device when
    ''' UpdateReg is True, then returns the pin value from the named port's cache. A port name other
    ''' than B, D or F returns 0 on read and changes nothing on write.
    ''' </summary>
    Default Public Property PinVal(ByVal PortName As String, ByVal Idx As UInt32, ByVal UpdateReg As Boolean) As Byte
        Get
            ' The local value is never used; the call is made only so that it refreshes the
            ' caches.
            Dim IO_OUTVALS As UInt32 = Me.IO_OUTVALS(UpdateReg)
            Select Case PortName
                Case "B"
                    PinVal = GP_B.PinOutVal(Idx)
                Case "D"
                    PinVal = GP_D.PinOutVal(Idx)
                Case "F"
                    PinVal = GP_F.PinOutVal(Idx)
            End Select
        End Get
        Set(ByVal value As Byte)
            Select Case PortName
                Case "B"
                    GP_B.PinOutVal(Idx) = value
                Case "D"
                    GP_D.PinOutVal(Idx) = value
                Case "F"
                    GP_F.PinOutVal(Idx) = value
            End Select
            ' The packet carries every port's cached values, so this also pushes any changes on
            ' other ports that were made with UpdateReg False.
            If UpdateReg Then
                Dim Resp As Byte() = Nothing
                HIDSendRecv(Resp)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Works the same way as PinVal, but with directions, which IO_DIRS refreshes from response
    ''' bytes 3, 6 and 9.
    ''' </summary>
    Public Property PinDir(ByVal PortName As String, ByVal Idx As UInt32, ByVal UpdateReg As Boolean) As Byte
        Get
            Dim IO_DIRS As UInt32 = Me.IO_DIRS(UpdateReg)
            Select Case PortName
                Case "B"
                    PinDir = GP_B.PinDir(Idx)
                Case "D"
                    PinDir = GP_D.PinDir(Idx)
                Case "F"
                    PinDir = GP_F.PinDir(Idx)
                Case Else
            End Select
        End Get
        Set(ByVal value As Byte)
            Select Case PortName
                Case "B"
                    GP_B.PinDir(Idx) = value
                Case "D"
                    GP_D.PinDir(Idx) = value
                Case "F"
                    GP_F.PinDir(Idx) = value
            End Select
            If UpdateReg Then
                Dim Resp As Byte() = Nothing
                HIDSendRecv(Resp)
            End If
        End Set
    End Property
    ''' <summary>
    ''' One line per port, in the order B, D, F.
    ''' </summary>
    Friend Function Print() As String
        Print = _
        GP_B.Print & ControlChars.NewLine & _
        GP_D.Print & ControlChars.NewLine & _
        GP_F.Print
    End Function

    Public Property IO_OUTVALS(ByVal UpdateReg As Boolean) As UInt32
        Get
            ' se cere actualizarea valorilor de pe porturile IO
            If UpdateReg Then
                ' toate valorile portului B, D si F sunt trimise intr-un singur pachet HID pentru a 
                ' evita problema de actualizare secventiala a portilor IO si pentru consistenta datelor
                Dim Resp As Byte() = Nothing
                ' Response layout as read here: bytes 1, 4 and 7 are the inputs, 2, 5 and 8 the
                ' outputs, and 3, 6 and 9 the directions of B, D and F. If the exchange fails, the
                ' caches stay as they were and the getter returns those older values.
                If HIDSendRecv(Resp) Then
                    GP_B.IO_OUTVALS = Resp(2)
                    GP_D.IO_OUTVALS = Resp(5)
                    GP_F.IO_OUTVALS = Resp(8)
                End If
            End If

            ' se returneaza valorile porturilor IO, memorate in cache
            IO_OUTVALS = GP_B.IO_OUTVALS << 16 Or GP_D.IO_OUTVALS << 8 Or GP_F.IO_OUTVALS       ' << 0
        End Get
        ' v are forma XXBBDDFF
        Set(ByVal v As UInt32)
            ' Each port takes one byte, and bits 24 to 31 are dropped. For example, v = &H00123456
            ' gives B = &H12, D = &H34 and F = &H56.
            GP_B.IO_OUTVALS = v >> 16 And &HFF  '  << 16
            GP_D.IO_OUTVALS = v >> 8 And &HFF   '  << 8
            GP_F.IO_OUTVALS = v And &HFF        '  << 0
            If UpdateReg Then
                Dim Resp As Byte() = Nothing
                HIDSendRecv(Resp)
            End If
        End Set
    End Property
    Public Property IO_DIRS(ByVal UpdateReg As Boolean) As UInt32
        Get
            ' se cere actualizarea valorilor de pe porturile IO
            If UpdateReg Then
                ' toate valorile portului B, D si F sunt trimise intr-un singur pachet HID pentru a 
                ' evita problema de actualizare secventiala a portilor IO si pentru consistenta datelor
                Dim Resp As Byte() = Nothing
                ' Same exchange as IO_OUTVALS, but only the direction bytes are copied, so the
                ' output and input caches are not changed by this read.
                If HIDSendRecv(Resp) Then
                    GP_B.IO_DIRS = Resp(3)
                    GP_D.IO_DIRS = Resp(6)
                    GP_F.IO_DIRS = Resp(9)
                End If
            End If

            ' se returneaza valorile porturilor IO, memorate in cache
            IO_DIRS = GP_B.IO_DIRS << 16 Or GP_D.IO_DIRS << 8 Or GP_F.IO_DIRS       ' << 0
        End Get
        ' v are forma XXBBDDFF
        Set(ByVal v As UInt32)
            GP_B.IO_DIRS = v >> 16 And &HFF  '  << 16
            GP_D.IO_DIRS = v >> 8 And &HFF   '  << 8
            GP_F.IO_DIRS = v And &HFF        '  << 0
            If UpdateReg Then
                Dim Resp As Byte() = Nothing
                HIDSendRecv(Resp)
            End If
        End Set
    End Property
    ' doar valoarea registrelor port input
    Public ReadOnly Property IO_INVALS(ByVal UpdateReg As Boolean) As UInt32
        Get
            ' Inputs have no setter and come only from the device. The exchange still sends the
            ' cached outputs and directions of all ports.
            If UpdateReg Then
                Dim Resp As Byte() = Nothing
                If HIDSendRecv(Resp) Then
                    GP_B.IO_INVALS = Resp(1)
                    GP_D.IO_INVALS = Resp(4)
                    GP_F.IO_INVALS = Resp(7)
                End If
            End If
            IO_INVALS = GP_B.IO_INVALS << 16 Or GP_D.IO_INVALS << 8 Or GP_F.IO_INVALS
        End Get
    End Property
    ''' <summary>
    ''' One exchange refreshes the inputs of all three ports before any port colours its changes, so
    ''' all the colouring uses the same sample. If the form is already disposed, it returns 0
    ''' without polling.
    ''' </summary>
    Friend Function Poll_IO_INVALS_Change() As UInt32
        If Form.IsDisposed Then Exit Function
        Dim res As UInt32 = IO_INVALS(True)
        GP_B.Colorize_IO_INVALS_Change()
        GP_D.Colorize_IO_INVALS_Change()
        GP_F.Colorize_IO_INVALS_Change()
        Poll_IO_INVALS_Change = res
    End Function
    ''' <summary>
    ''' The report is six bytes, an output byte then a direction byte for B, D and F in turn. Every
    ''' call, including reads, writes the current caches back to the device.
    ''' </summary>
    Private Function HIDSendRecv(ByRef Resp As Byte()) As Boolean
        Dim OutBuff(5) As Byte
        ' Leaving before the assignment returns False and leaves Resp Nothing, so callers must
        ' check the result before indexing Resp.
        If USBIntfc Is Nothing Then Exit Function
        If USBIntfc.Busy Then Exit Function
        OutBuff(0) = GP_B.IO_OUTVALS
        OutBuff(1) = GP_B.IO_DIRS
        OutBuff(2) = GP_D.IO_OUTVALS
        OutBuff(3) = GP_D.IO_DIRS
        OutBuff(4) = GP_F.IO_OUTVALS
        OutBuff(5) = GP_F.IO_DIRS
        HIDSendRecv = USBIntfc.ExchangeInputAndOutputReports(OutBuff, Resp)
    End Function
    ''' <summary>
    ''' Returns the index of the first pin whose Name matches. If there is no match it also returns
    ''' 0, which looks the same as a match at the first position.
    ''' </summary>
    Private Function Elt(ByVal l As List(Of cIOPort_GPPin), ByVal _Name As String) As UInt32
        Dim idx As UInt32 = 0
        Dim found As Boolean = False
        Dim i As Integer
        For i = 0 To l.Count - 1
            If l(i).Name = _Name Then
                idx = CUInt(i)
                found = True
                Exit For
            End If
        Next i
        If found = True Then
            Elt = idx
            Exit Function
        End If
        Elt = 0
    End Function
End Class
