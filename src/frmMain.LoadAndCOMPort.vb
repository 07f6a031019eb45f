' Runs the main window's start-up, serial connection and reset work. Loading fixes the culture to
' en-US, fills the Base71 table, and fills the port, polling and speed lists. tmrOpenCOMPort_Tick
' opens comPort with the chosen settings. On success it empties every view through ClearAllViews,
' sends X, reads the unit settings and, in Standard mode, starts the serial processing loop just
' once. Disable_Main and Enable_Main bracket long operations by switching the form's controls and
' cursor, while ShowWaitCursor and ShowCursor pump messages so the cursor change shows at once.
' While booKeyboardHIDPreview is set, the KeyUp handler returns each released key's on-screen
' button to the default colour.
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Runtime.InteropServices
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the on-screen keyboard button for a released key to the default colour, only while
    ''' booKeyboardHIDPreview is True. frmMain_Load sets KeyPreview, so this handler sees key-ups
    ''' before the focused control does.
    ''' </summary>
    Private Sub frmMain_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If booKeyboardHIDPreview = True Then
            ' Assigning the Keys value to Text gives its numeric code. For example, releasing A
            ' shows 65 and releasing the Left arrow shows 37.
            lblKey.Text = e.KeyCode
            Select Case e.KeyCode
                Case Keys.Left
                    Button94.BackColor = Control.DefaultBackColor
                Case Keys.Right
                    Button96.BackColor = Control.DefaultBackColor
                Case Keys.Up
                    Button93.BackColor = Control.DefaultBackColor
                Case Keys.Down
                    Button95.BackColor = Control.DefaultBackColor
                Case Keys.Enter
                    Button104.BackColor = Control.DefaultBackColor
                Case Keys.CapsLock
                    Button82.BackColor = Control.DefaultBackColor

                Case Keys.D0
                    Button37.BackColor = Control.DefaultBackColor
                Case Keys.D1
                    Button28.BackColor = Control.DefaultBackColor
                Case Keys.D2
                    Button29.BackColor = Control.DefaultBackColor
                Case Keys.D3
                    Button30.BackColor = Control.DefaultBackColor
                Case Keys.D4
                    Button31.BackColor = Control.DefaultBackColor
                Case Keys.D5
                    Button32.BackColor = Control.DefaultBackColor
                Case Keys.D6
                    Button33.BackColor = Control.DefaultBackColor
                Case Keys.D7
                    Button34.BackColor = Control.DefaultBackColor
                Case Keys.D8
                    Button35.BackColor = Control.DefaultBackColor
                Case Keys.D9
                    Button36.BackColor = Control.DefaultBackColor
                Case Keys.NumPad0
                    Button47.BackColor = Control.DefaultBackColor
                Case Keys.NumPad1
                    Button44.BackColor = Control.DefaultBackColor
                Case Keys.NumPad2
                    Button45.BackColor = Control.DefaultBackColor
                Case Keys.NumPad3
                    Button46.BackColor = Control.DefaultBackColor
                Case Keys.NumPad4
                    Button41.BackColor = Control.DefaultBackColor
                Case Keys.NumPad5
                    Button42.BackColor = Control.DefaultBackColor
                Case Keys.NumPad6
                    Button43.BackColor = Control.DefaultBackColor
                Case Keys.NumPad7
                    Button38.BackColor = Control.DefaultBackColor
                Case Keys.NumPad8
                    Button39.BackColor = Control.DefaultBackColor
                Case Keys.NumPad9
                    Button40.BackColor = Control.DefaultBackColor

                Case Keys.Q
                    Button1.BackColor = Control.DefaultBackColor
                Case Keys.W
                    Button2.BackColor = Control.DefaultBackColor
                Case Keys.E
                    Button3.BackColor = Control.DefaultBackColor
                Case Keys.R
                    Button4.BackColor = Control.DefaultBackColor
                Case Keys.T
                    Button5.BackColor = Control.DefaultBackColor
                Case Keys.Y
                    Button6.BackColor = Control.DefaultBackColor
                Case Keys.U
                    Button7.BackColor = Control.DefaultBackColor
                Case Keys.I
                    Button8.BackColor = Control.DefaultBackColor
                Case Keys.O
                    Button9.BackColor = Control.DefaultBackColor
                Case Keys.P
                    Button10.BackColor = Control.DefaultBackColor

                Case Keys.A
                    Button11.BackColor = Control.DefaultBackColor
                Case Keys.S
                    Button12.BackColor = Control.DefaultBackColor
                Case Keys.D
                    Button13.BackColor = Control.DefaultBackColor
                Case Keys.F
                    Button14.BackColor = Control.DefaultBackColor
                Case Keys.G
                    Button15.BackColor = Control.DefaultBackColor
                Case Keys.H
                    Button16.BackColor = Control.DefaultBackColor
                Case Keys.J
                    Button17.BackColor = Control.DefaultBackColor
                Case Keys.K
                    Button18.BackColor = Control.DefaultBackColor
                Case Keys.L
                    Button19.BackColor = Control.DefaultBackColor

                Case Keys.Z
                    Button20.BackColor = Control.DefaultBackColor
                Case Keys.X
                    Button21.BackColor = Control.DefaultBackColor
                Case Keys.C
                    Button22.BackColor = Control.DefaultBackColor
                Case Keys.V
                    Button23.BackColor = Control.DefaultBackColor
                Case Keys.B
                    Button24.BackColor = Control.DefaultBackColor
                Case Keys.N
                    Button25.BackColor = Control.DefaultBackColor
                Case Keys.M
                    Button26.BackColor = Control.DefaultBackColor
                Case Keys.Space
                    Button27.BackColor = Control.DefaultBackColor
                Case Keys.OemOpenBrackets
                    Button48.BackColor = Control.DefaultBackColor
                Case Keys.OemCloseBrackets
                    Button49.BackColor = Control.DefaultBackColor
                Case Keys.Back
                    Button52.BackColor = Control.DefaultBackColor
                Case Keys.OemMinus
                    Button50.BackColor = Control.DefaultBackColor
                Case Keys.Oemplus
                    Button51.BackColor = Control.DefaultBackColor
                Case Keys.OemSemicolon
                    Button53.BackColor = Control.DefaultBackColor
                Case Keys.Oemtilde
                    Button54.BackColor = Control.DefaultBackColor
                Case Keys.OemQuotes
                    Button55.BackColor = Control.DefaultBackColor
                Case Keys.Oemcomma
                    Button56.BackColor = Control.DefaultBackColor
                Case Keys.OemPeriod
                    Button57.BackColor = Control.DefaultBackColor
                Case Keys.OemQuestion
                    Button58.BackColor = Control.DefaultBackColor
                ' KeyCode reports ShiftKey for both the left and right Shift keys, so both Shift
                ' buttons are reset together. Menu (Alt) and ControlKey below do the same for
                ' their pairs.
                Case Keys.ShiftKey
                    Button59.BackColor = Control.DefaultBackColor
                    Button83.BackColor = Control.DefaultBackColor
                Case Keys.Menu
                    Button60.BackColor = Control.DefaultBackColor
                    Button86.BackColor = Control.DefaultBackColor
                Case Keys.RWin
                    Button61.BackColor = Control.DefaultBackColor
                Case Keys.Apps
                    Button62.BackColor = Control.DefaultBackColor
                Case Keys.ControlKey
                    Button63.BackColor = Control.DefaultBackColor
                    Button84.BackColor = Control.DefaultBackColor
                Case Keys.Escape
                    Button65.BackColor = Control.DefaultBackColor
                Case Keys.F1
                    Button66.BackColor = Control.DefaultBackColor
                Case Keys.F2
                    Button67.BackColor = Control.DefaultBackColor
                Case Keys.F3
                    Button68.BackColor = Control.DefaultBackColor
                Case Keys.F4
                    Button69.BackColor = Control.DefaultBackColor
                Case Keys.F5
                    Button70.BackColor = Control.DefaultBackColor
                Case Keys.F6
                    Button71.BackColor = Control.DefaultBackColor
                Case Keys.F7
                    Button72.BackColor = Control.DefaultBackColor
                Case Keys.F8
                    Button73.BackColor = Control.DefaultBackColor
                Case Keys.F9
                    Button74.BackColor = Control.DefaultBackColor
                Case Keys.F10
                    Button75.BackColor = Control.DefaultBackColor
                Case Keys.F11
                    Button76.BackColor = Control.DefaultBackColor
                Case Keys.F12
                    Button77.BackColor = Control.DefaultBackColor
                Case Keys.Oem8
                    Button64.BackColor = Control.DefaultBackColor
                Case 999
                    Button81.BackColor = Control.DefaultBackColor
                Case Keys.F9
                    Button82.BackColor = Control.DefaultBackColor
                Case Keys.LWin
                    Button85.BackColor = Control.DefaultBackColor
                Case Keys.Scroll
                    Button79.BackColor = Control.DefaultBackColor
                Case Keys.Pause
                    Button80.BackColor = Control.DefaultBackColor
                Case Keys.Insert
                    Button87.BackColor = Control.DefaultBackColor
                Case Keys.Home
                    Button88.BackColor = Control.DefaultBackColor
                Case Keys.PageUp
                    Button89.BackColor = Control.DefaultBackColor
                Case Keys.Decimal
                    Button103.BackColor = Control.DefaultBackColor
                Case Keys.End
                    Button91.BackColor = Control.DefaultBackColor
                Case Keys.PageDown
                    Button92.BackColor = Control.DefaultBackColor
                Case Keys.NumLock
                    Button97.BackColor = Control.DefaultBackColor
                Case Keys.Divide
                    Button98.BackColor = Control.DefaultBackColor
                Case Keys.Multiply
                    Button99.BackColor = Control.DefaultBackColor
                Case Keys.Subtract
                    Button100.BackColor = Control.DefaultBackColor
                Case Keys.Add
                    Button101.BackColor = Control.DefaultBackColor
                Case Keys.Delete
                    Button90.BackColor = Control.DefaultBackColor
                Case Keys.OemPipe
                    Button105.BackColor = Control.DefaultBackColor

            End Select
            ' Marking the key-up handled keeps the focused control from also processing it.
            ' Outside preview mode, Handled is left untouched.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Puts up the wait cursor, then disables every direct child of the form; nested controls
    ''' follow their container's Enabled state. cmdDebug is switched back on after the loop, because
    ''' the loop would otherwise leave it off. Enable_Main undoes all of this.
    ''' </summary>
    Sub Disable_Main()
        ShowWaitCursor()

        '////////////////////////////////////////////////////////
        'disables all controls on main window
        '////////////////////////////////////////////////////////
        For Each item As Control In Me.Controls
            item.Enabled = False
        Next

        '////////////////////////////////////////////////////////
        'Enables only key controls on main window
        '////////////////////////////////////////////////////////
        cmdDebug.Enabled = True

    End Sub


    ''' <summary>
    ''' Reverses Disable_Main: restores the default cursor, enables every direct child control and
    ''' returns focus to txtKeyBoardHID so typed keys land in the HID test box.
    ''' </summary>
    Sub Enable_Main()
        ShowCursor()
        '////////////////////////////////////////////////////////
        'enable all controls on main window
        '////////////////////////////////////////////////////////
        For Each item As Control In Me.Controls
            item.Enabled = True
        Next

        '////////////////////////////////////////////////////////
        'select the following controls to leave enabled
        '////////////////////////////////////////////////////////
        cmdDebug.Enabled = True


        txtKeyBoardHID.Focus()
    End Sub

    'main form start up code
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Fixing the culture to en-US makes number formatting and parsing use a period as the
        ' decimal separator, whatever the PC's regional settings are.
        System.Windows.Forms.Application.CurrentCulture = New System.Globalization.CultureInfo("EN-US")
        ShowWaitCursor()

        '////////
        'setup code here
        '////////

        'get the LUT values for conversions into Base71 for function calls


        Call LoadBase71ConversionArray()

        ' KeyPreview lets frmMain_KeyUp see every key-up before the control that has focus.
        Me.KeyPreview = True

        '////////
        'ensure  the correct language culture and regional settings are applied

        System.Windows.Forms.Application.CurrentCulture = New System.Globalization.CultureInfo("EN-US")

        ' Starts with the not-connected LED lit; tmrSerialMonitor_Tick swaps the LEDs once a port
        ' has been opened.
        ledNotConnected.Value = True


        'setup default run-time serial port settings
        Call CheckCOMPorts()

        'add the playback options
        ToolStripComboRaw.Items.Add("Standard")
        ' The playback mode is checked in tmrOpenCOMPort_Tick, and only Standard starts the
        ' processing loop there.
        ToolStripComboRaw.Items.Add("Raw Serial to CSV")
        ToolStripComboRaw.Text = "Standard"

        ' The port name starts as COMX. Unless another entry is picked, tmrOpenCOMPort_Tick reads
        ' COMX from cboCOMPort and tries to open a port by that name.
        strCOMPort = "COMX"
        lblCOMPort.Text = strCOMPort
        cboCOMPort.Text = "COMX"

        ' "1" is the first entry of the 1 to 255 polling list that CheckCOMPorts has just built.
        cboPollingRate.Text = "1"
        ' Only two speeds are offered, and 230400 is preselected to match strBaudRate below.
        cboCOMSpeed.Items.Add("230400")
        cboCOMSpeed.Items.Add("115200")
        cboCOMSpeed.Text = "230400"


        ' strBaudRate is kept as text and is converted when tmrOpenCOMPort_Tick assigns it to
        ' comPort.BaudRate, so it must stay a whole number such as 230400.
        strBaudRate = "230400"
        lblSpeed.Text = strBaudRate

        ' Fills Freq with the performance counter's ticks per second; this is read once, at
        ' start-up.
        QueryPerformanceFrequency(Freq)

        ' The delay passed to Wait after the X command in tmrOpenCOMPort_Tick, before the unit
        ' settings are requested.
        intSerialSendDelay = 50

        rtbReceived.Text = ""
        txtD1.Text = ""

        intStartCharPos = 1

        ShowCursor()
        txtKeyBoardHID.Focus()

    End Sub


    ''' <summary>
    ''' Closes comPort only when connected and clears booProcessBuffer. It then pumps pending
    ''' messages with DoEvents before destroying the window handle and closing the form.
    ''' </summary>
    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If booCOMPortOrJALROTECConnected = True Then
            comPort.Close()
        End If

        booProcessBuffer = False

        System.Windows.Forms.Application.DoEvents()

        Me.DestroyHandle()
        Me.Close()

    End Sub



    ''' <summary>
    ''' Returns the window to a no-data state. It empties the receive buffer and its offsets, every
    ''' raw and per-button text box, the counters, the charts and the settings fields, and it stops
    ''' button streaming. It is called from cmdClear_Click and after each successful connect in
    ''' tmrOpenCOMPort_Tick.
    ''' </summary>
    Private Sub ClearAllViews()
        ' strBuffer is emptied here, and its length and last-complete offset are set to 0 further
        ' down, so parsing restarts from the start of an empty buffer.
        strBuffer = ""

        rtbReceived.Text = ""


        'clear the raw data views
        txtD1.Text = ""



        txtM1.Text = ""


        txtU1.Text = ""


        txtD2.Text = ""



        txtM2.Text = ""



        txtU2.Text = ""

        txtD3.Text = ""



        txtM3.Text = ""



        txtU3.Text = ""



        txtD4.Text = ""



        txtM4.Text = ""



        txtU4.Text = ""


        txtD5.Text = ""



        txtM5.Text = ""



        txtU5.Text = ""


        txtButton1Data.Text = ""


        txtButton2Data.Text = ""


        txtButton3Data.Text = ""


        txtButton4Data.Text = ""


        txtButton5Data.Text = ""


        ' Per-button accumulated text and point counts go back to empty and zero, and the point
        ' labels show n/a.
        strButton1GlobalData = ""
        strButton2GlobalData = ""
        strButton3GlobalData = ""
        strButton4GlobalData = ""
        strButton5GlobalData = ""

        intButton1DataCount = 0
        intButton2DataCount = 0
        intButton3DataCount = 0
        intButton4DataCount = 0
        intButton5DataCount = 0

        lblButton1DataPoints.Text = "n/a"
        lblButton2DataPoints.Text = "n/a"
        lblButton3DataPoints.Text = "n/a"
        lblButton4DataPoints.Text = "n/a"
        lblButton5DataPoints.Text = "n/a"

        'clear the keyboard hid test box
        txtKeyBoardHID.Text = ""

        'clear the terminal screen
        rtbSerialReceived.Text = ""
        txtSend2.Text = ""

        'clear the force screen memeory
        intB1MaxPressure = 0

        'clear the charts
        chtButton1.Series(0).Points.Clear()
        chtButton2.Series(0).Points.Clear()
        chtButton3.Series(0).Points.Clear()
        chtButton4.Series(0).Points.Clear()
        chtButton5.Series(0).Points.Clear()

        'clear ninety one loop processing buffer and pointers
        intBufferLength = 0
        intLastCompleteDataOffset = 0

        'stop the button data streaming timer
        tmrButtonStreaming.Enabled = False

        ' The inactivity counters go back to 0 while the streaming timer is stopped, so streaming
        ' state starts from zero next time.
        intButton1StreamInactiveTriggerCount = 0
        intButton2StreamInactiveTriggerCount = 0
        intButton3StreamInactiveTriggerCount = 0
        intButton4StreamInactiveTriggerCount = 0
        intButton5StreamInactiveTriggerCount = 0

        'clear setup paramaters from the last JALROTEC pressure sensitive RUP data load
        txtMODL.Text = ""
        txtFIRM.Text = ""

        txtTAR0.Text = ""
        txtTAR1.Text = ""
        txtTAR2.Text = ""
        txtTAR3.Text = ""
        txtTAR4.Text = ""

        txtCAL0.Text = ""
        txtCAL1.Text = ""
        txtCAL2.Text = ""
        txtCAL3.Text = ""
        txtCAL4.Text = ""

        txtSF0.Text = ""
        txtSF1.Text = ""
        txtSF2.Text = ""
        txtSF3.Text = ""
        txtSF4.Text = ""

        txtCALcal0.Text = ""
        txtCALcal1.Text = ""
        txtCALcal2.Text = ""
        txtCALcal3.Text = ""
        txtCALcal4.Text = ""

        ' Each of these NumericUpDown controls must allow 0. Setting Value below Minimum throws
        ' ArgumentOutOfRangeException.
        numDBT0.Value = 0
        numDBT1.Value = 0
        numDBT2.Value = 0
        numDBT3.Value = 0
        numDBT4.Value = 0

        numUBT0.Value = 0
        numUBT1.Value = 0
        numUBT2.Value = 0
        numUBT3.Value = 0
        numUBT4.Value = 0

        chkSERC.Checked = False
        chkTTLO.Checked = False
        chkHIDC.Checked = False
        chkLEDC.Checked = False
        chkTIHC.Checked = False

        chkChannel1Installed.Checked = False
        chkChannel2Installed.Checked = False
        chkChannel3Installed.Checked = False
        chkChannel4Installed.Checked = False
        chkChannel5Installed.Checked = False

        txtSerialSpeed.Text = ""
        numHIDDebounceWindow.Value = 0

        cboCHB0.Text = ""
        cboCHB1.Text = ""
        cboCHB2.Text = ""
        cboCHB3.Text = ""
        cboCHB4.Text = ""

        cboTTLIn1.Text = ""
        cboTTLIn2.Text = ""

        txtKeyBoardHID.Focus()

    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        ClearAllViews()
    End Sub

    Private Sub ResetCOMPortToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetCOMPortToolStripMenuItem.Click
        'update the status indicators
        ResetCOMPort()
    End Sub

    ''' <summary>
    ''' Restores the normal cursor and re-enables port selection.
    ''' </summary>
    Private Sub tmrReset_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.UseWaitCursor = False
        Me.Cursor = Cursors.Default

        cboCOMPort.Enabled = True
    End Sub

    ''' <summary>
    ''' Works as a one-shot: the timer turns itself off on its first tick. The LEDs and port label
    ''' therefore switch to connected once each time tmrOpenCOMPort_Tick enables it.
    ''' </summary>
    Private Sub tmrSerialMonitor_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrSerialMonitor.Tick

        tmrSerialMonitor.Enabled = False

        ledConnected.Value = True
        ledNotConnected.Value = False
        lblCOMPort.Text = strCOMPort

        ShowCursor()
        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Rebuilds the port drop-down from the port names the system reports, then fills the polling
    ''' list with the values 1 to 255. Any exception ends the work quietly, leaving the lists as far
    ''' as they got.
    ''' </summary>
    Sub CheckCOMPorts()
        Dim intLoop As Integer
        Dim strPorts As Array
        Dim j As Integer

        Try
            ' The list is cleared first so that calling this again, as cmdCheckRegistry_Click
            ' does, does not add duplicate ports.
            cboCOMPort.Items.Clear()
            'build the drop down list of available COM ports

            strPorts = System.IO.Ports.SerialPort.GetPortNames()

            ' With no ports, GetPortNames returns an empty array and UBound gives -1, so the loop
            ' body never runs and the list stays empty.
            For j = 0 To UBound(strPorts)

                ' Wait(100) runs before each port is added, so building the list takes longer the
                ' more ports there are.
                Call Wait(100)

                cboCOMPort.Items.Add(strPorts(j))

            Next


            cboPollingRate.Items.Clear()
            intLoop = 1
            ' Adds the integers 1 through 255, which is 255 entries in all.
            Do While intLoop <= 255
                cboPollingRate.Items.Add(intLoop)
                intLoop = intLoop + 1
            Loop

        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmdCheckRegistry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call CheckCOMPorts()
    End Sub

    ''' <summary>
    ''' Reads the port name and latency timer from the device driver's registry key and copies them
    ''' into cboCOMPort and cboPollingRate. It warns when the latency is not 1, and booFirstRun is
    ''' cleared whichever way the checks go.
    ''' </summary>
    Sub CheckDrivers()

        Dim latency As Integer = 0
        Dim portname As String
        Dim result As DialogResult

        'check the registry
        portname = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Enum\FTDIBUS\VID_0403+PID_6001+BBTKPSURPA\0000\Device Parameters", "PortName", Nothing)
        ' If the key or value is absent, GetValue returns Nothing, which becomes 0 when stored in
        ' the Integer latency.
        latency = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Enum\FTDIBUS\VID_0403+PID_6001+BBTKPSURPA\0000\Device Parameters", "LatencyTimer", Nothing)

        ' The port name is read a second time only to test it for Nothing. When it is missing, the
        ' driver message is shown and the port and latency updates are skipped.
        If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Enum\FTDIBUS\VID_0403+PID_6001+BBTKPSURPA\0000\Device Parameters", "PortName", Nothing) Is Nothing Then
            strMessageText = "Cannot find the COM port drivers for the JALROTEC QUARORIX installed on this PC."
            MessageBox.Show(strMessageText, "Driver Status", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            'update the COM Port from the registry
            cboCOMPort.Text = portname

            'update the polling rate from the registry
            cboPollingRate.Text = "" & latency

            'flag any latency over 1mS
            If latency > 1 Then
                ' Red marks any latency above 1; otherwise the label takes lblSerialSpeed's
                ' foreground colour.
                lblLatencyTimer.ForeColor = Color.Red
            Else
                lblLatencyTimer.ForeColor = lblSerialSpeed.ForeColor
            End If


            ' Worked cases: latency 16 turns the label red and shows this warning, and latency 1
            ' keeps the normal colour with no warning. Latency 0 also keeps the normal colour but
            ' still shows the warning, because this test is "not equal to 1".
            If latency <> 1 Then
                strMessageText = "The current driver settings on this PC indicate a default latency setting longer than 1mS." & vbCrLf & vbCrLf
                strMessageText = strMessageText & "Please set the USB COM port driver to a latency of 1mS." & vbCrLf & vbCrLf
                strMessageText = strMessageText & "You are advised not to use the JALROTEC QUARORIX until the latency is set to 1mS." & vbCrLf & vbCrLf
                strMessageText = strMessageText & "Would like help on setting the latency of the USB COM port driver?"
                result = MessageBox.Show(strMessageText, "Driver Status", MessageBoxButtons.YesNo, MessageBoxIcon.Error)

                If result = DialogResult.Yes Then
                    ' strRTFFile is given the manual's path before frmHelp is shown.
                    strRTFFile = Application.StartupPath & "\Documentation\QUARORIX Manual.pdf"
                    frmHelp.Show()
                Else
                    'ignore
                End If

            Else

                If booFirstRun = True Then
                    'ignore latency message for a JALROTEC QUARORIX of 1ms on initial power up
                End If
            End If
        End If

        'set JALROTEC QUARORIX first run parameter to false
        booFirstRun = False

    End Sub


    ''' <summary>
    ''' A one-shot connect step: the timer turns itself off, then opens comPort at strBaudRate with
    ''' 8 data bits, no parity and one stop bit. On success it clears all state, sends X, reads the
    ''' unit settings and starts the Standard processing loop once. On failure it shows a message
    ''' and restores the controls.
    ''' </summary>
    Private Sub tmrOpenCOMPort_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrOpenCOMPort.Tick

        tmrOpenCOMPort.Enabled = False
        ' DoEvents lets queued window messages run before the port settings are applied and the
        ' port is opened.
        System.Windows.Forms.Application.DoEvents()

        ' The name is whatever cboCOMPort shows, for example a port picked from the list or one
        ' copied in by CheckDrivers.
        strCOMPort = cboCOMPort.Text

        Try
            comPort.PortName = strCOMPort
            ' strBaudRate is converted from text here, so a value that is not a number throws and
            ' the Catch path runs.
            comPort.BaudRate = strBaudRate
            comPort.Parity = IO.Ports.Parity.None
            comPort.StopBits = IO.Ports.StopBits.One
            comPort.DataBits = 8
            ' With DiscardNull set, zero bytes from the unit are dropped before they reach the
            ' read buffer, so the parser never sees them. Mono's SerialPort has no DiscardNull.
            If Type.GetType("Mono.Runtime") Is Nothing Then comPort.DiscardNull = True
            comPort.RtsEnable = True
            comPort.DtrEnable = True
            ' A threshold of 1 raises DataReceived for every arriving byte, trading event overhead
            ' for the lowest delay at 230400 baud. Mono's SerialPort has no threshold and no event.
            If Type.GetType("Mono.Runtime") Is Nothing Then comPort.ReceivedBytesThreshold = 1

            ' Open and StartReceiveWatch run before the connected flag is set. Any exception in
            ' the settings, Open or StartReceiveWatch therefore leaves the flag False, and the
            ' failure branch below runs.
            comPort.Open()
            StartReceiveWatch()
            booCOMPortOrJALROTECConnected = True

            'enable all controls on the main window
            Enable_Main()

            'update command buttons
            cmdCheckSettings.Text = "&Disconnect"

        Catch ex As Exception
            booCOMPortOrJALROTECConnected = False
            ' Enable_Main is called on failure too, so the controls and cursor come back before
            ' the message is shown.
            Enable_Main()

        End Try

        If booCOMPortOrJALROTECConnected = True Then

            'clear the serial buffer
            ReadWaiting()
            ' ReadWaiting runs first, and DiscardInBuffer then drops anything still queued, so
            ' bytes received before the connect are not kept.
            comPort.DiscardInBuffer()

            ''start timer for executing the polling commands
            tmrSerialMonitor.Enabled = True

            'clear all buffers and views
            ClearAll()
            ' ClearAllViews empties the receive buffer, its offsets and every data view, so the
            ' new session starts with no data from the previous one.
            ClearAllViews()

            'send a disable transmission command to the JALROTEC QUARORIX
            txtSend2.Text = "X"
            ' booSentFromTerminal and strLastCommandSent are set before WriteCOM, so they already
            ' hold this command by the time it is written.
            booSentFromTerminal = True
            strLastCommandSent = txtSend2.Text
            ' The command is sent with CR LF appended.
            WriteCOM(txtSend2.Text & vbCrLf)
            ' Waits intSerialSendDelay, set to 50 in frmMain_Load, before asking the unit for its
            ' settings.
            Call Wait(intSerialSendDelay)

            'get the unit settings
            Call GetRunningSettings()

            'ended the watch cursor
            Enable_Main()

            'setup the playback format
            If ToolStripComboRaw.Text = "Standard" Then
                ' ProcessSerial_Std runs until the main window is gone. It starts once this tick has
                ' returned (nothing after this line lets queued calls run), because under Mono a
                ' Timer does not tick again while its Tick handler runs, and the next connect
                ' needs this timer. It starts once: a later connect's replies go to the loop
                ' already running.
                If booProcessSerialStarted = False Then
                    ' Setting the flag before BeginInvoke keeps a later connect from queuing a
                    ' second loop.
                    booProcessSerialStarted = True
                    BeginInvoke(New MethodInvoker(AddressOf ProcessSerialUntilClosed))
                End If
            End If
        Else
            ' The message names the port that failed, so a user who left COMX selected sees that
            ' name here.
            strMessageText = "Cannot open COM port: " & strCOMPort & vbCrLf & vbCrLf
            strMessageText = strMessageText & "Confirm that the JALROTEC Pressure Sensitive URP is connected or choose another COM port."

            MessageBox.Show(strMessageText, "JALROTEC Pressure Sensitive URP Configuration & Test Utility", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            ShowCursor()
            'restore the cursor
            Me.UseWaitCursor = False
            Me.Cursor = Cursors.Default

            'enable the relevent controls
            cmdCheckSettings.Enabled = True
            cboCOMPort.Enabled = True
            Enable_Main()

        End If

    End Sub


    ''' <summary>
    ''' Sets the wait cursor and pumps messages with DoEvents so the cursor shows before the
    ''' caller's long work starts. Enable_Main puts the cursor back by calling ShowCursor.
    ''' </summary>
    Sub ShowWaitCursor()
        'show the wait cursor. needs an Enable_Main to finish..complete
        Me.Cursor = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
    End Sub


    ''' <summary>
    ''' Restores the default cursor and pumps messages so the change shows at once.
    ''' </summary>
    Sub ShowCursor()
        'set the cursor to default
        Me.Cursor = Cursors.Default
        System.Windows.Forms.Application.DoEvents()
    End Sub

End Class
