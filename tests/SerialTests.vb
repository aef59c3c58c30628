Imports System.IO
Imports System.IO.Ports
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Start, Stop, input, output, modem and line events, through FormMain on the virtual cable.
''' </summary>
Public Class SerialTests
    Implements IDisposable

    ''' <summary>
    ''' Field initializers run for each test, since xUnit builds a new instance each time; the cable
    ''' comes first, so its links exist before the form opens.
    ''' </summary>
    Private ReadOnly Cable As New Cable
    Private ReadOnly Form As FormMain = Opened()

    ''' <summary>
    ''' The form closes while the cable still runs, and the ini file that its close writes is
    ''' deleted.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        Cable.Dispose()
        File.Delete(IniFile)
    End Sub

    ''' <summary>
    ''' Starts the port on the cable with Dtr True and Rts False.
    ''' </summary>
    Private Sub Start()
        ' End1 is the cable's free end; Cable keeps its own SerialPort open on the other end.
        Form.ComboBoxCommPort.Text = Cable.End1
        Form.ComboBoxCommDtr.SelectedIndex = 1
        Form.ComboBoxCommRts.SelectedIndex = 0
        Form.ToolStripButtonStart.PerformClick()
    End Sub

    ''' <summary>
    ''' Invokes the protected OnKeyPress of the output list once per character, raising KeyPress as
    ''' typing would, without needing keyboard focus.
    ''' </summary>
    Private Sub Type(ByVal keys As String)
        Dim onKeyPress = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each key As Char In keys
            onKeyPress.Invoke(Form.ListBoxOutput, New Object() {New KeyPressEventArgs(key)})
        Next
    End Sub

    ''' <summary>
    ''' Items become strings so that whole lists compare with Assert.Equal.
    ''' </summary>
    Private Function Lines(ByVal list As ListBox) As String()
        Return list.Items.Cast(Of Object).Select(Function(item) item.ToString).ToArray
    End Function

    <Fact>
    Public Sub Start_OnTheCable_RunsWithTheLoopbackLines()
        Start()
        Assert.Equal("Running", Form.StatusStrip.Items(0).Text)
        Assert.False(Form.ToolStripButtonStart.Enabled)
        Assert.False(Form.ComboBoxCommPort.Enabled)
        Assert.Equal({"True", "False", "True"}, {Form.LabelCommCd.Text, Form.LabelCommCts.Text, Form.LabelCommDsr.Text})
        ' The first input line reports the pin states after the start and is selected, and the
        ' view moves to tab 1.
        Assert.Equal({"<<Cd=True, Cts=False, Dsr=True>>"}, Lines(Form.ListBoxInput))
        Assert.True(Form.ListBoxInput.GetSelected(0))
        Assert.Equal(1, Form.TabControl.SelectedIndex)
    End Sub

    <Fact>
    Public Sub Start_WithAMissingPort_StaysStoppedWithTheError()
        Form.ComboBoxCommPort.Text = Cable.End1 & "Missing"
        Form.ToolStripButtonStart.PerformClick()
        Assert.Equal("Stopped", Form.StatusStrip.Items(0).Text)
        ' Item 1 of the status strip carries the open error, and the view stays on tab 0.
        Assert.NotEqual("", Form.StatusStrip.Items(1).Text)
        Assert.True(Form.ToolStripButtonStart.Enabled)
        Assert.Equal(0, Form.TabControl.SelectedIndex)
    End Sub

    <Fact>
    Public Sub Stop_ClosesThePortAndUnlocksTheSettings()
        Start()
        Form.ToolStripButtonStop.PerformClick()
        Assert.Equal("Stopped", Form.StatusStrip.Items(0).Text)
        Assert.True(Form.ComboBoxCommPort.Enabled)
        Assert.False(Form.SerialPort.IsOpen)
    End Sub

    <Fact>
    Public Sub Input_AsciiLf_ShowsEachLineAndHoldsAPartialOne()
        Start()
        ' Send waits for the bytes and raises DataReceived once, because Mono does not; the first
        ' call shows one line and holds $GP, which the second call completes. Skip(1) passes over
        ' the pin-state line.
        Cable.Send(Form.SerialPort, "$GPGGA,1" & vbCrLf & "$GP")
        Cable.Send(Form.SerialPort, "RMC" & vbLf)
        Assert.Equal({"$GPGGA,1<13><10>", "$GPRMC<10>"}, Lines(Form.ListBoxInput).Skip(1))
    End Sub

    <Fact>
    Public Sub Input_AsciiCr_EndsTheLineAtCr()
        Start()
        Form.ComboBoxInputEol.SelectedIndex = 2
        ' With end-of-line index 2 a line ends at CR, so AT stays held and is not shown.
        Cable.Send(Form.SerialPort, "OK" & vbCr & "AT")
        Assert.Equal({"OK<13>"}, Lines(Form.ListBoxInput).Skip(1))
    End Sub

    <Fact>
    Public Sub Input_Hex_ShowsTheSizeAndTheBytes()
        Start()
        Form.ComboBoxInputFormat.SelectedIndex = 0
        Cable.Send(Form.SerialPort, "A" & vbCr)
        ' The whole list is compared, so no pin-state line remains after the switch; each byte
        ' shows in hex without a leading zero, so 0D shows as D.
        Assert.Equal({"Data Size=2", "Data 41 D"}, Lines(Form.ListBoxInput))
    End Sub

    <Fact>
    Public Sub Input_Nmea_KeepsOneSortedRowPerSentence()
        Start()
        Form.ComboBoxInputFormat.SelectedIndex = 2
        Cable.Send(Form.SerialPort, vbLf & "$GPRMC,1" & vbCrLf & "$GPGGA,1" & vbCrLf & "$GPRMC,2" & vbCrLf)
        ' $GPRMC,2 replaces the row of $GPRMC,1, and the row of the leading LF sorts after the $
        ' rows.
        Assert.Equal({"$GPGGA,1<13><10>", "$GPRMC,2<13><10>", "<10>"}, Lines(Form.ListBoxInput))
        Form.ComboBoxInputEol.SelectedIndex = 0
        ' With end-of-line index 0 the partial $GP is shown although no line end has come.
        Cable.Send(Form.SerialPort, "$GP")
        Assert.Contains("$GP", Lines(Form.ListBoxInput))
    End Sub

    <Fact>
    Public Sub Input_ArrivingAsTheWindowCloses_IsDropped()
        Start()
        Form.Close()
        ' DataReceived after the close must not throw.
        Cable.Raise(Form.SerialPort, SerialData.Chars)
        Assert.True(Form.IsDisposed)
    End Sub

    <Fact>
    Public Sub Input_PauseDropsUntilContinue_AndClearEmpties()
        Start()
        Form.ButtonInputPause.PerformClick()
        Assert.Equal("Continue", Form.ButtonInputPause.Text)
        Cable.Send(Form.SerialPort, "dropped" & vbLf)
        Form.ButtonInputPause.PerformClick()
        Cable.Send(Form.SerialPort, "kept" & vbLf)
        Assert.Equal({"kept<10>"}, Lines(Form.ListBoxInput).Skip(1))
        Form.ButtonInputClear.PerformClick()
        Assert.Empty(Form.ListBoxInput.Items)
    End Sub

    <Theory>
    <InlineData(0, vbCr, "AT<13>")>
    <InlineData(1, vbCrLf, "AT<13><10>")>
    <InlineData(2, vbLf, "AT<10>")>
    Public Sub Output_TypedKeys_AreSentWithEnterAsChosen(ByVal enter As Integer, ByVal sent As String, ByVal shown As String)
        Start()
        Form.ComboBoxOutputEnter.SelectedIndex = enter
        Type("AT" & vbCr)
        ' The typed CR goes out as the chosen Enter; for CrLf, Received waits for 2 + 2 = 4
        ' characters. The empty last row is the new line begun after Enter.
        Assert.Equal("AT" & sent, Cable.Received(2 + sent.Length))
        Assert.Equal({shown, ""}, Lines(Form.ListBoxOutput))
    End Sub

    <Fact>
    Public Sub Output_AControlKey_ShowsAsItsCode()
        Start()
        Type(ChrW(3))
        Assert.Equal(ChrW(3), Cable.Received(1))
        ' The control character is sent as it is and shown by its code, and no empty row follows
        ' it.
        Assert.Equal({"<3>"}, Lines(Form.ListBoxOutput))
    End Sub

    <Fact>
    Public Sub Modem_Pactor_SendsEscCrInAsciiWithPointTwoSec()
        Start()
        Form.ComboBoxInputFormat.SelectedIndex = 2
        Form.TabControl.SelectedIndex = 2
        Form.ButtonModemPactor.PerformClick()
        ' Pactor sends ESC CR, switches input to Ascii with .2 Sec, and returns the view to tab 1.
        Assert.Equal(ChrW(27) & vbCr, Cable.Received(2))
        Assert.Equal({"Ascii", ".2 Sec"}, {Form.ComboBoxInputFormat.Text, Form.ComboBoxInputEol.Text})
        Assert.Equal({"<27><13>", ""}, Lines(Form.ListBoxOutput))
        Assert.Equal(1, Form.TabControl.SelectedIndex)
    End Sub

    <Fact>
    Public Sub Modem_Iridium_SendsCregInAsciiWithCr()
        Start()
        Form.TabControl.SelectedIndex = 2
        Form.ButtonModemIridium.PerformClick()
        ' Ten characters: AT+CREG? is 8, plus CR LF.
        Assert.Equal("AT+CREG?" & vbCrLf, Cable.Received(10))
        Assert.Equal({"Ascii", "<CR>"}, {Form.ComboBoxInputFormat.Text, Form.ComboBoxInputEol.Text})
        Assert.Equal({"AT+CREG?<13><10>", ""}, Lines(Form.ListBoxOutput))
        Assert.Equal(1, Form.TabControl.SelectedIndex)
    End Sub

    <Fact>
    Public Sub LineEvents_AreHighlightedLines()
        Start()
        ' A frame error goes through OnErrorReceived and a Cts change through OnDataReceived; each
        ' adds a selected line, making three with the start line.
        Cable.Raise(Form.SerialPort, SerialError.Frame)
        Assert.Equal("<<Frame Error>>", Form.ListBoxInput.SelectedItem)
        Cable.Raise(Form.SerialPort, SerialPinChange.CtsChanged)
        Assert.Equal("<<Cts=False>>", Form.ListBoxInput.SelectedItem)
        Assert.Equal(3, Form.ListBoxInput.Items.Count)
    End Sub

End Class
