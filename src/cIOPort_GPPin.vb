' Represents one configured pin of a port: the constructor looks up the PORT_<PortName>/PIN_<n>
' section in the application's configuration file and, only if that section exists and has
' entries, marks the pin enabled and loads its value, direction, mode, description and tooltip.
' The pin keeps no value or direction of its own; DIR, IN_VAL and OUT_VAL each read and write one
' bit, selected by PinNr, inside the three bytes held by the parent cIOPort. Because of this,
' Parent and PinNr must be set before the configuration is loaded. Invalid entries are reported to
' the main form by marshalling a message onto its UI thread.
Option Explicit On
Option Strict On
Option Infer Off

Imports System.Configuration
Imports System.Collections.Specialized

Friend Class cIOPort_GPPin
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
                Me.USBIntfc.Dispose()
            End If
        End If
        ' The flag is set on every call, so a second Dispose skips disposing the interface again.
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
    Private _Frm As FrmMain = Nothing

    ''' <summary>
    ''' Stays False when the PIN_n section is missing or empty; cIOPort drops any pin still False
    ''' after construction.
    ''' </summary>
    Private _Enabled As Boolean = False
    ''' <summary>
    ''' Position of this pin in the parent's list of enabled pins; it differs from PinNr when
    ''' lower-numbered pins are not configured.
    ''' </summary>
    Private _PinIdx As UInt32
    ''' <summary>
    ''' Pin number 0..7 within the port; it selects the bit used in the parent's packed bytes.
    ''' </summary>
    Private _PinNr As UInt32
    Private _ConfigName As String
    Private _PortName As String
    Private _PinDesc As String
    Private _PinTooltip As String
    ''' <summary>
    ''' Full configuration section path with each '/' replaced by '_', set by the constructor.
    ''' </summary>
    Private _Name As String
    ''' <summary>
    ''' 0 for button and 1 for switch, matching MODE_BUTTON and MODE_SWITCH; a pin defaults to
    ''' button.
    ''' </summary>
    Private _OpMode As UInt32

    ''' <summary>
    ''' Owner of the packed direction, input and output bytes that this pin's bit properties read
    ''' and write.
    ''' </summary>
    Private _Parent As cIOPort = Nothing
    Const MODE_BUTTON As UInt32 = 0
    Const MODE_SWITCH As UInt32 = 1

    Private _USBIntfc As HIDIntfc = Nothing

    ''' <summary>
    ''' Signature matches FrmMain.AccessForm, so the call can be passed through Control.Invoke.
    ''' </summary>
    Private Delegate Sub MarshalToForm(ByVal action As String, ByVal textToAdd As String)

    ''' <summary>
    ''' The _PinNr and _PinIdx parameters shadow the fields of the same names, so the body assigns
    ''' them through the properties.
    ''' </summary>
    Public Sub New(ByVal usb As HIDIntfc, ByVal _PinNr As UInt32, ByVal _PinIdx As UInt32, ByVal _F As LabIntfc.FrmMain, ByVal ConfigName As String, ByVal PortName As String, ByVal Parent As cIOPort)
        Dim MyConfiguration As Configuration

        ' Opens the executable's own configuration file; the lookup below expects group ConfigName
        ' to contain a PORT_<PortName> group.
        MyConfiguration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)

        ' Portname: A, B, C, D, E --> [PORT_A], [PORT_B] etc.
        Dim MySectionGroup As ConfigurationSectionGroup = MyConfiguration.SectionGroups(ConfigName).SectionGroups("PORT_" & PortName)
        ' Portnr: 0..7 --> [PIN_0], [PIN_1] etc.
        Dim MySectionGroupSection As ConfigurationSection = MySectionGroup.Sections("PIN_" & _PinNr.ToString())
        ' A missing PIN_n section returns early, leaving the pin disabled, unconfigured and
        ' without a parent, which is how the port learns the pin is absent.
        If (MySectionGroupSection Is Nothing) Then Exit Sub

        Dim MySection As NameValueCollection
        ' Mono leaves SectionInformation.SectionName empty for these sections, so the path is built
        ' from its parts, as ConfigName/PORT_<PortName>/PIN_<n>.
        Dim SectionName As String = ConfigName & "/PORT_" & PortName & "/PIN_" & _PinNr.ToString()
        MySection = CType(ConfigurationManager.GetSection(SectionName), NameValueCollection)
        ' An empty section also leaves the pin disabled.
        If MySection.Count = 0 Then
            Exit Sub
        End If

        ' Save the section name, for future referral:
        Me._Name = Replace(SectionName, "/", "_", 1, -1, CompareMethod.Binary)

        ' Only reached with a non-empty section; the Name derived above turns a path such as
        ' X/PORT_A/PIN_0 into X_PORT_A_PIN_0.
        Me.Enabled = True

        Me._Frm = _F
        ' Parent must be set before Load_Configuration, because the OUT_VAL and DIR setters write
        ' through it.
        Me._Parent = Parent

        Me._ConfigName = ConfigName
        Me._PortName = PortName

        Me.USBIntfc = usb
        ' PinNr must also be set before loading, since it picks the bit that each setter changes.
        Me.PinNr = _PinNr

        ' Pin NR: should use MY Index, which can be different from the 0...7 or 8...15 (PortA..D or E).
        Me.PinIdx = _PinIdx
        Load_Configuration(MySection, PortName)

    End Sub

    Public Property Form() As FrmMain
        Get
            Return _Frm
        End Get
        Set(ByVal Value As FrmMain)
            _Frm = Value
        End Set
    End Property

    ''' <summary>
    ''' Matches the Value, Direction and Operation entries case-insensitively through UCase; an
    ''' unrecognised entry leaves the current bit or mode untouched and posts a message to the
    ''' form's list box.
    ''' </summary>
    Private Sub Load_Configuration(ByVal section As NameValueCollection, ByVal PortName As String)
        ' Example: Value '1' on pin 3 clears bit 3 of the parent's output byte and then ORs in 8.
        Select Case UCase(section("Value"))
            Case "0"
                OUT_VAL = 0
            Case "1"
                OUT_VAL = 1
            Case Else
                MyMarshalToForm("AddItemToListBox", "Invalid configuration value set for parameter 'Value':" & UCase(section("Value")) & vbTab & "Valid input: 0/1")
        End Select

        ' INPUT clears this pin's bit in the parent's direction byte and OUTPUT sets it.
        Select Case UCase(section("Direction"))
            Case "INPUT"
                ' Used as input
                DIR = 0
            Case "OUTPUT"
                ' Used as output
                DIR = 1
            Case Else
                MyMarshalToForm("AddItemToListBox", "Invalid configuration value set for parameter 'Direction':" & UCase(section("Direction")) & vbTab & "Valid input: INPUT/OUTPUT")
        End Select

        Select Case UCase(section("Operation"))
            Case "SWITCH"
                ' SWITCH
                Mode = cIOPort_GPPin.MODE_SWITCH
            Case "BUTTON"
                ' BUTTON
                Mode = cIOPort_GPPin.MODE_BUTTON
            Case Else
                MyMarshalToForm("AddItemToListBox", "Invalid configuration value set for parameter 'Operation':" & UCase(section("Operation")) & vbTab & "Valid input: SWITCH/BUTTON")
        End Select

        ' Taken as written; a missing key yields Nothing, which is what NameValueCollection
        ' returns for absent keys.
        Description = section("Description")
        Tooltip = section("Tooltip")

    End Sub

    Public Property Enabled() As Boolean
        Get
            Return _Enabled
        End Get
        Set(ByVal Value As Boolean)
            Me._Enabled = Value
        End Set
    End Property


    Public Property USBIntfc() As HIDIntfc
        Get
            Return _USBIntfc
        End Get
        Set(ByVal Value As HIDIntfc)
            _USBIntfc = Value
        End Set
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return Me._Name
        End Get
    End Property

    ''' <summary>
    ''' Runs FrmMain.AccessForm on the form's UI thread with the action and the text; Control.Invoke
    ''' waits until it returns.
    ''' </summary>
    Private Sub MyMarshalToForm(ByVal action As String, ByVal textToDisplay As String)
        If (_Frm Is Nothing) Then
            Exit Sub
        End If
        If (_Frm.IsDisposed) Then Exit Sub

        Dim args(1) As Object
        args(0) = action
        args(1) = textToDisplay
        Dim m As New MarshalToForm(AddressOf _Frm.AccessForm)
        _Frm.Invoke(m, args)
    End Sub

    ''' <summary>
    ''' Shows a modal message box with the exception message, the module name and the name of the
    ''' throwing method taken from TargetSite.
    ''' </summary>
    Private Sub DisplayException(ByVal moduleName As String, ByVal e As Exception)
        Dim errorMessage As String
        errorMessage = "Exception: " & e.Message & ControlChars.CrLf _
            & "Module: " & moduleName & ControlChars.CrLf _
            & "Method: " & e.TargetSite.Name

        Const caption As String = "Unexpected Exception"
        MessageBox.Show(errorMessage, caption, MessageBoxButtons.OK)
    End Sub

    ''''''''''''''''''''' USB: DEBUG
    Friend Function Print() As String
        ' Builds one debug line of tab-separated labels and values; Enabled, Mode and DIR values
        ' outside the known cases add nothing to it.
        Dim S As String = ""
        Select Case Me.Enabled
            Case False
                S &= "Enabled:" & vbTab & "False" & vbTab

            Case True
                S &= "Enabled:" & vbTab & "True" & vbTab

            Case Else
        End Select

        Select Case Me.Mode
            Case MODE_SWITCH
                S &= "Mode:" & vbTab & "Switch" & vbTab
            Case MODE_BUTTON
                S &= "Mode:" & vbTab & "Button" & vbTab
            Case Else

        End Select

        Select Case Me.DIR
            Case 0
                S &= "Direction:" & vbTab & "Input" & vbTab
            Case 1
                S &= "Direction:" & vbTab & "Output" & vbTab
            Case Else

        End Select

        S &= "Out value:" & vbTab & Me.OUT_VAL.ToString() & vbTab
        S &= "In value:" & vbTab & Me.IN_VAL.ToString() & vbTab
        S &= "Description:" & vbTab & Me.Description & vbTab
        S &= "Tooltip:" & vbTab & Me.Tooltip
        Return S
    End Function

    Public Property Description() As String
        Get
            Return Me._PinDesc
        End Get
        Set(ByVal Value As String)
            Me._PinDesc = Value
        End Set
    End Property

    Public Property Tooltip() As String
        Get
            Return Me._PinTooltip
        End Get
        Set(ByVal Value As String)
            Me._PinTooltip = Value
        End Set
    End Property

    ''' <summary>
    ''' True when Mode is MODE_BUTTON.
    ''' </summary>
    Public ReadOnly Property ModeIsButton() As Boolean
        Get
            Return (Me.Mode = MODE_BUTTON)
        End Get

    End Property

    Public ReadOnly Property ModeIsSwitch() As Boolean
        Get
            Return (Me.Mode = MODE_SWITCH)
        End Get

    End Property

    Public Property Mode() As UInt32
        Get
            Return _OpMode
        End Get
        Set(ByVal Value As UInt32)
            Me._OpMode = Value
        End Set
    End Property

    Private ReadOnly Property PortName() As String
        Get
            Return Me._PortName
        End Get
    End Property


    Public Property PinNr() As UInt32
        Get
            Return _PinNr
        End Get
        Set(ByVal Value As UInt32)
            Me._PinNr = Value
        End Set
    End Property

    Public Property PinIdx() As UInt32
        Get
            Return _PinIdx
        End Get
        Set(ByVal Value As UInt32)
            Me._PinIdx = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes go through the parent, so every pin of a port shares one input byte and
    ''' each pin changes only its own bit.
    ''' </summary>
    Private Property IN_VALS As Byte
        Get
            Return CType(Me._Parent.IO_INVALS, Byte)
        End Get
        Set(ByVal value As Byte)
            Me._Parent.IO_INVALS = value
        End Set
    End Property

    Private Property OUT_VALS As Byte
        Get
            Return CType(Me._Parent.IO_OUTVALS, Byte)
        End Get
        Set(ByVal value As Byte)
            Me._Parent.IO_OUTVALS = value
        End Set
    End Property

    Private Property DIRS As Byte
        Get
            Return CType(Me._Parent.IO_DIRS, Byte)
        End Get
        Set(ByVal value As Byte)
            Me._Parent.IO_DIRS = value
        End Set
    End Property

    ''' <summary>
    ''' Bit PinNr of the shared direction byte, where 0 is input and 1 is output. Example: DIRS =
    ''' &amp;H28 and PinNr 3 gives (40 &gt;&gt; 3) And 1 = 1.
    ''' </summary>
    Public Property DIR() As Byte
        Get
            Return CType(((DIRS >> (CType(Me.PinNr, Integer) And 7))) And 1, Byte)
        End Get
        Set(ByVal Value As Byte)
            ' Reset the bit in the DIR pins parent value:
            If Value = 0 Or Value = 1 Then
                ' Set the bit for this value...
                DIRS = CType(DIRS And Not (1 << CInt(Me.PinNr)), Byte)
                ' The preceding line cleared this pin's bit; this ORs in the new value shifted
                ' into place, so Value 1 at PinNr 3 adds 8 and leaves the other pins' bits alone.
                DIRS = CType(DIRS Or (Value << (CType(Me.PinNr, Integer) And 7)), Byte)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same bit scheme on the parent's input byte.
    ''' </summary>
    Public Property IN_VAL() As Byte
        Get
            Return CType(((IN_VALS >> (CType(Me.PinNr, Integer) And 7))) And 1, Byte)
        End Get
        Set(ByVal Value As Byte)
            ' Values other than 0 or 1 leave the byte unchanged.
            If Value = 0 Or Value = 1 Then
                IN_VALS = CType(IN_VALS And Not (1 << CInt(Me.PinNr)), Byte)
                IN_VALS = CType(IN_VALS Or (Value << (CType(Me.PinNr, Integer) And 7)), Byte)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same bit scheme on the parent's output byte; Load_Configuration sets it from the
    ''' Value entry.
    ''' </summary>
    Public Property OUT_VAL() As Byte
        Get
            Return CType(((OUT_VALS >> (CType(Me.PinNr, Integer) And 7))) And 1, Byte)
        End Get
        Set(ByVal Value As Byte)
            If Value = 0 Or Value = 1 Then
                OUT_VALS = CType(OUT_VALS And Not (1 << CInt(Me.PinNr)), Byte)
                OUT_VALS = CType(OUT_VALS Or (Value << (CType(Me.PinNr, Integer) And 7)), Byte)
            End If
        End Set
    End Property

End Class
