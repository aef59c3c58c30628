<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.SerialPort = New System.IO.Ports.SerialPort(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxCommPort = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxCommRate = New System.Windows.Forms.ComboBox()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonStart = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonStop = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonAbout = New System.Windows.Forms.ToolStripButton()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBoxCommStopBits = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBoxCommParity = New System.Windows.Forms.ComboBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxCommRts = New System.Windows.Forms.ComboBox()
        Me.ComboBoxCommDtr = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LabelCommRing = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LabelCommCd = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LabelCommDsr = New System.Windows.Forms.Label()
        Me.LabelCommCts = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ButtonInputClear = New System.Windows.Forms.Button()
        Me.ComboBoxInputEol = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ButtonInputPause = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBoxInputFormat = New System.Windows.Forms.ComboBox()
        Me.ListBoxInput = New System.Windows.Forms.ListBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxOutputEnter = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ListBoxOutput = New System.Windows.Forms.ListBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ButtonModemIridium = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ButtonModemPactor = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'SerialPort
        '
        Me.SerialPort.BaudRate = 4800
        Me.SerialPort.DtrEnable = True
        Me.SerialPort.PortName = "COM5"
        Me.SerialPort.RtsEnable = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Port:"
        '
        'ComboBoxCommPort
        '
        Me.ComboBoxCommPort.FormattingEnabled = True
        Me.ComboBoxCommPort.Location = New System.Drawing.Point(80, 21)
        Me.ComboBoxCommPort.Name = "ComboBoxCommPort"
        Me.ComboBoxCommPort.Size = New System.Drawing.Size(61, 21)
        Me.ComboBoxCommPort.TabIndex = 2
        Me.ComboBoxCommPort.Text = "COM1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "BaudRate:"
        '
        'ComboBoxCommRate
        '
        Me.ComboBoxCommRate.FormattingEnabled = True
        Me.ComboBoxCommRate.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "76800"})
        Me.ComboBoxCommRate.Location = New System.Drawing.Point(80, 47)
        Me.ComboBoxCommRate.Name = "ComboBoxCommRate"
        Me.ComboBoxCommRate.Size = New System.Drawing.Size(60, 21)
        Me.ComboBoxCommRate.TabIndex = 8
        Me.ComboBoxCommRate.Text = "4800"
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonStart, Me.ToolStripButtonStop, Me.ToolStripSeparator1, Me.ToolStripButtonAbout})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip.Size = New System.Drawing.Size(471, 25)
        Me.ToolStrip.TabIndex = 9
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'ToolStripButtonStart
        '
        Me.ToolStripButtonStart.Image = CType(resources.GetObject("ToolStripButtonStart.Image"), System.Drawing.Image)
        Me.ToolStripButtonStart.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonStart.Name = "ToolStripButtonStart"
        Me.ToolStripButtonStart.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripButtonStart.Text = "Start"
        '
        'ToolStripButtonStop
        '
        Me.ToolStripButtonStop.Image = CType(resources.GetObject("ToolStripButtonStop.Image"), System.Drawing.Image)
        Me.ToolStripButtonStop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonStop.Name = "ToolStripButtonStop"
        Me.ToolStripButtonStop.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripButtonStop.Text = "Stop"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonAbout
        '
        Me.ToolStripButtonAbout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonAbout.Image = CType(resources.GetObject("ToolStripButtonAbout.Image"), System.Drawing.Image)
        Me.ToolStripButtonAbout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonAbout.Name = "ToolStripButtonAbout"
        Me.ToolStripButtonAbout.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonAbout.Text = "ToolStripButton1"
        Me.ToolStripButtonAbout.ToolTipText = "About"
        '
        'TabControl
        '
        Me.TabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Location = New System.Drawing.Point(0, 28)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(471, 279)
        Me.TabControl.TabIndex = 12
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(443, 253)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Configure"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.ComboBoxCommStopBits)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.ComboBoxCommParity)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.ComboBoxCommPort)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.ComboBoxCommRate)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 13)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(157, 134)
        Me.GroupBox2.TabIndex = 28
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Comm Port"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "StopBits:"
        '
        'ComboBoxCommStopBits
        '
        Me.ComboBoxCommStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCommStopBits.FormattingEnabled = True
        Me.ComboBoxCommStopBits.Items.AddRange(New Object() {"None", "1", "2", "1.5"})
        Me.ComboBoxCommStopBits.Location = New System.Drawing.Point(80, 101)
        Me.ComboBoxCommStopBits.Name = "ComboBoxCommStopBits"
        Me.ComboBoxCommStopBits.Size = New System.Drawing.Size(60, 21)
        Me.ComboBoxCommStopBits.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Parity:"
        '
        'ComboBoxCommParity
        '
        Me.ComboBoxCommParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCommParity.FormattingEnabled = True
        Me.ComboBoxCommParity.Items.AddRange(New Object() {"None", "Odd", "Even", "Mark", "Space"})
        Me.ComboBoxCommParity.Location = New System.Drawing.Point(80, 74)
        Me.ComboBoxCommParity.Name = "ComboBoxCommParity"
        Me.ComboBoxCommParity.Size = New System.Drawing.Size(60, 21)
        Me.ComboBoxCommParity.TabIndex = 10
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ComboBoxCommRts)
        Me.GroupBox6.Controls.Add(Me.ComboBoxCommDtr)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Location = New System.Drawing.Point(182, 13)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(122, 72)
        Me.GroupBox6.TabIndex = 27
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Control Lines"
        '
        'ComboBoxCommRts
        '
        Me.ComboBoxCommRts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCommRts.FormattingEnabled = True
        Me.ComboBoxCommRts.Items.AddRange(New Object() {"False", "True"})
        Me.ComboBoxCommRts.Location = New System.Drawing.Point(54, 45)
        Me.ComboBoxCommRts.Name = "ComboBoxCommRts"
        Me.ComboBoxCommRts.Size = New System.Drawing.Size(54, 21)
        Me.ComboBoxCommRts.TabIndex = 32
        Me.ToolTip.SetToolTip(Me.ComboBoxCommRts, "Request To Send")
        '
        'ComboBoxCommDtr
        '
        Me.ComboBoxCommDtr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCommDtr.FormattingEnabled = True
        Me.ComboBoxCommDtr.Items.AddRange(New Object() {"False", "True"})
        Me.ComboBoxCommDtr.Location = New System.Drawing.Point(54, 21)
        Me.ComboBoxCommDtr.Name = "ComboBoxCommDtr"
        Me.ComboBoxCommDtr.Size = New System.Drawing.Size(54, 21)
        Me.ComboBoxCommDtr.TabIndex = 31
        Me.ToolTip.SetToolTip(Me.ComboBoxCommDtr, "Data Terminal Ready")
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 48)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(32, 16)
        Me.Label20.TabIndex = 30
        Me.Label20.Text = "Rts:"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(8, 24)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 16)
        Me.Label22.TabIndex = 28
        Me.Label22.Text = "Dtr:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LabelCommRing)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.LabelCommCd)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.LabelCommDsr)
        Me.GroupBox1.Controls.Add(Me.LabelCommCts)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Location = New System.Drawing.Point(320, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(91, 95)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Status Lines"
        '
        'LabelCommRing
        '
        Me.LabelCommRing.Location = New System.Drawing.Point(46, 69)
        Me.LabelCommRing.Name = "LabelCommRing"
        Me.LabelCommRing.Size = New System.Drawing.Size(40, 16)
        Me.LabelCommRing.TabIndex = 30
        Me.LabelCommRing.Text = "False"
        Me.LabelCommRing.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(12, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 16)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Rng:"
        Me.ToolTip.SetToolTip(Me.Label11, "Data Set Ready")
        '
        'LabelCommCd
        '
        Me.LabelCommCd.Location = New System.Drawing.Point(46, 21)
        Me.LabelCommCd.Name = "LabelCommCd"
        Me.LabelCommCd.Size = New System.Drawing.Size(40, 16)
        Me.LabelCommCd.TabIndex = 28
        Me.LabelCommCd.Text = "False"
        Me.LabelCommCd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.LabelCommCd, "Carrier Detect")
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(12, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 16)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Cd:"
        '
        'LabelCommDsr
        '
        Me.LabelCommDsr.Location = New System.Drawing.Point(46, 53)
        Me.LabelCommDsr.Name = "LabelCommDsr"
        Me.LabelCommDsr.Size = New System.Drawing.Size(40, 16)
        Me.LabelCommDsr.TabIndex = 24
        Me.LabelCommDsr.Text = "False"
        Me.LabelCommDsr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCommCts
        '
        Me.LabelCommCts.Location = New System.Drawing.Point(46, 37)
        Me.LabelCommCts.Name = "LabelCommCts"
        Me.LabelCommCts.Size = New System.Drawing.Size(40, 16)
        Me.LabelCommCts.TabIndex = 23
        Me.LabelCommCts.Text = "False"
        Me.LabelCommCts.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.LabelCommCts, "Clear To Send")
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(12, 55)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 16)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Dsr:"
        Me.ToolTip.SetToolTip(Me.Label9, "Data Set Ready")
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 16)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Cts:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(463, 253)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Input/Output"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.ButtonInputClear)
        Me.GroupBox4.Controls.Add(Me.ComboBoxInputEol)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.ButtonInputPause)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.ComboBoxInputFormat)
        Me.GroupBox4.Controls.Add(Me.ListBoxInput)
        Me.GroupBox4.Location = New System.Drawing.Point(9, 92)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(448, 155)
        Me.GroupBox4.TabIndex = 16
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Input"
        '
        'ButtonInputClear
        '
        Me.ButtonInputClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonInputClear.AutoSize = True
        Me.ButtonInputClear.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonInputClear.Location = New System.Drawing.Point(343, 19)
        Me.ButtonInputClear.Name = "ButtonInputClear"
        Me.ButtonInputClear.Size = New System.Drawing.Size(41, 23)
        Me.ButtonInputClear.TabIndex = 20
        Me.ButtonInputClear.Text = "Clear"
        Me.ButtonInputClear.UseVisualStyleBackColor = True
        '
        'ComboBoxInputEol
        '
        Me.ComboBoxInputEol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxInputEol.FormattingEnabled = True
        Me.ComboBoxInputEol.Items.AddRange(New Object() {"None", ".2 Sec", "<CR>", "<LF>"})
        Me.ComboBoxInputEol.Location = New System.Drawing.Point(173, 19)
        Me.ComboBoxInputEol.Name = "ComboBoxInputEol"
        Me.ComboBoxInputEol.Size = New System.Drawing.Size(58, 21)
        Me.ComboBoxInputEol.TabIndex = 19
        Me.ToolTip.SetToolTip(Me.ComboBoxInputEol, "End of Line")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(145, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Eol"
        '
        'ButtonInputPause
        '
        Me.ButtonInputPause.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonInputPause.AutoSize = True
        Me.ButtonInputPause.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonInputPause.Location = New System.Drawing.Point(394, 19)
        Me.ButtonInputPause.Name = "ButtonInputPause"
        Me.ButtonInputPause.Size = New System.Drawing.Size(47, 23)
        Me.ButtonInputPause.TabIndex = 17
        Me.ButtonInputPause.Text = "Pause"
        Me.ButtonInputPause.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Format"
        '
        'ComboBoxInputFormat
        '
        Me.ComboBoxInputFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxInputFormat.FormattingEnabled = True
        Me.ComboBoxInputFormat.Items.AddRange(New Object() {"Hex", "Ascii", "Nmea"})
        Me.ComboBoxInputFormat.Location = New System.Drawing.Point(54, 19)
        Me.ComboBoxInputFormat.Name = "ComboBoxInputFormat"
        Me.ComboBoxInputFormat.Size = New System.Drawing.Size(70, 21)
        Me.ComboBoxInputFormat.TabIndex = 16
        Me.ToolTip.SetToolTip(Me.ComboBoxInputFormat, "Data Format")
        '
        'ListBoxInput
        '
        Me.ListBoxInput.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBoxInput.FormattingEnabled = True
        Me.ListBoxInput.Location = New System.Drawing.Point(6, 56)
        Me.ListBoxInput.Name = "ListBoxInput"
        Me.ListBoxInput.Size = New System.Drawing.Size(436, 95)
        Me.ListBoxInput.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.ComboBoxOutputEnter)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.ListBoxOutput)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(449, 80)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Output"
        '
        'ComboBoxOutputEnter
        '
        Me.ComboBoxOutputEnter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxOutputEnter.FormattingEnabled = True
        Me.ComboBoxOutputEnter.Items.AddRange(New Object() {"<CR>", "<CR><LF>", "<LF>"})
        Me.ComboBoxOutputEnter.Location = New System.Drawing.Point(367, 32)
        Me.ComboBoxOutputEnter.Name = "ComboBoxOutputEnter"
        Me.ComboBoxOutputEnter.Size = New System.Drawing.Size(75, 21)
        Me.ComboBoxOutputEnter.TabIndex = 2
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.Location = New System.Drawing.Point(367, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(75, 14)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Enter Key"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ListBoxOutput
        '
        Me.ListBoxOutput.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBoxOutput.FormattingEnabled = True
        Me.ListBoxOutput.Location = New System.Drawing.Point(7, 17)
        Me.ListBoxOutput.Name = "ListBoxOutput"
        Me.ListBoxOutput.Size = New System.Drawing.Size(343, 56)
        Me.ListBoxOutput.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ButtonModemIridium)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.ButtonModemPactor)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(443, 253)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Modem"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ButtonModemIridium
        '
        Me.ButtonModemIridium.AutoSize = True
        Me.ButtonModemIridium.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonModemIridium.Location = New System.Drawing.Point(199, 37)
        Me.ButtonModemIridium.Name = "ButtonModemIridium"
        Me.ButtonModemIridium.Size = New System.Drawing.Size(47, 23)
        Me.ButtonModemIridium.TabIndex = 3
        Me.ButtonModemIridium.Text = "Iridium"
        Me.ButtonModemIridium.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 42)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(172, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Iridium Modem AT+CREG?<cr><lf>"
        '
        'ButtonModemPactor
        '
        Me.ButtonModemPactor.AutoSize = True
        Me.ButtonModemPactor.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonModemPactor.Location = New System.Drawing.Point(199, 8)
        Me.ButtonModemPactor.Name = "ButtonModemPactor"
        Me.ButtonModemPactor.Size = New System.Drawing.Size(48, 23)
        Me.ButtonModemPactor.TabIndex = 1
        Me.ButtonModemPactor.Text = "Pactor"
        Me.ButtonModemPactor.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(129, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Pactor Modem <esc><cr>"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 310)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(471, 22)
        Me.StatusStrip.TabIndex = 13
        Me.StatusStrip.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(37, 17)
        Me.ToolStripStatusLabel1.Text = "State"
        Me.ToolStripStatusLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(399, 17)
        Me.ToolStripStatusLabel2.Spring = True
        Me.ToolStripStatusLabel2.Text = "Status"
        Me.ToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTip
        '
        Me.ToolTip.AutomaticDelay = 20
        Me.ToolTip.AutoPopDelay = 50000
        Me.ToolTip.InitialDelay = 20
        Me.ToolTip.ReshowDelay = 4
        Me.ToolTip.UseAnimation = False
        Me.ToolTip.UseFading = False
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(471, 332)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormMain"
        Me.Text = "Comm Port"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SerialPort As System.IO.Ports.SerialPort
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCommPort As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCommRate As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonStart As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonStop As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelCommCd As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LabelCommDsr As System.Windows.Forms.Label
    Friend WithEvents LabelCommCts As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCommRts As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxCommDtr As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCommStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCommParity As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCommRing As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxInputEol As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ButtonInputPause As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxInputFormat As System.Windows.Forms.ComboBox
    Friend WithEvents ListBoxInput As System.Windows.Forms.ListBox
    Friend WithEvents ListBoxOutput As System.Windows.Forms.ListBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ButtonModemPactor As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ButtonModemIridium As System.Windows.Forms.Button
    Friend WithEvents ButtonInputClear As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonAbout As System.Windows.Forms.ToolStripButton
    Friend WithEvents ComboBoxOutputEnter As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label

End Class
