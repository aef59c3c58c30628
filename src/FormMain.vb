' Runs a serial-port terminal window: the user picks port settings, Start opens SerialPort,
' incoming bytes are shown in ListBoxInput as hex, text lines or NMEA sentences, and keys typed
' into ListBoxOutput are written to the port. SerialPort events arrive on another thread and are
' passed through Invoke to UI-thread methods that format them and feed CommInput, which decides
' how each piece is shown and hands it to ListBoxInputAdd. m_CommEnabled is set only after the
' port opens and is cleared first in CommStop, so those methods ignore events once a session
' stops. Settings are read from an INI file beside the executable at load and written back on
' close.
Imports System.IO.Ports
Imports System.Threading

Public Class FormMain

    ''' <summary>
    ''' Holds the part of a line received so far in the CR and LF end-of-line modes. Control
    ''' characters are stored as tokens such as &lt;13&gt;. It is emptied after each finished line
    ''' and at each Start.
    ''' </summary>
    Private m_CommInput As New Text.StringBuilder
    ''' <summary>
    ''' Copy of ComboBoxInputEol.SelectedIndex, also read on the event thread: 0 none, 1 wait 250 ms
    ''' then read, 2 end lines at CR, 3 end lines at LF.
    ''' </summary>
    Dim m_CommInputEol As Integer
    ''' <summary>
    ''' While True, CommInput drops everything passed to it, status lines included. Bytes are still
    ''' read from the port, so they are lost rather than held back.
    ''' </summary>
    Dim m_CommInputPaused As Boolean
    Dim m_CommEnabled As Boolean
    ''' <summary>
    ''' The executable's folder plus the assembly name with .ini appended, e.g.
    ''' folder\AssemblyName.ini.
    ''' </summary>
    Dim m_ProfileFileName As String = _
        My.Application.Info.DirectoryPath & "\" & _
        My.Application.Info.AssemblyName & ".ini"

    '----------------------------------------------------------------------------
    'Comm Ports
    '----------------------------------------------------------------------------
    Private Sub CommGetPorts()
        ' Rebuilt from the ports present now. The current Text is kept, and the first port is
        ' chosen only when no text is set yet.
        ComboBoxCommPort.Items.Clear()
        Dim Port As String
        For Each Port In My.Computer.Ports.SerialPortNames
            ComboBoxCommPort.Items.Add(Port)
        Next
        If ComboBoxCommPort.Text = "" And ComboBoxCommPort.Items.Count > 0 Then
            ComboBoxCommPort.Text = ComboBoxCommPort.Items(0).ToString
        End If
    End Sub
    '----------------------------------------------------------------------------
    Private Sub FormMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The port is closed before saving, so the settings written are the ones the user last
        ' chose and the next Load recalls them.
        Call CommStop("")
        Call ProfileSave(m_ProfileFileName)
    End Sub
    '----------------------------------------------------------------------------
    Private Sub FormMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call CommGetPorts()
        ' Defaults are set before ProfileRecall so any saved value overrides them.
        ComboBoxCommDtr.SelectedIndex = 0
        ComboBoxCommParity.SelectedIndex = 0
        ComboBoxCommRts.SelectedIndex = 0
        ComboBoxCommStopBits.SelectedIndex = 1
        ' Setting the format fires its change handler, which already sets the Eol box to index 3.
        ComboBoxInputFormat.SelectedIndex = 1
        ComboBoxInputEol.SelectedIndex = 3
        ComboBoxOutputEnter.SelectedIndex = 0
        ' Called with an empty message to put buttons and settings into the stopped state. The
        ' port is not open yet, so nothing is closed.
        Call CommStop("")
        Call ProfileRecall(m_ProfileFileName)
    End Sub
    '----------------------------------------------------------------------------
    Private Sub ControlsSet(ByVal running As Boolean)
        ' Start and Stop act as a toggle pair. Port settings are locked while running because they
        ' are only applied at Open, and the sending controls work only while the port is open.
        ToolStripButtonStart.Checked = running
        ToolStripButtonStart.Enabled = Not running
        ToolStripButtonStop.Checked = Not running
        ToolStripButtonStop.Enabled = running
        ComboBoxCommDtr.Enabled = Not running
        ComboBoxCommParity.Enabled = Not running
        ComboBoxCommPort.Enabled = Not running
        ComboBoxCommRate.Enabled = Not running
        ComboBoxCommRts.Enabled = Not running
        ComboBoxCommStopBits.Enabled = Not running
        ListBoxOutput.Enabled = running
        ButtonModemIridium.Enabled = running
        ButtonModemPactor.Enabled = running
    End Sub
    '----------------------------------------------------------------------------
    Private Sub CommStart()
        ControlsSet(True)
        StatusSetState("Running")
        StatusSetStatus("")
        ' Drops any half line left from the previous session.
        m_CommInput.Length = 0
        LabelCommRing.Text = "n/a"

        ListBoxInput.Items.Clear()
        m_CommInputPaused = False
        CommInputSetPause()

        ListBoxOutput.Items.Clear()
        ' ListBoxOutput always ends with an item that typed keys are appended to.
        ListBoxOutput.Items.Add("")

        Dim Text As String
        With SerialPort
            Try
                ' Each assignment converts the combo text or index. A bad value, or a port that
                ' cannot open, throws; the Catch then stops again with the message in the status
                ' strip and leaves the tab unchanged.
                .BaudRate = ComboBoxCommRate.Text
                .PortName = ComboBoxCommPort.Text
                ' Parity and StopBits take the list index as the enum value, so the lists must
                ' follow the enum order: Parity None, Odd, Even, Mark, Space, and StopBits None,
                ' One, Two, OnePointFive.
                .Parity = ComboBoxCommParity.SelectedIndex
                .StopBits = ComboBoxCommStopBits.SelectedIndex
                ' The combo text is converted to Boolean, so these lists must hold text that
                ' converts, such as True and False.
                .DtrEnable = ComboBoxCommDtr.Text
                .RtsEnable = ComboBoxCommRts.Text
                .Open()
                ' Set only after Open succeeds; until then the event methods return at once.
                m_CommEnabled = True
                LabelCommCd.Text = .CDHolding.ToString
                LabelCommCts.Text = .CtsHolding.ToString
                LabelCommDsr.Text = .DsrHolding.ToString
                ' A Boolean joined with & gives True or False, e.g. <<Cd=False, Cts=True,
                ' Dsr=True>>. This is shown highlighted as the first input line.
                Text = "<<Cd=" & .CDHolding & _
                    ", Cts=" & .CtsHolding & _
                    ", Dsr=" & .DsrHolding & ">>"
                Call CommInput(Text, True)
            Catch ex As Exception
                Call CommStop(ex.Message)
                Exit Sub
            End Try
        End With
        ' Switches to the second tab, which happens only when the port opened.
        TabControl.SelectedIndex = 1
    End Sub
    '----------------------------------------------------------------------------
    Private Sub CommStop(ByVal text As String)
        ' Cleared before closing so calls already queued through Invoke return without touching
        ' the closing port.
        m_CommEnabled = False
        ControlsSet(False)
        StatusSetState("Stopped")
        StatusSetStatus(text)

        If SerialPort.IsOpen Then
            SerialPort.DiscardInBuffer()
            SerialPort.DiscardOutBuffer()
            ' Lets queued UI messages run before Close, including pending Invoke calls from port
            ' events. Those calls return at once because m_CommEnabled is already False.
            My.Application.DoEvents()
            SerialPort.Close()
        End If
    End Sub
    '----------------------------------------------------------------------------
    Private Sub CommInput(ByVal text As String, ByVal highlite As Boolean)
        Static HexLine As New System.Text.StringBuilder
        Dim i As Integer

        ' Pausing drops input rather than queueing it, so anything arriving now is never shown.
        If m_CommInputPaused Then Exit Sub

        Select Case ComboBoxInputFormat.SelectedIndex
            Case 0 'Hex
                ' Status lines stay readable text even in hex mode.
                If highlite Then
                    Call ListBoxInputAdd(text, highlite)
                Else
                    ' HexLine keeps its value between calls, so it is reset for each chunk.
                    HexLine.Length = 0
                    Call ListBoxInputAdd("Data Size=" & text.Length, False)
                    HexLine.Append("Data")
                    For i = 0 To text.Length - 1
                        ' Hex does not pad, so the chunk A CR LF becomes "Data Size=3" and then
                        ' "Data 41 D A". In Eol mode 1 the chunk is whatever gathered in 250 ms.
                        HexLine.Append(" " & Hex(Asc(text.Chars(i))))
                    Next i
                    Call ListBoxInputAdd(HexLine.ToString, False)
                End If
            Case 1 'Ascii
                Call ListBoxInputAdd(text, highlite)
            Case 2 'Nmea
                If highlite Then
                    Call ListBoxInputAdd(text, highlite)
                ElseIf Mid(text, 1, 1) = "$" Then
                    With ListBoxInput
                        For i = 0 To .Items.Count - 1
                            ' Mid takes what there is of the first six characters of a shorter line.
                            If Mid(text, 1, 6) = Mid(.Items(i).ToString, 1, 6) Then
                                .Items(i) = text
                                Exit Sub
                            End If
                        Next
                        Call ListBoxInputAdd(text, False)
                    End With
                Else
                    ' Lines without $ are always appended.
                    Call ListBoxInputAdd(text, False)
                End If
        End Select
    End Sub
    '----------------------------------------------------------------------------
    Private Sub ListBoxInputAdd(ByVal text As String, ByVal highlite As Boolean)
        With ListBoxInput
            ' Keeps at most 1025 items: when the count reaches 1025, the first item is removed
            ' before the add. In the sorted NMEA view the first item is the alphabetically first,
            ' not the oldest.
            If .Items.Count > 1024 Then
                .Items.RemoveAt(0)
            End If
            ' Add returns where the item landed, which is not the end when the list is sorted.
            ' TopIndex scrolls that item into view.
            Dim index As Integer = .Items.Add(text)
            .TopIndex = index
            If highlite Then
                ' Highlighted items are status lines such as <<Break>>, selected so they stand
                ' out.
                .SetSelected(index, True)
            End If
        End With
    End Sub
    '----------------------------------------------------------------------------
    Public Delegate Sub CallCommDataReceived(ByVal e As System.IO.Ports.SerialDataReceivedEventArgs)
    Private Sub SerialPort_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort.DataReceived
        ' In mode 1 the event thread waits 250 ms so more bytes gather in the buffer, and
        ' ReadExisting then returns them as one chunk.
        If m_CommInputEol = 1 Then
            Call Thread.Sleep(250)
        End If
        ' Controls may only be touched on the UI thread. Invoke is synchronous, so the event
        ' thread waits here until CommDataReceived returns. An event that comes as the window closes
        ' has no form left to show it, and is dropped.
        Try
            Invoke(New CallCommDataReceived(AddressOf CommDataReceived), e)
        Catch ex As Exception When Not IsHandleCreated
        End Try
    End Sub
    '----------------------------------------------------------------------------
    Private Sub CommDataReceived(ByVal e As System.IO.Ports.SerialDataReceivedEventArgs)
        ' Port events can still be queued while stopping; they are ignored here.
        If Not m_CommEnabled Then Exit Sub
        Dim Text As String
        Dim [Char] As Integer
        Select Case e.EventType
            Case SerialData.Chars
                With SerialPort
                    Select Case m_CommInputEol
                        Case 0, 1 'None, .2 Sec
                            ' ReadExisting takes everything buffered, and each chunk is shown as
                            ' it comes with no line splitting.
                            Call CommInput(.ReadExisting, False)
                        Case 2, 3 'CR, LF
                            ' Reads one character at a time until the buffer is empty. A line not
                            ' yet ended stays in m_CommInput for the next event.
                            While .BytesToRead > 0
                                [Char] = .ReadChar
                                Select Case [Char]
                                    ' Control characters become tokens. For example, OK CR LF in
                                    ' LF mode builds OK<13><10> and shows it at the LF. In CR mode
                                    ' OK<13> is shown, and <10> begins the next line.
                                    Case Is < 32
                                        m_CommInput.Append("<" & [Char] & ">")
                                        If [Char] = 13 And m_CommInputEol = 2 Then
                                            Call CommInput(m_CommInput.ToString, False)
                                            m_CommInput.Length = 0
                                        ElseIf [Char] = 10 And m_CommInputEol = 3 Then
                                            Call CommInput(m_CommInput.ToString, False)
                                            m_CommInput.Length = 0
                                        End If
                                    Case Else
                                        m_CommInput.Append(Chr([Char]))
                                End Select
                            End While
                    End Select
                End With
                ' Data has been shown, so only the other event types fall through to the
                ' highlighted status line.
                Exit Sub

            Case SerialData.Eof
                ' SerialData.Eof means the end-of-file character came in.
                Text = "<<Received End of File>>"

            Case Else
                Text = "<<Received Event " & e.EventType & ">>"
        End Select
        Call CommInput(Text, True)
    End Sub
    '----------------------------------------------------------------------------
    Public Delegate Sub CallCommErrorReceived(ByVal e As System.IO.Ports.SerialErrorReceivedEventArgs)
    Private Sub SerialPort_ErrorReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialErrorReceivedEventArgs) Handles SerialPort.ErrorReceived
        Try
            ' Errors take the same Invoke path as data events, so the list is only changed on the
            ' UI thread.
            Invoke(New CallCommErrorReceived(AddressOf CommErrorReceived), e)
        Catch ex As Exception When Not IsHandleCreated
        End Try
    End Sub
    '----------------------------------------------------------------------------
    Private Sub CommErrorReceived(ByVal e As System.IO.Ports.SerialErrorReceivedEventArgs)
        If Not m_CommEnabled Then Exit Sub
        Dim Text As String
        Select Case e.EventType
            Case SerialError.Frame
                Text = "<<Frame Error>>"
            Case SerialError.Overrun
                Text = "<<Overrun Error>>"
            Case SerialError.RXOver
                Text = "<<RxOver Error>>"
            Case SerialError.RXParity
                Text = "<<RxParity Error>>"
            Case SerialError.TXFull
                Text = "<<TxFull Error>>"
            Case Else
                Text = "<<Received Error " & e.EventType & ">>"
        End Select
        Call CommInput(Text, True)
    End Sub
    '----------------------------------------------------------------------------
    Public Delegate Sub CallCommPinChanged(ByVal e As System.IO.Ports.SerialPinChangedEventArgs)
    Private Sub SerialPort_PinChanged(ByVal sender As Object, ByVal e As System.IO.Ports.SerialPinChangedEventArgs) Handles SerialPort.PinChanged
        Try
            Invoke(New CallCommPinChanged(AddressOf CommPinChanged), e)
        Catch ex As Exception When Not IsHandleCreated
        End Try
    End Sub
    '----------------------------------------------------------------------------
    Private Sub CommPinChanged(ByVal e As System.IO.Ports.SerialPinChangedEventArgs)
        If Not m_CommEnabled Then Exit Sub
        Dim Text As String
        Select Case e.EventType
            Case SerialPinChange.Break
                Text = "<<Break>>"
            Case SerialPinChange.CDChanged
                ' The pin state is read when the UI thread runs this, so it shows the state at
                ' that moment.
                Text = "<<CD=" & SerialPort.CDHolding & ">>"
            Case SerialPinChange.CtsChanged
                Text = "<<Cts=" & SerialPort.CtsHolding & ">>"
            Case SerialPinChange.DsrChanged
                Text = "<<Dsr=" & SerialPort.DsrHolding & ">>"
            Case SerialPinChange.Ring
                Text = "<<Ring Changed>>"
            Case Else
                Text = "<<Pin Changed " & e.EventType & ">>"
        End Select
        Call CommInput(Text, True)
    End Sub
    '----------------------------------------------------------------------------
    Private Sub ToolStripButtonStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonStart.Click
        Call CommStart()
    End Sub
    '----------------------------------------------------------------------------
    Private Sub ToolStripButtonStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonStop.Click
        Call CommStop("")
    End Sub
    '----------------------------------------------------------------------------
    Private Sub StatusSetStatus(ByVal text As String)
        ' Item 1 of the status strip carries messages such as exception text; item 0 carries the
        ' Running or Stopped state.
        StatusStrip.Items(1).Text = text
    End Sub
    '----------------------------------------------------------------------------
    Private Sub StatusSetState(ByVal text As String)
        StatusStrip.Items(0).Text = text
    End Sub
    '----------------------------------------------------------------------------
    'Command Line
    '----------------------------------------------------------------------------
    Private Sub ButtonInputPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInputPause.Click
        ' The flag only changes what is shown; the port stays open.
        m_CommInputPaused = Not m_CommInputPaused
        Call CommInputSetPause()
    End Sub
    '----------------------------------------------------------------------------
    Private Sub CommInputSetPause()
        If m_CommInputPaused Then
            ButtonInputPause.Text = "Continue"
        Else
            ButtonInputPause.Text = "Pause"
        End If
    End Sub
    '----------------------------------------------------------------------------
    Private Sub ComboBoxInputEol_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxInputEol.SelectedIndexChanged
        m_CommInputEol = ComboBoxInputEol.SelectedIndex
    End Sub
    '----------------------------------------------------------------------------
    Private Sub ComboBoxInputFormat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxInputFormat.SelectedIndexChanged
        With ListBoxInput
            ' Lines already shown are in the old format, so the list is emptied.
            .Items.Clear()
            Select Case ComboBoxInputFormat.SelectedIndex
                Case 0 'Hex
                    .Sorted = False
                    ' Setting SelectedIndex fires ComboBoxInputEol_SelectedIndexChanged, which updates
                    ' m_CommInputEol.
                    ComboBoxInputEol.SelectedIndex = 1
                Case 1 'Ascii
                    .Sorted = False
                    ComboBoxInputEol.SelectedIndex = 3
                Case 2 'Nmea
                    ' Sorting groups the NMEA sentence lines alphabetically by type.
                    .Sorted = True
                    ComboBoxInputEol.SelectedIndex = 3
            End Select
        End With
    End Sub
    '----------------------------------------------------------------------------
    Private Sub ListBoxOutput_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBoxOutput.KeyPress
        Try
            With ListBoxOutput.Items
                ' Every key is echoed into the last item as it is sent. Typing AT then Enter with
                ' CR chosen shows AT<13> and writes A, T and CR.
                Select Case Asc(e.KeyChar)
                    Case Is < 32
                        If Asc(e.KeyChar) = 13 Then
                            Select Case ComboBoxOutputEnter.SelectedIndex
                                Case 0 'CR
                                    ' Enter sends the terminator chosen in ComboBoxOutputEnter,
                                    ' with its codes echoed in the same token form as the input.
                                    .Item(.Count - 1) = .Item(.Count - 1).ToString & "<13>"
                                    SerialPort.Write(vbCr)
                                Case 1 'CR LF
                                    .Item(.Count - 1) = .Item(.Count - 1).ToString & "<13><10>"
                                    SerialPort.Write(vbCrLf)
                                Case 2 'LF
                                    .Item(.Count - 1) = .Item(.Count - 1).ToString & "<10>"
                                    SerialPort.Write(vbLf)
                            End Select
                            ' Starts a new last item for the next command.
                            .Add("")
                        Else
                            ' Other control keys are shown as their code and sent raw, e.g. Ctrl+C
                            ' shows as <3>.
                            .Item(.Count - 1) = .Item(.Count - 1).ToString & "<" & Asc(e.KeyChar) & ">"
                            SerialPort.Write(e.KeyChar)
                        End If
                    Case Else
                        .Item(.Count - 1) = .Item(.Count - 1).ToString & e.KeyChar
                        SerialPort.Write(e.KeyChar)
                End Select
            End With
        Catch ex As Exception
            ' Write on a closed port throws. The echo was added before the Write, so it stays, and
            ' the message goes to the status strip.
            StatusSetStatus(ex.Message)
        End Try
    End Sub

    'Modem
    '============================================================================
    Private Sub ButtonModemPactor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonModemPactor.Click
        Try
            ' Format is set before Eol because the format handler resets Eol. Index 1 then gives
            ' the 250 ms chunk mode instead of line splitting.
            ComboBoxInputFormat.SelectedIndex = 1
            ComboBoxInputEol.SelectedIndex = 1
            ListBoxInput.Items.Clear()
            ListBoxOutput.Items.Clear()
            ListBoxOutput.Items.Add("<27><13>")
            ListBoxOutput.Items.Add("")
            ' Sends ESC then CR, matching the echo line added above.
            SerialPort.Write(ChrW(27) & vbCr)
            TabControl.SelectTab(1)
        Catch ex As Exception
            StatusSetStatus(ex.Message)
        End Try
    End Sub
    '----------------------------------------------------------------------------
    Private Sub ButtonModemIridium_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonModemIridium.Click
        Try
            ComboBoxInputFormat.SelectedIndex = 1
            ' CR mode, so each modem reply line is shown when its CR arrives.
            ComboBoxInputEol.SelectedIndex = 2
            ListBoxInput.Items.Clear()
            ListBoxOutput.Items.Clear()
            ListBoxOutput.Items.Add("AT+CREG?<13><10>")
            ListBoxOutput.Items.Add("")
            ' AT+CREG? asks the modem for its network registration status.
            SerialPort.Write("AT+CREG?" & vbCrLf)
            TabControl.SelectTab(1)
        Catch ex As Exception
            StatusSetStatus(ex.Message)
        End Try
    End Sub

    'Configuration File
    '----------------------------------------------------------------------------
    Private Sub ProfileRecall(ByVal FileName As String)
        ' Each control property is passed ByRef, so VB copies it into a temporary and writes it
        ' back after the call. A missing key writes back the value the control already had.
        Call ProfileRecallData("CommPort", "Dtr", ComboBoxCommDtr.Text, FileName)
        Call ProfileRecallData("CommPort", "Parity", ComboBoxCommParity.Text, FileName)
        Call ProfileRecallData("CommPort", "Port", ComboBoxCommPort.Text, FileName)
        Call ProfileRecallData("CommPort", "Rate", ComboBoxCommRate.Text, FileName)
        Call ProfileRecallData("CommPort", "Rts", ComboBoxCommRts.Text, FileName)
        Call ProfileRecallData("CommPort", "StopBits", ComboBoxCommStopBits.Text, FileName)
        ' Format is recalled before Eol, since its change handler sets Eol to that format's default.
        Call ProfileRecallData("Input", "Format Index", ComboBoxInputFormat.SelectedIndex, FileName)
        Call ProfileRecallData("Input", "Eol Index", ComboBoxInputEol.SelectedIndex, FileName)
        Call ProfileRecallData("Output", "Enter Index", ComboBoxOutputEnter.SelectedIndex, FileName)
    End Sub
    '----------------------------------------------------------------------------
    Private Sub ProfileSave(ByVal Filename As String)
        ' WritePrivateProfileString creates the file, section or key as needed and stores every
        ' value as text.
        Call WritePrivateProfileString("CommPort", "Dtr", ComboBoxCommDtr.Text, Filename)
        Call WritePrivateProfileString("CommPort", "Parity", ComboBoxCommParity.Text, Filename)
        Call WritePrivateProfileString("CommPort", "Port", ComboBoxCommPort.Text, Filename)
        Call WritePrivateProfileString("CommPort", "Rate", ComboBoxCommRate.Text, Filename)
        Call WritePrivateProfileString("CommPort", "Rts", ComboBoxCommRts.Text, Filename)
        Call WritePrivateProfileString("CommPort", "StopBits", ComboBoxCommStopBits.Text, Filename)
        Call WritePrivateProfileString("Input", "Eol Index", ComboBoxInputEol.SelectedIndex.ToString, Filename)
        Call WritePrivateProfileString("Input", "Format Index", ComboBoxInputFormat.SelectedIndex.ToString, Filename)
        Call WritePrivateProfileString("Output", "Enter Index", ComboBoxOutputEnter.SelectedIndex.ToString, Filename)
    End Sub
    '----------------------------------------------------------------------------
    Private Sub ProfileRecallData( _
        ByVal AppName As String, _
        ByVal KeyName As String, _
        ByRef Value As String, _
        ByVal FileName As String)

        ' GetPrivateProfileString fills the 128-space buffer and returns the count of characters
        ' copied, so values longer than 127 characters come back cut short.
        Dim Buffer As String = StrDup(128, " ")
        Dim Length As Integer
        Length = GetPrivateProfileString( _
            AppName, KeyName, "", Buffer, Len(Buffer), FileName)
        ' A missing key yields the empty default and a length of 0, which leaves Value as it was
        ' passed in.
        If Length > 0 Then
            Value = Buffer.Substring(0, Length)
        End If
    End Sub
    '----------------------------------------------------------------------------
    Private Sub ProfileRecallData( _
        ByVal AppName As String, _
        ByVal KeyName As String, _
        ByRef Value As Integer, _
        ByVal FileName As String)

        Dim Buffer As String = ""
        Call ProfileRecallData(AppName, KeyName, Buffer, FileName)
        ' Empty means the key was missing. Otherwise CInt converts the text, e.g. "3" to 3, and
        ' text that is not a number throws.
        If Buffer <> "" Then
            Value = CInt(Buffer)
        End If
    End Sub

    Private Sub ButtonInputClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInputClear.Click
        ListBoxInput.Items.Clear()
    End Sub

    Private Sub ToolStripButtonAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonAbout.Click
        ' Shows the default instance of FormAbout.
        FormAbout.Show()
    End Sub

End Class
