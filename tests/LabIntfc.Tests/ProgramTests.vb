' Runs the splash and FrmMain in this process and checks what the user would see through control
' names, list lines and colours, and checks the board through the values FrmMain's IOSpace reports
' back. Every test shares one .config file on disk, the static cSplashLabCourse.ConfigName and the
' HIDINTFC_INPUTS variable, so parallel runs are switched off. A test starts the splash first, so
' the default courses exist, then opens FrmMain for a named course. Dispose closes whatever forms
' are left and clears the inputs setting so the next test starts from the same state.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms as it joins them: the splash rebuilds the default .config, FrmMain
''' builds the chosen course's strips and talks to the board stand-in.
''' </summary>
Public Class ProgramTests
    Implements IDisposable

    ''' <summary>
    ''' Path of the test host's own .config, which the splash rebuilds or reads; each test deletes
    ''' or rewrites it.
    ''' </summary>
    Private ReadOnly ConfigPath As String = System.Configuration.ConfigurationManager.OpenExeConfiguration(System.Configuration.ConfigurationUserLevel.None).FilePath
    Private ReadOnly OpenedForms As New List(Of Form)
    Private InputsFile As String = Nothing

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Forms the program opened itself, such as the FrmMain created by Proceed, are only in
        ' OpenForms, so both lists are disposed.
        For Each Opened As Form In Application.OpenForms.Cast(Of Form)().Concat(OpenedForms).ToList()
            Opened.Dispose()
        Next
        ' With the variable cleared, HIDIntfc reads every external level as 1 again.
        Environment.SetEnvironmentVariable("HIDINTFC_INPUTS", Nothing)
        If InputsFile IsNot Nothing Then IO.File.Delete(InputsFile)
    End Sub

    ''' <summary>
    ''' Starts the splash with no .config, as on the first start, so it rebuilds the default. An
    ''' edit of the rebuilt file is made before anything reads it.
    ''' </summary>
    Private Function StartSplash(Optional ByVal Edit As Action(Of XDocument) = Nothing) As cSplashLabCourse
        IO.File.Delete(ConfigPath)
        Dim Splash As New cSplashLabCourse
        OpenedForms.Add(Splash)
        Splash.Show()
        If Edit IsNot Nothing Then
            ' Show has run the splash's Load, which wrote the rebuilt file, so it can be loaded
            ' here.
            Dim Doc As XDocument = XDocument.Load(ConfigPath)
            Edit(Doc)
            Doc.Save(ConfigPath)
        End If
        Return Splash
    End Function

    Private Function OpenMain(ByVal Course As String) As FrmMain
        ' FrmMain_Load reads this shared name when Show runs, so it must be set before the form is
        ' created and shown.
        cSplashLabCourse.ConfigName = Course
        Dim Main As New FrmMain
        OpenedForms.Add(Main)
        Main.Show()
        Return Main
    End Function

    Private Shared Function PinLabel(ByVal Main As FrmMain, ByVal Port As String, ByVal PinIndex As Integer) As Label
        ' Controls are found by composed names; for course LAB_COURSE_3, port D, pin 1 the label
        ' is "LAB_COURSE_3_PORT_D_CH# 1_LBL", inside box "LAB_COURSE_3_PORT_D_CH# 1" inside strip
        ' "LAB_COURSE_3_PORT_D".
        Dim Strip As Control = Main.Controls(cSplashLabCourse.ConfigName & "_PORT_" & Port)
        Dim PinBox As Control = Strip.Controls(Strip.Name & "_CH# " & PinIndex)
        Return PinBox.Controls(PinBox.Name & "_LBL")
    End Function

    ''' <summary>
    ''' Raises a control's event through its protected On... method, as a user's action does.
    ''' </summary>
    Private Shared Sub Raise(ByVal Target As Control, ByVal OnEvent As String, ByVal e As EventArgs)
        ' The On... methods are protected members of Control, so they are found with NonPublic
        ' binding and invoked with the event args.
        GetType(Control).GetMethod(OnEvent, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Target, New Object() {e})
    End Sub

    ''' <summary>
    ''' Port D's output byte as the board reports it.
    ''' </summary>
    Private Shared Function BoardOutputsD(ByVal Main As FrmMain) As UInteger
        ' Port D sits in bits 8 to 15 of the reported value; &H4100 gives &H41.
        Return (Main.IOSpace.IO_OUTVALS(True) >> 8) And &HFFUI
    End Function

    Private Shared Function WaitFor(ByVal Condition As Func(Of Boolean)) As Boolean
        Dim Until As Date = Date.Now.AddSeconds(5)
        ' DoEvents lets TimerIOPORTS tick and poll the board while waiting, for at most five
        ' seconds.
        While Not Condition() AndAlso Date.Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        ' Checked once more so a condition that came true at the deadline still passes.
        Return Condition()
    End Function

    <Fact>
    Public Sub FirstStartRebuildsTheDefaultCoursesAndProceedOpensTheChosenOne()
        Dim Splash As cSplashLabCourse = StartSplash()

        ' The rebuilt default holds courses LAB_COURSE_1 to LAB_COURSE_17 in order.
        Assert.Equal(Enumerable.Range(1, 17).Select(Function(n) "LAB_COURSE_" & n), Splash.lstLabCourseConfigs.Items.Cast(Of String)())
        Assert.True(Splash.cmdProceed.Enabled)
        ' Index 2 is LAB_COURSE_3, whose port D pin 0 is labelled A_0.
        Splash.lstLabCourseConfigs.SelectedIndex = 2
        Splash.cmdProceed.PerformClick()

        Dim Main As FrmMain = Application.OpenForms.OfType(Of FrmMain)().Single()
        Assert.False(Splash.Visible)
        Assert.Equal("A_0", PinLabel(Main, "D", 0).Text)
    End Sub

    <Fact>
    Public Sub AConfigWithoutCoursesIsReportedAndTheSplashCloses()
        IO.File.WriteAllText(ConfigPath, "<?xml version=""1.0"" encoding=""utf-8"" ?><configuration />")
        Dim Shown As New List(Of String)
        ' The splash reports the empty config in a modal box during Show; this timer records and
        ' closes every other open form so Show can return.
        Dim Closer As New Timer With {.Interval = 100}
        AddHandler Closer.Tick, Sub()
                                    For Each Box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(Opened) Not TypeOf Opened Is cSplashLabCourse).ToList()
                                        Shown.Add(Box.Text)
                                        Box.Close()
                                    Next
                                End Sub
        Closer.Start()
        Dim Splash As New cSplashLabCourse
        OpenedForms.Add(Splash)
        Splash.Show()
        Closer.Dispose()

        Assert.Equal({"Lab course configuration"}, Shown)
        Assert.Empty(Splash.lstLabCourseConfigs.Items)
        Assert.True(Splash.IsDisposed)
    End Sub

    <Fact>
    Public Sub KeysAreListedWithTheirPS2CodesAndUnmappedKeysAsNotFound()
        StartSplash()
        Dim Main As FrmMain = OpenMain("LAB_COURSE_1")

        Raise(Main, "OnKeyDown", New KeyEventArgs(Keys.A))
        Raise(Main, "OnKeyUp", New KeyEventArgs(Keys.A))
        Raise(Main, "OnKeyDown", New KeyEventArgs(Keys.F13))

        Dim Lines As String() = Main.lstResults.Items.Cast(Of String)().ToArray()
        Assert.Equal(3, Lines.Length)
        Assert.StartsWith("Vkey: A" & vbTab & " found as PS/2 key:Vkey: A", Lines(0))
        Assert.EndsWith("PS/2 SET 2 make: 1c " & vbTab & "PS/2 SET 2 break: f0 1c ", Lines(0))
        ' Key up of A writes the same line as key down, both make and break codes included.
        Assert.Equal(Lines(0), Lines(1))
        Assert.Equal("Vkey: F13" & vbTab & "NOT found as PS/2 key!", Lines(2))
        ' A key with no PS/2 mapping gives an empty break code.
        Assert.Empty(New cConvertKeySet1ToKeySet2Codes(Main).KeySet2BreakCode(New KeyEventArgs(Keys.F13)))
    End Sub

    <Fact>
    Public Sub StripsShowTheCoursePinsAboveTheResultsList()
        StartSplash()
        Dim Main As FrmMain = OpenMain("LAB_COURSE_3")

        Assert.Equal({"S_0", "S_1", "C", "NC", "NC", "NC", "NC", "NC"}, Enumerable.Range(0, 8).Select(Function(i) PinLabel(Main, "B", i).Text))
        Assert.Equal("B", PinLabel(Main, "D", 3).Text)
        Assert.Null(Main.Controls("LAB_COURSE_3_PORT_F"))
        ' Strips stack at 100 pixel steps with lstResults below them; course 3 has no port F
        ' strip.
        Assert.Equal(100, Main.Controls("LAB_COURSE_3_PORT_D").Top)
        Assert.Equal(200, Main.lstResults.Top)

        Main.ClientSize = New Size(400, 500)
        ' Pin boxes follow the client width, so at 400 wide pin 1's box starts at 50.
        Assert.Equal(50, PinLabel(Main, "D", 1).Parent.Left)
    End Sub

    <Fact>
    Public Sub EmptyPinsAreSkippedAndInvalidSettingsAreListed()
        StartSplash(Sub(Doc)
                        Dim PortB As XElement = Doc.Root.Element("LAB_COURSE_1").Element("PORT_B")
                        ' An emptied pin is skipped, leaving 7 boxes on port B, and PIN_2 moves to
                        ' index 1.
                        PortB.Element("PIN_1").RemoveNodes()
                        PortB.Element("PIN_2").Elements().First(Function(Entry) Entry.@key = "Direction").@value = "Sideways"
                        PortB.Element("PIN_2").Elements().First(Function(Entry) Entry.@key = "Description").@value = "Pin2"
                    End Sub)
        Dim Main As FrmMain = OpenMain("LAB_COURSE_1")

        Assert.Equal("Pin2", PinLabel(Main, "B", 1).Text)
        Assert.Equal(7, Main.Controls("LAB_COURSE_1_PORT_B").Controls.Count)
        Assert.Contains("Invalid configuration value set for parameter 'Direction':SIDEWAYS" & vbTab & "Valid input: INPUT/OUTPUT", Main.lstResults.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub SwitchClicksAndButtonPressesReachTheBoard()
        StartSplash()
        Dim Main As FrmMain = OpenMain("LAB_COURSE_7")
        Dim Switch As Label = PinLabel(Main, "D", 0)
        Dim Button As Label = PinLabel(Main, "D", 6)
        ' Mask &H41 keeps D0, the switch, and D6, the button; at start the switch drives 1 and the
        ' button 0.
        Assert.Equal(&H1UI, BoardOutputsD(Main) And &H41UI)

        Raise(Switch, "OnClick", EventArgs.Empty)
        Assert.Equal(0UI, BoardOutputsD(Main) And &H41UI)
        Assert.Equal(Color.Green, Switch.BackColor)

        ' The button drives 1 only while held, shown red, and drops back to 0 and green on
        ' release.
        Raise(Button, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.Equal(&H40UI, BoardOutputsD(Main) And &H41UI)
        Assert.Equal(Color.Red, Button.BackColor)
        Raise(Button, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.Equal(0UI, BoardOutputsD(Main) And &H41UI)
        Assert.Equal(Color.Green, Button.BackColor)
    End Sub

    <Fact>
    Public Sub PolledInputsColourTheirPins()
        InputsFile = IO.Path.GetTempFileName()
        ' "FE" drives port B pin 0 low; a low input is expected green and a high one red, and the
        ' colour changes only after a timer poll.
        IO.File.WriteAllText(InputsFile, "FE FF FF")
        Environment.SetEnvironmentVariable("HIDINTFC_INPUTS", InputsFile)
        StartSplash()
        Dim Main As FrmMain = OpenMain("LAB_COURSE_1")
        Dim Input As Label = PinLabel(Main, "B", 0)

        Assert.True(WaitFor(Function() Input.BackColor = Color.Green))
        Assert.Equal(Color.Red, PinLabel(Main, "D", 0).BackColor)
        IO.File.WriteAllText(InputsFile, "FF FF FF")
        Assert.True(WaitFor(Function() Input.BackColor = Color.Red))
    End Sub

End Class
