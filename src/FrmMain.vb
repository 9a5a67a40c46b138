''' <summary>
''' The main form that the splash opens: the port strips of the chosen lab course above lstResults,
''' the board's inputs polled by TimerIOPORTS, and each key shown as its PS/2 scan codes.
''' </summary>
Public Class FrmMain

    Friend IOSpace As CIOSpace = Nothing
    Private KeyConverter As cConvertKeySet1ToKeySet2Codes = Nothing

    ''' <summary>
    ''' Target of every MarshalToForm delegate.
    ''' </summary>
    Public Sub AccessForm(ByVal action As String, ByVal textToAdd As String)
        Select Case action
            Case "AddItemToListBox"
                lstResults.Items.Add(textToAdd)
            Case "ScrollToBottomOfListBox"
                lstResults.TopIndex = lstResults.Items.Count - 1
        End Select
    End Sub

    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IOSpace = New CIOSpace(Me, 0, cSplashLabCourse.ConfigName)
        KeyConverter = New cConvertKeySet1ToKeySet2Codes(Me)
        TimerIOPORTS.Enabled = True
    End Sub

    Private Sub TimerIOPORTS_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerIOPORTS.Tick
        IOSpace.Poll_IO_INVALS_Change()
    End Sub

    Private Sub FrmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim MakeCode As Byte() = KeyConverter.KeySet2MakeCode(e)
    End Sub

    Private Sub FrmMain_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Dim BreakCode As Byte() = KeyConverter.KeySet2BreakCode(e)
    End Sub

    ''' <summary>
    ''' The splash is only hidden, so closing this form ends the program.
    ''' </summary>
    Private Sub FrmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        TimerIOPORTS.Enabled = False
        If IOSpace IsNot Nothing Then IOSpace.Dispose()
        Application.Exit()
    End Sub

End Class
