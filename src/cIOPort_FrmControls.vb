' Builds and drives a pin display on a host form for ports B, D and F, finding every control by
' its name. Port strips are named from the config name plus "_PORT_" and a letter, pin boxes add
' "_CH# " and an index, and pin labels add "_LBL". The parsing helpers and the indexed colour
' property read or rebuild these names to reach the right control. The resize handler stacks the
' port strips, spreads their pin boxes and fits lstResults below them. The mouse handlers turn a
' pin control back into a port letter and pin index, raise the matching event, then move focus to
' lstResults.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Windows.Forms



'FORMS CONTROLS STUFF
Partial Class cIOPort_FrmControls
    Implements IDisposable

    ''' <summary>
    ''' Set once Dispose(Boolean) has run, so later calls skip the cleanup branch.
    ''' </summary>
    Private disposed As Boolean = False
    ''' <summary>
    ''' Height in pixels of each port strip; the resize handler puts the n-th matching strip it
    ''' finds at top n * 100.
    ''' </summary>
    Private Const PICBOX_HEIGHT = 100
    Private Const NR_PINS_PER_PORT = 8

    ''' <summary>
    ''' The form whose Controls are searched by name; each handler, helper and property accessor
    ''' checks IsDisposed on it first and returns without work once it is disposed.
    ''' </summary>
    Private ReadOnly HostForm As System.Windows.Forms.Form
    ''' <summary>
    ''' Prefix of every port strip name, used by the indexed colour property to rebuild
    ''' "&lt;config&gt;_PORT_&lt;letter&gt;".
    ''' </summary>
    Private _ConfigName As String

    '_____________________________________________________________________
    '
    ' IDisposable destructor
    '_____________________________________________________________________
    '
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Keeps cleanup from running a second time when Dispose is called more than once.
        If Not Me.disposed Then
            If disposing Then
                ' Add code here to release the unmanaged resource.
                ' Note that this Is called under two scenarios.
                '   1 - you explicitly call Dispose After adding the rest of the cleanup code below.
                '   2 - the GC calls the Finalize method If you neglect To call Dispose.
                '   You should consider suppressing finalization in the Dispose method
                '   since all cleanup will have happened. 

                Finalize()
            End If
            ' Add code here to release the unmanaged resource.
        End If
        Me.disposed = True
    End Sub

    ''' <summary>
    ''' Runs the cleanup with disposing True, then asks the GC not to run the finalizer for this
    ''' object.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        'Do not change this code.  ' put cleanup code in Dispose(bool alsoManaged) above
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub



    '###############################################################################################################################
    '
    ' GENERAL FORM CONTROLS
    '
    '###############################################################################################################################
    '
    'events definitons
    Public Event IO_Switch_Toggle(ByVal sender As Object, ByVal PortName As String, ByVal PinIndex As Integer)
    ''' <summary>
    ''' All three events share one signature: the control that was used, the single port letter
    ''' taken from its own name, and the pin index taken from its parent's name.
    ''' </summary>
    Public Event IO_Button_Release(ByVal sender As Object, ByVal PortName As String, ByVal PinIndex As Integer)
    Public Event IO_Button_Press(ByVal sender As Object, ByVal PortName As String, ByVal PinIndex As Integer)


    ''' <summary>
    ''' Both fields are set before Load_Configuration runs, once per port letter in the order B,
    ''' D, F.
    ''' </summary>
    Public Sub New(host As System.Windows.Forms.Form, ConfigName As String)

        HostForm = host
        _ConfigName = ConfigName

        'create a form the properties
        Call Load_Configuration(ConfigName, "B")
        Call Load_Configuration(ConfigName, "D")
        Call Load_Configuration(ConfigName, "F")
        AddHandler HostForm.Resize, AddressOf frmMain_Resize
        Call frmMain_Resize(HostForm, System.EventArgs.Empty)
    End Sub
    ''' <summary>
    ''' Shows each pin label's Tooltip entry.
    ''' </summary>
    Private ReadOnly PinToolTip As New ToolTip
    '
    ' builds the strip of one port on the host form, with a pin box and a label for each enabled pin
    ' (a PIN_n section with entries); a port missing from the configuration gets no strip
    Private Sub Load_Configuration(ConfigName As String, PortName As String)
        Dim MyConfiguration As System.Configuration.Configuration = System.Configuration.ConfigurationManager.OpenExeConfiguration(System.Configuration.ConfigurationUserLevel.None)
        Dim PortGroup As System.Configuration.ConfigurationSectionGroup = MyConfiguration.SectionGroups(ConfigName).SectionGroups("PORT_" & PortName)
        If PortGroup Is Nothing Then
            Exit Sub
        End If
        Dim PortBox As New PictureBox
        PortBox.Name = ConfigName & "_PORT_" & PortName
        PortBox.Size = New System.Drawing.Size(HostForm.ClientSize.Width, PICBOX_HEIGHT)
        HostForm.Controls.Add(PortBox)
        ' the index counts enabled pins only, as cIOPort_GPPin.PinIdx does
        Dim PinIndex As Integer = 0
        For PinNr As Integer = 0 To NR_PINS_PER_PORT - 1
            Dim PinSection As System.Configuration.ConfigurationSection = PortGroup.Sections("PIN_" & PinNr.ToString())
            If PinSection Is Nothing Then Continue For
            Dim PinSettings As System.Collections.Specialized.NameValueCollection = System.Configuration.ConfigurationManager.GetSection(ConfigName & "/PORT_" & PortName & "/PIN_" & PinNr.ToString())
            If PinSettings.Count = 0 Then Continue For
            Dim PinBox As New PictureBox
            PinBox.Name = PortBox.Name & "_CH# " & PinIndex.ToString
            PinBox.BorderStyle = BorderStyle.FixedSingle
            PinBox.Size = New System.Drawing.Size(PortBox.Width \ NR_PINS_PER_PORT, PICBOX_HEIGHT)
            PinBox.Left = PinIndex * PinBox.Width
            PortBox.Controls.Add(PinBox)
            Dim PinLabel As New Label
            PinLabel.Name = PinBox.Name & "_LBL"
            PinLabel.Dock = DockStyle.Fill
            PinLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
            PinLabel.Text = PinSettings("Description")
            PinBox.Controls.Add(PinLabel)
            PinToolTip.SetToolTip(PinLabel, PinSettings("Tooltip"))
            ' the label fills its pin box, so it takes the clicks; the handlers read its Parent
            Select Case UCase(PinSettings("Operation"))
                Case "BUTTON"
                    AddHandler PinLabel.MouseDown, AddressOf PicBoxesButton_Down
                    AddHandler PinLabel.MouseUp, AddressOf PicBoxesButton_Up
                Case "SWITCH"
                    AddHandler PinLabel.Click, AddressOf PicBoxesButton_Click
            End Select
            PinIndex += 1
        Next
    End Sub
    '
    ' resizes the pin frames so that the are spread along the width of the frm1 
    ' aligns to one page of pinns below the last one
    ' adjusts the list box position and size to fit the space below the las pic box
    Public Sub frmMain_Resize(sender As Object, e As System.EventArgs)

        If HostForm.IsDisposed Then
            Exit Sub
        End If

        Dim picboxcount As UInteger
        Dim Ctrl As System.Windows.Forms.Control
        Dim CtrlCh As System.Windows.Forms.Control
        Dim frmList As System.Windows.Forms.ListBox

        Dim CurrentPortName As String
        Dim CurrentPinIndex As Integer
        'get all ports named picarx
        picboxcount = 0
        ' Ctrl is declared outside the loop, so after the loop it still holds the last control
        ' visited; the list placement below depends on this.
        For Each Ctrl In HostForm.Controls
            If TypeOf Ctrl Is PictureBox Then
                ' InStr is 1-based and returns 0 when the text is absent, so > 0 means the
                ' name contains "PORT_"; the letter after it then picks the port, and only B,
                ' D and F strips are laid out.
                If InStr(Ctrl.Name, "PORT_") > 0 Then
                    CurrentPortName = GetPortName(Ctrl)
                    Select Case CurrentPortName
                        Case "B", "D", "F"
                            'movethe pic boxes on the bottom
                            Ctrl.Location = New System.Drawing.Point(0, picboxcount * PICBOX_HEIGHT)
                            ' Strips stack top-down in enumeration order: the first at 0, the
                            ' second at 100, the third at 200, each as wide as the client
                            ' area.
                            Ctrl.Size = New System.Drawing.Size(HostForm.ClientSize.Width, PICBOX_HEIGHT)
                            'find also all pic boxes chx
                            CurrentPinIndex = 0
                            For Each CtrlCh In Ctrl.Controls
                                If TypeOf CtrlCh Is PictureBox Then
                                    If InStr(CtrlCh.Name, "_CH# ") > 0 Then
                                        'same as above for Ch pic boxes 
                                        CtrlCh.Size = New System.Drawing.Size(HostForm.ClientSize.Width / Ctrl.Controls.Count, CtrlCh.Height)
                                        ' Width is the client width divided by the count of
                                        ' all child controls of the strip, not only pin boxes.
                                        ' With 800 px and 8 children each pin is 100 wide, so
                                        ' pin 3 starts at 300. The "/" gives a Double that is
                                        ' rounded to Integer, so 803 / 8 = 100.375 becomes
                                        ' 100.
                                        CtrlCh.Left = CurrentPinIndex * CtrlCh.Width
                                        CurrentPinIndex += 1
                                    End If
                                End If
                            Next
                            '
                            picboxcount += 1
                        Case Else
                            'do nothin
                    End Select
                End If
            End If
        Next

        'formList box
        frmList = HostForm.Controls("lstResults")
        ' lstResults must exist on the host form; it always spans the full client width.
        frmList.Left = 0
        frmList.Width = HostForm.ClientSize.Width

        'if there are any pic boxes place the list below them
        'otherwisI COVER THE WHOLE AREA
        If Ctrl Is Nothing Then
            ' Ctrl is Nothing only when the host has no controls at all. Otherwise the list
            ' starts at the bottom edge of whichever control the loop visited last and fills
            ' the remaining height. For example, a last strip at top 200 with height 100 puts
            ' the list at 300.
            frmList.Top = 0
            frmList.Height = HostForm.ClientSize.Height
        Else
            frmList.Top = Ctrl.Top + Ctrl.Height
            frmList.Height = HostForm.ClientSize.Height - frmList.Top
        End If
    End Sub
    '
    ' PIC BOXES LOCATIONS
    '
    '    to we delete the port picboxes? no those should be moved from the center of the form to the top
    Private Sub PicBoxesButton_Up(sender As Object, e As System.EventArgs)

        If HostForm.IsDisposed Then
            Exit Sub
        End If

        'locate the pic box object
        Dim PinIndexCurr As Integer = GetPicBoxIndex(sender.Parent)
        ' The port letter is read from the sender's own name but the pin index from its
        ' parent's name, so the sender must sit inside a pin box and carry "PORT_" in its own
        ' name.
        Dim PortNameCurr As String = GetPortName(sender)
        Dim FormList As System.Windows.Forms.ListBox

        'trigger external events first -> so they can change the string before puttin in the lsit box
        RaiseEvent IO_Button_Release(sender, PortNameCurr, PinIndexCurr) 'an event whit the pic box pin# and port


        FormList = HostForm.Controls("lstResults")
        ' Focus goes to the results list after every pin action, so keyboard input lands there
        ' rather than on the pin control.
        FormList.Select()
    End Sub
    Private Sub PicBoxesButton_Down(sender As Object, e As System.EventArgs)

        If HostForm.IsDisposed Then
            Exit Sub
        End If

        'locate the pic box object
        Dim PinIndexCurr As Integer = GetPicBoxIndex(sender.Parent)
        ' Same lookup as the release handler; only the raised event differs.
        Dim PortNameCurr As String = GetPortName(sender)
        Dim FormList As System.Windows.Forms.ListBox

        'trigger external events first -> so they can change the string before puttin in the lsit box
        RaiseEvent IO_Button_Press(sender, PortNameCurr, PinIndexCurr) 'an event whit the pic box pin# and port


        FormList = HostForm.Controls("lstResults")
        FormList.Select()
    End Sub
    Private Sub PicBoxesButton_Click(sender As Object, e As System.EventArgs)

        If HostForm.IsDisposed Then
            Exit Sub
        End If

        'locate the pic box object
        Dim PinIndexCurr As Integer = GetPicBoxIndex(sender.Parent)
        ' Same lookup again, raising IO_Switch_Toggle for a click rather than a press or
        ' release.
        Dim PortNameCurr As String = GetPortName(sender)
        Dim FormList As System.Windows.Forms.ListBox

        'trigger external events first -> so they can change the string before puttin in the lsit box
        RaiseEvent IO_Switch_Toggle(sender, PortNameCurr, PinIndexCurr) 'an event whit the pic box pin# and port


        FormList = HostForm.Controls("lstResults")
        FormList.Select()
    End Sub


    '
    '############################################################################################################################
    ' helper functions for converting from sender object name 2 port name and pin index
    '  orm object name to portname
    Default Public Property IO_Label_Color(PortName As String, PinIndex As UInteger) As UInteger
        Get
            '  returns color name
            If HostForm.IsDisposed Then
                ' Return Nothing in a UInteger property yields 0.
                Return Nothing
            End If

            ' Rebuilds strip, pin box and label names from the arguments. The string indexer
            ' of the control collection gives Nothing for a name it does not hold, so the port
            ' letter and pin index must match existing controls or the following member access
            ' throws.
            Dim PortBox As System.Windows.Forms.PictureBox = HostForm.Controls(_ConfigName & "_PORT_" & PortName)
            Dim PinBox As System.Windows.Forms.PictureBox = PortBox.Controls(PortBox.Name & "_CH# " & PinIndex.ToString)
            Dim PinLabel As System.Windows.Forms.Label = PinBox.Controls(PinBox.Name + "_LBL")

            ' ToArgb is signed. Widening to Long and masking with &HFFFFFFFF keeps the
            ' unsigned bits, so Color.Green (FF008000) reads as 4278222848 instead of
            ' -16744448.
            Return CUInt(CLng(PinLabel.BackColor.ToArgb) And &HFFFFFFFFL)
        End Get

        Set(value As UInteger)

            If HostForm.IsDisposed Then
                Exit Property
            End If


            Dim PortBox As System.Windows.Forms.PictureBox = HostForm.Controls(_ConfigName & "_PORT_" & PortName)
            Dim PinBox As System.Windows.Forms.PictureBox = PortBox.Controls(PortBox.Name & "_CH# " & PinIndex.ToString)
            Dim PinLabel As System.Windows.Forms.Label = PinBox.Controls(PinBox.Name + "_LBL")

            ' sets color from line state
            Select Case value
                ' Only 0 and 1 change the colour; any other value leaves the label unchanged.
                ' Writing back a value read from the getter, which is an ARGB number,
                ' therefore does nothing.
                Case 0 'GND = ON
                    PinLabel.BackColor = Drawing.Color.Green
                Case 1 'UT = 3.3AVCC = OFF
                    PinLabel.BackColor = Drawing.Color.Red
            End Select

        End Set
    End Property
    '
    ' index to pin index 
    ' label name -> controll name -> pic box name -> label name
    Default Public Property IO_Label_Color(sender As Object) As UInteger
        Get
            '  returns color name
            If HostForm.IsDisposed Then
                ' As in the other overload, a disposed host makes this read 0.
                Return Nothing
            End If

            ' Resolves through the sender's parent: the label is the parent's child named
            ' parent name + "_LBL". The sender can therefore be the label itself or any
            ' sibling inside the same pin box.
            Dim PinBox As Object = sender.Parent
            Dim PinLabel As Label
            PinLabel = PinBox.Controls(PinBox.Name + "_LBL")

            Return CUInt(CLng(PinLabel.BackColor.ToArgb) And &HFFFFFFFFL)

        End Get
        Set(value As UInteger)

            If HostForm.IsDisposed Then
                Exit Property
            End If

            Dim PinBox As Object = sender.Parent
            Dim PinLabel As Label
            PinLabel = PinBox.Controls(PinBox.Name + "_LBL")

            ' sets color from line state
            Select Case value
                ' Same state-to-colour mapping as the name-based overload.
                Case 0 'GND = ON
                    PinLabel.BackColor = Drawing.Color.Green
                Case 1 'UT = 3.3AVCC = OFF
                    PinLabel.BackColor = Drawing.Color.Red
            End Select

        End Set
    End Property
    '
    '
    ' gets Pic Box index off form object name
    '
    '  get CH index
    Function GetPicBoxIndex(ByVal Sender As Object) As Integer
        ' Exit Function returns 0 here, the same value as pin 0.
        If HostForm.IsDisposed Then
            Exit Function
        End If

        Dim ObjName As String = CType(Sender, Control).Name
        ' "_CH# " is five characters, so +4 lands on its trailing space. For "CFG_PORT_B_CH#
        ' 3", loc is 15 and Mid returns " 3", which Convert.ToInt32 parses as 3 because
        ' leading whitespace is allowed. Without the marker InStr gives 0, loc becomes 4, and
        ' the parse throws FormatException.
        Dim loc As Integer = InStr(1, ObjName, "_CH# ") + 4
        'trim the string.
        Return System.Convert.ToInt32(Mid(ObjName, loc))
    End Function
    '
    '  get port name
    Function GetPortName(ByVal Sender As Object) As String
        If HostForm.IsDisposed Then
            Return ""
        End If

        Dim ObjName As String = CType(Sender, Control).Name
        ' "PORT_" is five characters, so +5 points at the letter after it and only that one
        ' character is returned: "CFG_PORT_B_CH# 3" yields "B". Without the marker loc becomes
        ' 5 and the name's fifth character is returned.
        Dim loc As Integer = InStr(1, ObjName, "PORT_") + 5
        'trim the string.
        Return Mid(ObjName, loc, 1)
    End Function


End Class
