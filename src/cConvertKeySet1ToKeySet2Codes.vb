' Looks up a Windows Forms key code in a fixed table built by the constructor and returns the byte
' sequence stored for that key, either the make sequence or the break sequence. Each lookup also
' remembers the matched entry, so BaseCase and UpperCase describe the most recent lookup and must
' be read only after one has succeeded. Every lookup reports its outcome to the owning form
' through a delegate invoked on the form's thread. A key with no entry yields an empty array and
' clears the remembered entry, and with no form attached the lookups still work but nothing is
' reported.
#Region " cConvertKeySet1ToKeySet2Codes "

''' <summary>
''' Shared state is the table, fixed once the constructor finishes, and the last matched entry,
''' which both lookups overwrite, so calls from more than one thread would race on BaseCase and
''' UpperCase.
''' </summary>
Class cConvertKeySet1ToKeySet2Codes

    ''' <summary>
    ''' Its signature must match the form's AccessForm method, because MyMarshalToForm builds this
    ''' delegate from that method and passes exactly two strings.
    ''' </summary>
    Private Delegate Sub MarshalToForm(ByVal action As String, ByVal textToAdd As String)
    ''' <summary>
    ''' Holds the entry found by the latest make or break lookup, and Nothing after a failed one;
    ''' BaseCase and UpperCase read through it.
    ''' </summary>
    Private _KeySet1Key As cConvertKeySet1ToKeySet2
    ''' <summary>
    ''' Being ReadOnly, it can be assigned only in the constructor, so the table's size and order
    ''' stay fixed for the object's lifetime.
    ''' </summary>
    ReadOnly KeySet2ScanCodes As cConvertKeySet1ToKeySet2()
    ''' <summary>
    ''' Left as Nothing, MyMarshalToForm returns at once, which turns off all reporting.
    ''' </summary>
    Friend _Frm As FrmMain

    ''' <summary>
    ''' Setting this to Nothing at any time stops reporting for later lookups without affecting the
    ''' returned bytes.
    ''' </summary>
    Public Property Form() As FrmMain
        Get
            Return _Frm
        End Get
        Set(ByVal FRM As FrmMain)
            _Frm = FRM
        End Set
    End Property

    ''' <summary>
    ''' Has no value of its own: it reads the remembered entry, so it throws NullReferenceException
    ''' before any lookup and after one that found nothing.
    ''' </summary>
    ReadOnly Property BaseCase() As String
        Get
            Return _KeySet1Key.BaseCase
        End Get
    End Property

    ''' <summary>
    ''' Like BaseCase, it is only valid after a successful lookup, because it dereferences the
    ''' remembered entry.
    ''' </summary>
    ReadOnly Property UpperCase() As String
        Get
            Return _KeySet1Key.UpperCase
        End Get
    End Property

#Region "MyMarshalToForm"
    ''' <summary>
    ''' Sends an action name and its text to the form's AccessForm; the shown callers use only
    ''' "AddItemToListBox" and "ScrollToBottomOfListBox".
    ''' </summary>
    Private Sub MyMarshalToForm(ByVal action As String, ByVal textToDisplay As String)
        ' Without a form there is nowhere to report to, so the lookup goes on silently.
        If _Frm Is Nothing Then Exit Sub
        ' An upper bound of 1 gives two slots, one for each parameter of the delegate, in the same
        ' order.
        Dim args As Object() = New Object(1) {}
        args(0) = action
        args(1) = textToDisplay
        Dim d As New MarshalToForm(AddressOf _Frm.AccessForm)
        ' Control.Invoke runs the delegate on the thread that owns the form and waits for it to
        ' finish, so each lookup blocks until its list-box line has been handled.
        _Frm.Invoke(d, args)
    End Sub
#End Region

    ''' <summary>
    ''' Being the Default property, it can be read as converter(e), which returns the make sequence;
    ''' each read also overwrites the remembered entry and adds a line to the form.
    ''' </summary>
    Default ReadOnly Property KeySet2MakeCode(ByVal e As System.Windows.Forms.KeyEventArgs) As Byte()
        Get
            ' The loop reuses this variable as its control variable, so after Exit For it still
            ' refers to the matched entry.
            Dim key As cConvertKeySet1ToKeySet2 = Nothing
            Dim keyFound As Boolean = False
            ' A linear scan that stops at the first entry whose VKey equals the pressed key;
            ' because the table holds Keys.ShiftKey, Keys.Menu, Keys.Return and Keys.OemBackslash
            ' twice each, only the earlier row of each pair can ever be returned here.
            For Each key In KeySet2ScanCodes
                If key.VKey = e.KeyCode Then
                    keyFound = True
                    Exit For
                End If
            Next key
            ' The flag rather than the variable decides the outcome, because when nothing matches
            ' the loop variable is left pointing at the table's last entry.
            If keyFound Then
                ' Recording the match here is what gives BaseCase and UpperCase their values.
                _KeySet1Key = key
                KeySet2MakeCode = key.KeySet2MakeCode
                ' Only a found key is followed by a scroll request; the not-found line below is
                ' added without one.
                MyMarshalToForm("AddItemToListBox", "Vkey: " & e.KeyCode.ToString & vbTab & " found as PS/2 key:" & key.Print)
                MyMarshalToForm("ScrollToBottomOfListBox", "")
            Else
                MyMarshalToForm("AddItemToListBox", "Vkey: " & e.KeyCode.ToString & vbTab & "NOT found as PS/2 key!")
                ' Clearing the remembered entry makes a failed lookup visible to BaseCase and
                ' UpperCase as an exception rather than as stale characters from an earlier key.
                _KeySet1Key = Nothing
                ' An empty array rather than Nothing lets a caller test Length = 0 and loop over
                ' the result without a null check.
                KeySet2MakeCode = New Byte() {}
            End If
        End Get
    End Property

    '=========================================================================================================================================

    ReadOnly Property KeySet2BreakCode(ByVal e As System.Windows.Forms.KeyEventArgs) As Byte()
        Get
            ' Identical in search, reporting and side effects to the make lookup, including
            ' first-match-wins on duplicate keys, but it returns the entry's break sequence
            ' instead.
            Dim key As cConvertKeySet1ToKeySet2 = Nothing
            Dim keyFound As Boolean = False
            For Each key In KeySet2ScanCodes
                If key.VKey = e.KeyCode Then
                    keyFound = True
                    Exit For
                End If
            Next key
            ' As in the make lookup, the flag decides the outcome because on a miss the loop
            ' variable still holds the last row.
            If keyFound Then
                _KeySet1Key = key
                KeySet2BreakCode = key.KeySet2BreakCode
                MyMarshalToForm("AddItemToListBox", "Vkey: " & e.KeyCode.ToString & vbTab & " found as PS/2 key:" & key.Print)
                MyMarshalToForm("ScrollToBottomOfListBox", "")
            Else
                MyMarshalToForm("AddItemToListBox", "Vkey: " & e.KeyCode.ToString & vbTab & "NOT found as PS/2 key!")
                ' A failed break lookup also clears the entry remembered by an earlier successful
                ' make lookup for a different key.
                _KeySet1Key = Nothing
                KeySet2BreakCode = New Byte() {}
            End If
        End Get
    End Property

    '============================================================================================
    Sub New(ByVal _F As FrmMain)

        ' Each row passes a Keys value, an integer, four byte arrays and two strings to the
        ' entry's constructor, and the lookups compare only VKey. Row order matters wherever a
        ' Keys value repeats, because the scan returns the first match: a pressed Keys.ShiftKey
        ' always resolves to the row built with the strings "Left Shift", and Keys.Return to the
        ' row built with "Enter" rather than the one built with "Keypad Enter". Byte arrays differ
        ' in length from row to row, from one byte up to six, so callers must send every byte of
        ' the returned array.
        KeySet2ScanCodes = New cConvertKeySet1ToKeySet2() {New cConvertKeySet1ToKeySet2(Keys.Oemtilde, 01, {&H29}, {&H0E}, {&HA9}, {&HF0, &HE}, "`", "~"), _
                                          New cConvertKeySet1ToKeySet2(Keys.D1, 02, {&H2}, {&H16}, {&H82}, {&HF0, &H16}, "1", "!"), _
                                          New cConvertKeySet1ToKeySet2(Keys.D2, 03, {&H3}, {&H1E}, {&H83}, {&HF0, &H1E}, "2", "@"), _
                                          New cConvertKeySet1ToKeySet2(Keys.D3, 04, {&H4}, {&H26}, {&H84}, {&HF0, &H26}, "3", "#"), _
                                          New cConvertKeySet1ToKeySet2(Keys.D4, 05, {&H5}, {&H25}, {&H85}, {&HF0, &H25}, "4", "$"), _
                                          New cConvertKeySet1ToKeySet2(Keys.D5, 06, {&H6}, {&H2E}, {&H86}, {&HF0, &H2E}, "5", "%"), _
                                          New cConvertKeySet1ToKeySet2(Keys.D6, 07, {&H7}, {&H36}, {&H87}, {&HF0, &H36}, "6", "^"), _
                                          New cConvertKeySet1ToKeySet2(Keys.D7, 08, {&H8}, {&H3D}, {&H88}, {&HF0, &H3D}, "7", "&"), _
                                          New cConvertKeySet1ToKeySet2(Keys.D8, 09, {&H9}, {&H3E}, {&H89}, {&HF0, &H3E}, "8", "*"), _
                                          New cConvertKeySet1ToKeySet2(Keys.D9, 10, {&HA}, {&H46}, {&H8A}, {&HF0, &H46}, "9", "("), _
                                          New cConvertKeySet1ToKeySet2(Keys.D0, 11, {&HB}, {&H45}, {&H8B}, {&HF0, &H45}, "0", ")"), _
                                          New cConvertKeySet1ToKeySet2(Keys.OemMinus, 12, {&HC}, {&H4E}, {&H8C}, {&HF0, &H4E}, "-", "_"), _
                                          New cConvertKeySet1ToKeySet2(Keys.Oemplus, 13, {&HD}, {&H55}, {&H8D}, {&HF0, &H55}, "=", "+"), _
                                          New cConvertKeySet1ToKeySet2(Keys.Back, 15, {&HE}, {&H66}, {&H8E}, {&HF0, &H66}, "Backspace", ""), _
                                             New cConvertKeySet1ToKeySet2(Keys.Tab, 16, {&HF}, {&HD}, {&H8F}, {&HF0, &HD}, "Tab", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Q, 17, {&H10}, {&H15}, {&H90}, {&HF0, &H15}, "q", "Q"), _
                                          New cConvertKeySet1ToKeySet2(Keys.W, 18, {&H11}, {&H1D}, {&H91}, {&HF0, &H1D}, "w", "W"), _
                                          New cConvertKeySet1ToKeySet2(Keys.E, 19, {&H12}, {&H24}, {&H92}, {&HF0, &H24}, "e", "E"), _
                                          New cConvertKeySet1ToKeySet2(Keys.R, 20, {&H13}, {&H2D}, {&H93}, {&HF0, &H2D}, "r", "R"), _
                                          New cConvertKeySet1ToKeySet2(Keys.T, 21, {&H14}, {&H2C}, {&H94}, {&HF0, &H2C}, "t", "T"), _
                                          New cConvertKeySet1ToKeySet2(Keys.Y, 22, {&H15}, {&H35}, {&H95}, {&HF0, &H35}, "y", "Y"), _
                                          New cConvertKeySet1ToKeySet2(Keys.U, 23, {&H16}, {&H3C}, {&H96}, {&HF0, &H3C}, "u", "U"), _
                                          New cConvertKeySet1ToKeySet2(Keys.I, 24, {&H17}, {&H43}, {&H97}, {&HF0, &H43}, "i", "I"), _
                                          New cConvertKeySet1ToKeySet2(Keys.O, 25, {&H18}, {&H44}, {&H98}, {&HF0, &H44}, "o", "O"), _
                                          New cConvertKeySet1ToKeySet2(Keys.P, 26, {&H19}, {&H4D}, {&H99}, {&HF0, &H4D}, "p", "P"), _
                                          New cConvertKeySet1ToKeySet2(Keys.OemOpenBrackets, 27, {&H1A}, {&H54}, {&H9A}, {&HF0, &H54}, "[", "{"), _
                                          New cConvertKeySet1ToKeySet2(Keys.OemCloseBrackets, 28, {&H1B}, {&H5B}, {&H9B}, {&HF0, &H5B}, "]", "}"), _
                                          New cConvertKeySet1ToKeySet2(Keys.Capital, 30, {&H3A}, {&H58}, {&HBA}, {&HF0, &H58}, "Caps Lock", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.A, 31, {&H1E}, {&H1C}, {&H9E}, {&HF0, &H1C}, "a", "A"), _
                                          New cConvertKeySet1ToKeySet2(Keys.S, 32, {&H1F}, {&H1B}, {&H9F}, {&HF0, &H1B}, "s", "S"), _
                                          New cConvertKeySet1ToKeySet2(Keys.D, 33, {&H20}, {&H23}, {&HA0}, {&HF0, &H23}, "d", "D"), _
                                          New cConvertKeySet1ToKeySet2(Keys.F, 34, {&H21}, {&H2B}, {&HA1}, {&HF0, &H2B}, "f", "F"), _
                                          New cConvertKeySet1ToKeySet2(Keys.G, 35, {&H22}, {&H34}, {&HA2}, {&HF0, &H34}, "g", "G"), _
                                          New cConvertKeySet1ToKeySet2(Keys.H, 36, {&H23}, {&H33}, {&HA3}, {&HF0, &H33}, "h", "H"), _
                                          New cConvertKeySet1ToKeySet2(Keys.J, 37, {&H24}, {&H3B}, {&HA4}, {&HF0, &H3B}, "j", "J"), _
                                          New cConvertKeySet1ToKeySet2(Keys.K, 38, {&H25}, {&H42}, {&HA5}, {&HF0, &H42}, "k", "K"), _
                                          New cConvertKeySet1ToKeySet2(Keys.L, 39, {&H26}, {&H4B}, {&HA6}, {&HF0, &H4B}, "l", "L"), _
                                          New cConvertKeySet1ToKeySet2(Keys.OemSemicolon, 40, {&H27}, {&H4C}, {&HA7}, {&HF0, &H4C}, ";", ":"), _
                                          New cConvertKeySet1ToKeySet2(Keys.OemQuotes, 41, {&H28}, {&H52}, {&HA8}, {&HF0, &H52}, "'", Chr(&H22)), _
                                          New cConvertKeySet1ToKeySet2(Keys.Return, 43, {&H1C}, {&H5A}, {&H9C}, {&HF0, &H5A}, "Enter", "Enter"), _
                                          New cConvertKeySet1ToKeySet2(Keys.ShiftKey, 44, {&H2A}, {&H12}, {&HAA}, {&HF0, &H12}, "Left Shift", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Z, 46, {&H2C}, {&H1A}, {&HAC}, {&HF0, &H1A}, "z", "Z"), _
                                          New cConvertKeySet1ToKeySet2(Keys.X, 47, {&H2D}, {&H22}, {&HAD}, {&HF0, &H22}, "x", "X"), _
                                          New cConvertKeySet1ToKeySet2(Keys.C, 48, {&H2E}, {&H21}, {&HAE}, {&HF0, &H21}, "c", "C"), _
                                          New cConvertKeySet1ToKeySet2(Keys.V, 49, {&H2F}, {&H2A}, {&HAF}, {&HF0, &H2A}, "v", "V"), _
                                          New cConvertKeySet1ToKeySet2(Keys.B, 50, {&H30}, {&H32}, {&HB0}, {&HF0, &H32}, "b", "B"), _
                                          New cConvertKeySet1ToKeySet2(Keys.N, 51, {&H31}, {&H31}, {&HB1}, {&HF0, &H31}, "n", "N"), _
                                          New cConvertKeySet1ToKeySet2(Keys.M, 52, {&H32}, {&H3A}, {&HB2}, {&HF0, &H3A}, "m", "M"), _
                                          New cConvertKeySet1ToKeySet2(Keys.Oemcomma, 53, {&H33}, {&H41}, {&HB3}, {&HF0, &H41}, ",", "<"), _
                                          New cConvertKeySet1ToKeySet2(Keys.OemPeriod, 54, {&H34}, {&H49}, {&HB4}, {&HF0, &H49}, ".", ">"), _
                                          New cConvertKeySet1ToKeySet2(Keys.OemQuestion, 55, {&H35}, {&H4A}, {&HB5}, {&HF0, &H4A}, "/", "?"), _
                                          New cConvertKeySet1ToKeySet2(Keys.ShiftKey, 57, {&H36}, {&H59}, {&HB6}, {&HF0, &H59}, "Right Shift", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.ControlKey, 58, {&H1D}, {&H14}, {&H9D}, {&HF0, &H14}, "Left Ctrl", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Menu, 60, {&H38}, {&H11}, {&HB8}, {&HF0, &H11}, "Left Alt", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Space, 61, {&H39}, {&H29}, {&HB9}, {&HF0, &H29}, "Spacebar", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Menu, 62, {&HE0, &H38}, {&HE0, &H11}, {&HE0, &HB8}, {&HE0, &HF0, &H11}, "Right Alt", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.RControlKey, 64, {&HE0, &H1D}, {&HE0, &H14}, {&HE0, &H9D}, {&HE0, &HF0, &H14}, "Right Ctrl", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Insert, 75, {&HE0, &H52}, {&HE0, &H70}, {&HE0, &HD2}, {&HE0, &HF0, &H70}, "Insert", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Delete, 76, {&HE0, &H53}, {&HE0, &H71}, {&HE0, &HD3}, {&HE0, &HF0, &H71}, "Delete", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Left, 79, {&HE0, &H4B}, {&HE0, &H6B}, {&HE0, &HCB}, {&HE0, &HF0, &H6B}, "Left Arrow", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Home, 80, {&HE0, &H47}, {&HE0, &H6C}, {&HE0, &HC7}, {&HE0, &HF0, &H6C}, "Home", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.End, 81, {&HE0, &H4F}, {&HE0, &H69}, {&HE0, &HCF}, {&HE0, &HF0, &H69}, "End", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Up, 83, {&HE0, &H48}, {&HE0, &H75}, {&HE0, &HC8}, {&HE0, &HF0, &H75}, "Up Arrow", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Down, 84, {&HE0, &H50}, {&HE0, &H72}, {&HE0, &HD0}, {&HE0, &HF0, &H72}, "Down Arrow", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Prior, 85, {&HE0, &H49}, {&HE0, &H7D}, {&HE0, &HC9}, {&HE0, &HF0, &H7D}, "Page Up", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Next, 86, {&HE0, &H51}, {&HE0, &H7A}, {&HE0, &HD1}, {&HE0, &HF0, &H7A}, "Page Down", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Right, 89, {&HE0, &H4D}, {&HE0, &H74}, {&HE0, &HCD}, {&HE0, &HF0, &H74}, "Right Arrow", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.NumLock, 90, {&H45}, {&H77}, {&HC5}, {&HF0, &H77}, "Num Lock", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.NumPad7, 91, {&H47}, {&H6C}, {&HC7}, {&HF0, &H6C}, "Keypad 7", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.NumPad4, 92, {&H4B}, {&H6B}, {&HCB}, {&HF0, &H6B}, "Keypad 4", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.NumPad1, 93, {&H4F}, {&H69}, {&HCF}, {&HF0, &H69}, "Keypad 1", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Divide, 95, {&HE0, &H35}, {&HE0, &H4A}, {&HE0, &HB5}, {&HE0, &HF0, &H4A}, "Keypad " & Chr(&H2F), ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.NumPad8, 96, {&H48}, {&H75}, {&HC8}, {&HF0, &H75}, "Keypad 8", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.NumPad5, 97, {&H4C}, {&H73}, {&HCC}, {&HF0, &H73}, "Keypad 5", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.NumPad2, 98, {&H50}, {&H72}, {&HD0}, {&HF0, &H72}, "Keypad 2", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.NumPad0, 99, {&H52}, {&H70}, {&HD2}, {&HF0, &H70}, "Keypad 0", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Multiply, 100, {&H37}, {&H7C}, {&HB7}, {&HF0, &H7C}, "Keypad *", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.NumPad9, 101, {&H49}, {&H7D}, {&HC9}, {&HF0, &H7D}, "Keypad 9", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.NumPad6, 102, {&H4D}, {&H74}, {&HCD}, {&HF0, &H74}, "Keypad 6", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.NumPad3, 103, {&H51}, {&H7A}, {&HD1}, {&HF0, &H7A}, "Keypad 3", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Decimal, 104, {&H53}, {&H71}, {&HD3}, {&HF0, &H71}, "Keypad .", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Subtract, 105, {&H4A}, {&H7B}, {&HCA}, {&HF0, &H7B}, "Keypad -", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Add, 106, {&H4E}, {&H79}, {&HCE}, {&HF0, &H79}, "Keypad +", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Return, 108, {&HE0, &H1C}, {&HE0, &H5A}, {&HE0, &H9C}, {&HE0, &HF0, &H5A}, "Keypad Enter", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Escape, 110, {&H1}, {&H76}, {&H81}, {&HF0, &H76}, "Esc", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.F1, 112, {&H3B}, {&H5}, {&HBB}, {&HF0, &H5}, "F1", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.F2, 113, {&H3C}, {&H6}, {&HBC}, {&HF0, &H6}, "F2", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.F3, 114, {&H3D}, {&H4}, {&HBD}, {&HF0, &H4}, "F3", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.F4, 115, {&H3E}, {&HC}, {&HBE}, {&HF0, &HC}, "F4", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.F5, 116, {&H3F}, {&H3}, {&HBF}, {&HF0, &H3}, "F5", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.F6, 117, {&H40}, {&HB}, {&HC0}, {&HF0, &HB}, "F6", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.F7, 118, {&H41}, {&H83}, {&HC1}, {&HF0, &H83}, "F7", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.F8, 119, {&H42}, {&HA}, {&HC2}, {&HF0, &HA}, "F8", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.F9, 120, {&H43}, {&H1}, {&HC3}, {&HF0, &H1}, "F9", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.F10, 121, {&H44}, {&H9}, {&HC4}, {&HF0, &H9}, "F10", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.F11, 122, {&H57}, {&H78}, {&HD7}, {&HF0, &H78}, "F11", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.F12, 123, {&H58}, {&H7}, {&HD8}, {&HF0, &H7}, "F12", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Snapshot, 124, {&HE0, &H2A, &HE0, &H37}, {&HE0, &H12, &HE0, &H7C}, {&HE0, &HB7, &HE0, &HAA}, {&HE0, &HF0, &H7C, &HE0, &HF0, &H12}, "Print Screen", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Scroll, 125, {&H46}, {&H7E}, {&HC6}, {&HF0, &H7E}, "Scroll Lock", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.Pause, 126, {&HE1, &H1D, &H45}, {&HE1, &H14, &H77, &HE1}, {&HE1, &H9D, &HC5}, {&HF0, &H14, &HF0, &H77}, "Pause Break", ""), _
                                          New cConvertKeySet1ToKeySet2(Keys.OemBackslash, 29, {&H2B}, {&H5D}, {&HAB}, {&HF0, &H5D}, "\", "|"), _
                                          New cConvertKeySet1ToKeySet2(Keys.OemBackslash, 42, {&H2B}, {&H5D}, {&HAB}, {&HF0, &H5D}, "\", "|")}
        ' The form is assigned after the table is built, and passing Nothing is allowed; it only
        ' means lookups report nothing.
        Form = _F
    End Sub
End Class
#End Region
