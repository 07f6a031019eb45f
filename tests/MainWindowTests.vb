Imports QUARORIX

''' <summary>
''' The main window's jobs, through frmMain as the program creates it (My.Forms' default
''' instance), against the pad's stand-in.
''' </summary>
Public Class MainWindowTests

    ''' <summary>
    ''' Every test in this class reaches the one default instance, so the connection, checked menu
    ''' items and open windows each test leaves behind carry over into the next test. My.Forms keeps
    ''' that instance per thread, which is why the window is only touched inside UiThread.Run.
    ''' </summary>
    Private Shared ReadOnly Property frmMain As frmMain
        Get
            Return QUARORIX.My.MyProject.Forms.frmMain
        End Get
    End Property

    <Fact>
    Public Sub J1_StartFillsPortSpeedAndPollingLists()
        PadStandIn.Start()
        UiThread.Run(Sub() frmMain.Show())
        UiThread.Run(
            Sub()
                ' PadStandIn names its pseudo-terminal after this process's id, and it must show
                ' up among the listed ports for a user to pick it.
                Assert.Contains(PadStandIn.strPort, frmMain.cboCOMPort.Items.Cast(Of Object).Select(Function(o) CStr(o)))
                Assert.Equal({"230400", "115200"}, frmMain.cboCOMSpeed.Items.Cast(Of Object).Select(Function(o) CStr(o)).ToArray())
                Assert.Equal("230400", frmMain.cboCOMSpeed.Text)
                ' One entry for each polling rate the window offers, 255 in all.
                Assert.Equal(255, frmMain.cboPollingRate.Items.Count)
                Assert.Equal({"Standard", "Raw Serial to CSV"}, frmMain.ToolStripComboRaw.Items.Cast(Of Object).Select(Function(o) CStr(o)).ToArray())
            End Sub)
    End Sub

    ''' <summary>
    ''' Connects to the pad's stand-in as a user does, unless an earlier test already has.
    ''' </summary>
    Friend Shared Sub Connect()
        PadStandIn.Start()
        UiThread.Run(Sub() frmMain.Show())
        ' A test that finds the window already connected skips the whole handshake, so tests can
        ' call Connect in any order. J2 disconnects first to force the full path.
        If UiThread.Run(Function() Module1.booCOMPortOrJALROTECConnected) Then Exit Sub
        ' Only messages added after this count are searched below, so a "Connected" message from
        ' an earlier connection cannot satisfy the wait.
        Dim intShown As Integer = UiThread.lstMessages.Count
        ' A handler that shows a message box enables the button again only once the box has closed.
        Assert.True(UiThread.WaitFor(Function() frmMain.cmdCheckSettings.CanSelect, 10))
        UiThread.Run(
            Sub()
                frmMain.cboCOMPort.Text = PadStandIn.strPort
                frmMain.cmdCheckSettings.PerformClick()
            End Sub)
        ' ProcessSerial_Std shows this message, so the loop that keeps the UI thread from then on
        ' has started, and it cannot start inside the next call that the test makes.
        Assert.True(UiThread.WaitFor(Function() UiThread.MessagesShown().Split(vbLf(0)).Skip(intShown).Any(Function(s) s.Contains("Connected over serial: JALROTEC")), 60), UiThread.MessagesShown())
        ' The model box, a nonzero DBT4 and the button's Disconnect caption come from the settings
        ' read after the handshake. The button must also be selectable again, so the connect
        ' handler has fully returned. The second argument prints every message shown if the wait
        ' times out.
        Assert.True(UiThread.WaitFor(Function() frmMain.txtMODL.Text <> "" And frmMain.numDBT4.Value > 0 And frmMain.cmdCheckSettings.CanSelect And frmMain.cmdCheckSettings.Text = "&Disconnect", 60), UiThread.MessagesShown())
    End Sub

    <Fact>
    Public Sub J2_ConnectFillsTheSettingsFromTheGSETReply()
        ' Emptied so that MessagesShown holds only this test's messages, such as the failed-open
        ' message checked below.
        UiThread.lstMessages.Clear()
        ' Disconnecting first makes the following Connect go through the port choice and handshake
        ' instead of returning early.
        UiThread.Run(Sub() If Module1.booCOMPortOrJALROTECConnected Then frmMain.cmdDisconnect.PerformClick())
        Connect()
        UiThread.Run(
            Sub()
                Assert.True(frmMain.ledConnected.Value)
                Assert.False(frmMain.ledNotConnected.Value)
                Assert.Equal("&Disconnect", frmMain.cmdCheckSettings.Text)
                Assert.Equal("Command mode", frmMain.txtMode.Text)
                Assert.Equal("QUARORIX-5", frmMain.txtMODL.Text)
                Assert.Equal("1.00", frmMain.txtFIRM.Text)
                Assert.Equal("230400", frmMain.txtSerialSpeed.Text)
                Assert.Equal(20, Module1.intButtonDownThresholds(5))
                Assert.True(frmMain.chkChannel3Installed.Checked)
                ' Key codes 30 and 34 are the keys "1" and "5".
                Assert.Equal({"1", "5"}, {frmMain.cboCHB0.Text, frmMain.cboCHB4.Text})
            End Sub)
        ' After Disconnect, the same button reads Connect again and the global flag is cleared.
        UiThread.Run(Sub() frmMain.cmdDisconnect.PerformClick())
        UiThread.Run(
            Sub()
                Assert.True(frmMain.ledNotConnected.Value)
                Assert.False(Module1.booCOMPortOrJALROTECConnected)
                Assert.Equal("&Connect", frmMain.cmdCheckSettings.Text)
                ' A name that opens no port, so the Connect click must fail with a message instead
                ' of connecting.
                frmMain.cboCOMPort.Text = "/dev/ttyUSB_none"
                frmMain.cmdCheckSettings.PerformClick()
            End Sub)
        Assert.True(UiThread.WaitFor(Function() UiThread.MessagesShown().Contains("Cannot open COM port: /dev/ttyUSB_none"), 10), UiThread.MessagesShown())
        Connect()
        ' Reset COM port closes the port and clears the connected LED. The following Connect
        ' reopens it, so later tests find the pad connected.
        UiThread.Run(Sub() frmMain.ResetCOMPortToolStripMenuItem.PerformClick())
        UiThread.Run(Sub() Assert.False(frmMain.comPort.IsOpen Or frmMain.ledConnected.Value))
        Connect()
    End Sub

    <Fact>
    Public Sub J3_ForceModeShowsAPressOnItsButton()
        ' Each menu item is clicked only when unchecked, because PerformClick toggles it and would
        ' otherwise turn a mode off that an earlier test left on.
        Connect()
        UiThread.Run(
            Sub()
                If Not frmMain.PressureToolStripMenuItem.Checked Then frmMain.PressureToolStripMenuItem.PerformClick()
                If Not frmMain.IndividualButtonLogsToolStripMenuItem.Checked Then frmMain.IndividualButtonLogsToolStripMenuItem.PerformClick()
                frmMain.ToolStripButton1.PerformClick()
            End Sub)
        PadStandIn.Send("press 2 850 600")
        ' On timeout the message shows the received buffer, the box, the channel's base-10 value
        ' and the last command, to tell a parse failure from a missing reply.
        Assert.True(UiThread.WaitFor(Function() Val(frmMain.txtM2.Text) >= 849, 10), UiThread.Run(Function() Module1.strBufferCompleteData & "|" & frmMain.txtM2.Text & "|" & Module1.intBase10B2 & "|" & Module1.strLastCommandSent))
        ' Either the switch is still on or the press has already ended and filled its release box.
        ' Both show that the press was seen.
        Assert.True(UiThread.WaitFor(Function() frmMain.swiButton2.Value Or frmMain.txtU2.Text <> "", 5))
        UiThread.Run(
            Sub()
                ' Turning 850 and 851 into 849 lets a single Contains accept any of the three
                ' values.
                Assert.Contains("849", frmMain.txtButton2Data.Text.Replace("850", "849").Replace("851", "849"))
                frmMain.cmdButton2Copy.PerformClick()
                Assert.Contains("849", Clipboard.GetText().Replace("850", "849").Replace("851", "849"))
                ' The cutoff box sets the streaming timer's interval in milliseconds, so 150 gives
                ' a 150 ms interval.
                frmMain.txtStreamCutoff.Text = "150"
                frmMain.cmdStreamCutoff.PerformClick()
                Assert.Equal(150, frmMain.tmrButtonStreaming.Interval)
                ' An empty box keeps the cutoff.
                frmMain.txtStreamCutoff.Text = ""
                frmMain.cmdStreamCutoff.PerformClick()
                Assert.Equal(150, frmMain.tmrButtonStreaming.Interval)
            End Sub)
        ' The release box fills only once the cutoff timer has ended the press. The failure
        ' message shows the down value, the maximum and the switch state.
        Assert.True(UiThread.WaitFor(Function() frmMain.txtU2.Text <> "", 10), UiThread.Run(Function() frmMain.txtD2.Text & "|" & frmMain.txtM2.Text & "|" & frmMain.swiButton2.Value))
        UiThread.Run(
            Sub()
                ' Clear empties both the maximum and the logged data, so their joined text is
                ' empty.
                frmMain.cmdClear.PerformClick()
                Assert.Equal("", frmMain.txtM2.Text & frmMain.txtButton2Data.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub J4_RecordWritesHeaderSamplesAndEnd()
        Connect()
        ' A fixed name in the temp folder. Each run overwrites it, and it is read back once
        ' recording stops.
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "quarorix-j4.psl")
        UiThread.lstMessages.Clear()
        UiThread.Run(
            Sub()
                ' With the filename empty, the first Record click can only show the "choose a
                ' file" message checked below. Recording starts with the second click, once the
                ' name is set.
                Module1.strRecordPSLFilename = ""
                frmMain.ToolStripButtonRecordFile.PerformClick()
                frmMain.ToolStripButton1.PerformClick()
                Module1.strRecordPSLFilename = strFile
                frmMain.ToolStripButtonRecordFile.PerformClick()
            End Sub)
        Assert.Contains("Please choose Choose Pressure Sensitive Log File before clicking on record.", UiThread.MessagesShown())
        PadStandIn.Send("press 4 640 300")
        ' Samples are collected for 1.5 s, which must yield more than 50 lines.
        Threading.Thread.Sleep(1500)
        UiThread.Run(Sub() frmMain.ToolStripButtonStopFile.PerformClick())
        ' Stop writes the closing [END] line. The wait lasts until it is in the file, so the lines
        ' read next are complete.
        Assert.True(UiThread.WaitFor(Function() File.ReadAllText(strFile).Contains("[END]"), 10))
        Dim strLines() As String = File.ReadAllLines(strFile)
        Assert.Equal({"[Model]", "QUARORIX-5", "[Buttons Installed]", "True, True, True, True, True"}, strLines.Take(4).ToArray())
        Dim intStart As Integer = Array.IndexOf(strLines, "[START]")
        ' These are the lines between [START] and the closing line: with 10 lines and [START] at
        ' index 5, Skip(6).Take(3) gives indexes 6 to 8 and leaves out [END] at index 9.
        Dim strSamples() As String = strLines.Skip(intStart + 1).Take(strLines.Length - intStart - 2).ToArray()
        Assert.Equal("[END]", strLines.Last())
        Assert.True(strSamples.Length > 50)
        ' Each sample holds channel 1, a millisecond timestamp, a number, five two-character
        ' base-71 forces in '0' to 'v' (48 + 0 to 48 + 70), and a TTL status digit from 0 to 3.
        Assert.Matches("^1,\d{4}/\d\d/\d\d \d\d:\d\d:\d\d\.\d{3},[0-9.E-]+,[0-v]{10}[0-3]$", strSamples(0))
        ' Button 4's pair starts at offset 6, after two characters each for buttons 1 to 3. A
        ' force of 640 is 9 × 71 + 1, written "91".
        Assert.InRange(strSamples.Max(Function(l) Module1.ToWeight(l.Split(","c)(3).Substring(6, 2))), 639, 641)
    End Sub

    <Fact>
    Public Sub J5_RunnerStartsAndStopsRecordingAsItsFileSays()
        Connect()
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "quarorix-j5.psl")
        ' The runner looks for this file in the program's startup folder.
        Dim strRunner As String = Path.Combine(Application.StartupPath, "QUARORIX_runner.txt")
        ' A leftover runner file could start recording before the test is ready, and an old log
        ' would mix into the lines read at the end.
        File.Delete(strFile)
        File.Delete(strRunner)
        UiThread.lstMessages.Clear()
        Try
            ' Until its file is there, the runner waits.
            UiThread.Run(Sub() frmMain.ToolStripButtonRunner.PerformClick())
            ' While its file is missing, the runner must wait silently, so no message may appear
            ' in these 1.5 s.
            Threading.Thread.Sleep(1500)
            Assert.Equal("", UiThread.MessagesShown())
            ' The runner file's first line names the log, and the second says whether to record.
            File.WriteAllText(strRunner, strFile & vbCrLf & "True" & vbCrLf)
            Assert.True(UiThread.WaitFor(Function() Module1.booPSLFileRecording, 10))
            Assert.Equal("Runner mode", UiThread.Run(Function() frmMain.txtMode.Text))
            PadStandIn.Send("press 5 300 200")
            Threading.Thread.Sleep(1000)
            ' The same file with False on its second line stops the recording.
            File.WriteAllText(strRunner, strFile & vbCrLf & "False" & vbCrLf)
            Assert.True(UiThread.WaitFor(Function() Not Module1.booPSLFileRecording, 10))
            ' A second click turns runner mode off again.
            UiThread.Run(Sub() frmMain.ToolStripButtonRunner.PerformClick())
        Finally
            ' Removed even on failure, so a runner started later finds no stale instructions.
            File.Delete(strRunner)
        End Try
        Dim strLines() As String = File.ReadAllLines(strFile)
        Assert.Equal("[Model]", strLines(0))
        Assert.Contains("[START]", strLines)
        Assert.Equal("[END]", strLines.Last())
    End Sub

    <Fact>
    Public Sub J6_TerminalSendsTypedCommandsAndShowsTheReplies()
        Connect()
        UiThread.lstMessages.Clear()
        UiThread.Run(
            Sub()
                ' Streaming is stopped and the receive box emptied before the test. With all
                ' received data shown, the replies appear in the box.
                frmMain.ToolStripButtonStop.PerformClick()
                frmMain.cmdClearReceive.PerformClick()
                frmMain.ShowAllReceivedRXDataToolStripMenuItem.Checked = True
                frmMain.txtSend2.Text = "CONN"
                ' Button1 sends the typed command. The second command goes out through the Enter
                ' key handler instead.
                frmMain.Button1.PerformClick()
                frmMain.txtSend2.Text = "FIRM"
                ' OnKeyDown is protected, so reflection raises the box's KeyDown as a real Enter
                ' press would.
                Dim mtdKeyDown = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                mtdKeyDown.Invoke(frmMain.txtSend2, {New KeyEventArgs(Keys.Enter)})
            End Sub)
        ' JALROTEC is in the CONN reply and 1.00 in the FIRM reply, so both commands must have
        ' been answered.
        Assert.True(UiThread.WaitFor(Function() frmMain.rtbSerialReceived.Text.Contains("1.00") And frmMain.rtbSerialReceived.Text.Contains("JALROTEC"), 10))
        UiThread.Run(
            Sub()
                ' Sending clears the typed command.
                Assert.Equal("", frmMain.txtSend2.Text)
                ' The loop has put the caret after the last line break, where Mono's SelectAll selects nothing.
                Clipboard.SetText("-")
                ' With "-" put on the clipboard just before, equality holds only if the copy
                ' button wrote the received text.
                frmMain.cmdCopySerialReceived.PerformClick()
                Assert.Equal(frmMain.rtbSerialReceived.Text, Clipboard.GetText())
                frmMain.cmdClearReceive.PerformClick()
                Assert.Equal("", frmMain.rtbSerialReceived.Text)
                frmMain.ShowAllReceivedRXDataToolStripMenuItem.Checked = False
            End Sub)
        ' The FIRM reply also raises this message.
        Assert.Contains("QUARORIX Firmware Ver: 1.00", UiThread.MessagesShown())
    End Sub

    <Fact>
    Public Sub J7_PadQueriesShowModelFirmwareAndCopyTheSettings()
        Connect()
        UiThread.lstMessages.Clear()
        UiThread.Run(
            Sub()
                frmMain.ModelToolStripMenuItem.PerformClick()
            End Sub)
        Assert.True(UiThread.WaitFor(Function() UiThread.MessagesShown().Contains("QUARORIX Model: QUARORIX-5"), 10), UiThread.MessagesShown())
        UiThread.Run(Sub() frmMain.FirmwareToolStripMenuItem.PerformClick())
        Assert.True(UiThread.WaitFor(Function() UiThread.MessagesShown().Contains("QUARORIX Firmware Ver: 1.00"), 10), UiThread.MessagesShown())
        UiThread.Run(Sub() frmMain.CopyAllSettingsToClipboardToolStripMenuItem.PerformClick())
        ' The flag goes false once the settings reply has been copied, so the clipboard read
        ' afterwards holds it.
        Assert.True(UiThread.WaitFor(Function() Not Module1.booCopyGSETtoClipboard, 10))
        Dim strCopied As String = UiThread.Run(Function() Clipboard.GetText())
        Assert.Contains("MODL=QUARORIX-5", strCopied)
        Assert.Contains("DBT4=20", strCopied)
        ' STOP ends the settings reply, so the whole reply was copied.
        Assert.Contains("STOP", strCopied)
        UiThread.Run(
            Sub()
                frmMain.ShowAllReceivedRXDataToolStripMenuItem.PerformClick()
                ' The box is emptied so that the wait below passes only once a new settings read
                ' has filled it.
                frmMain.txtTAR0.Text = ""
                frmMain.cmdGetSettingsFromQUARORIX.PerformClick()
            End Sub)
        Assert.True(UiThread.WaitFor(Function() frmMain.txtTAR0.Text <> "", 10))
    End Sub

    <Fact>
    Public Sub J8_KeyboardPreviewLightsThePressedKey()
        ' OnKeyDown and OnKeyUp are protected and are invoked through reflection on the form, as a
        ' key press would.
        Dim mtdKey = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim mtdKeyUp = GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        UiThread.Run(
            Sub()
                frmMain.Show()
                ' With the preview off, a key press leaves Button1's color unchanged.
                mtdKey.Invoke(frmMain, {New KeyEventArgs(Keys.Q)})
                Assert.Equal(Control.DefaultBackColor, frmMain.Button1.BackColor)
                frmMain.KeyboardHIDPreviewToolStripMenuItem.PerformClick()
                mtdKey.Invoke(frmMain, {New KeyEventArgs(Keys.Q)})
                ' Q lights Button1 and stays lit through F5. F5 only sets lblKey to its numeric
                ' key code.
                mtdKey.Invoke(frmMain, {New KeyEventArgs(Keys.F5)})
                Assert.Equal(Color.Yellow, frmMain.Button1.BackColor)
                Assert.Equal(CStr(CInt(Keys.F5)), frmMain.lblKey.Text)
                ' Releasing Q returns Button1 to the default color.
                mtdKeyUp.Invoke(frmMain, {New KeyEventArgs(Keys.Q)})
                Assert.Equal(Control.DefaultBackColor, frmMain.Button1.BackColor)
                frmMain.txtKeyBoardHID.Text = "q5"
                frmMain.cmdCopyHIDPreview.PerformClick()
                Assert.Equal("q5", Clipboard.GetText())
                frmMain.cmdClearHIDPreview.PerformClick()
                Assert.Equal("", frmMain.txtKeyBoardHID.Text)
                ' The second click turns the preview off again, so the menu is left as this test
                ' found it.
                frmMain.KeyboardHIDPreviewToolStripMenuItem.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub J9_DebugWindowShowsTheDebugLines()
        UiThread.Run(
            Sub()
                frmMain.Show()
                frmMain.GlobalDebugWindowlToolStripMenuItem.PerformClick()
                Assert.True(QUARORIX.My.MyProject.Forms.frmDebugWindow.Visible)
                ' The debug window already holds lines by the time it opens.
                Assert.Contains("Running", QUARORIX.My.MyProject.Forms.frmDebugWindow.txtDebug.Text)
                ' The toolbar Debug button turns global debugging off and closes the debug window,
                ' leaving no instance among the open forms.
                frmMain.ToolStripButtonDebug.PerformClick()
                Assert.False(Module1.booGlobalDebug)
                Assert.False(Application.OpenForms.OfType(Of frmDebugWindow)().Any())
            End Sub)
    End Sub

    <Fact>
    Public Sub J10_ProcessPriorityFollowsTheMenu()
        UiThread.Run(
            Sub()
                ' Each priority item unchecks the other. Normal is chosen last, so later tests run
                ' at normal priority.
                frmMain.HighToolStripMenuItem.PerformClick()
                Assert.Equal(ProcessPriorityClass.High, Process.GetCurrentProcess().PriorityClass)
                Assert.False(frmMain.NormalToolStripMenuItem.Checked)
                frmMain.NormalToolStripMenuItem.PerformClick()
                Assert.Equal(ProcessPriorityClass.Normal, Process.GetCurrentProcess().PriorityClass)
                Assert.False(frmMain.HighToolStripMenuItem.Checked)
            End Sub)
    End Sub

    <Fact>
    Public Sub J11_AboutAndHelpOpen()
        Dim strAbout As String = ""
        UiThread.Run(
            Sub()
                ' This timer runs on the UI thread. It reads the About box's labels and closes it
                ' 300 ms after starting, so the test needs no user and leaves no box open.
                Dim tmrClose As New System.Windows.Forms.Timer()
                tmrClose.Interval = 300
                AddHandler tmrClose.Tick,
                    Sub()
                        ' Stopped first, so the handler runs once.
                        tmrClose.Stop()
                        strAbout = QUARORIX.My.MyProject.Forms.frmAbout.lblProductName.Text & " " & QUARORIX.My.MyProject.Forms.frmAbout.lblVersion.Text
                        QUARORIX.My.MyProject.Forms.frmAbout.Close()
                    End Sub
                tmrClose.Start()
                frmMain.AboutToolStripMenuItem.PerformClick()
                frmMain.HowDoIUseTheBBTKUSBTTLModuleToolStripMenuItem.PerformClick()
                Assert.Contains("QUARORIX Manual.pdf", QUARORIX.My.MyProject.Forms.frmHelp.rtbHelp.Text)
                QUARORIX.My.MyProject.Forms.frmHelp.Close()
            End Sub)
        ' strAbout was set inside the timer's handler on the UI thread and is checked here, after
        ' Run has returned.
        Assert.Equal("QUARORIX Version 1.0.0.0", strAbout)
    End Sub

    <Fact>
    Public Sub J12_ToolbarOpensTheOtherWindows()
        UiThread.Run(
            Sub()
                ' Each window is checked visible and then closed, so no window stays open for
                ' later tests.
                frmMain.ToolStripButtonLoadFileAndDisplay.PerformClick()
                Assert.True(QUARORIX.My.MyProject.Forms.frmPSLAnalysisMDI.Visible)
                QUARORIX.My.MyProject.Forms.frmPSLAnalysisMDI.Close()
                frmMain.ToolStripButtonTimeLock.PerformClick()
                Assert.True(QUARORIX.My.MyProject.Forms.frmTimeLockMDI.Visible)
                QUARORIX.My.MyProject.Forms.frmTimeLockMDI.Close()
            End Sub)
    End Sub

End Class
