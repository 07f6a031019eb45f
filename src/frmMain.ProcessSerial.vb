' Turns text from a serial pressure device into logged rows, on-screen echoes, device status and
' per-button press readings, and also handles disconnecting and the option menu toggles. Both
' polling loops share strBuffer: each pass cuts one line-feed-terminated line off its front and
' acts on it, until the stop handler clears booProcessBuffer. What the standard loop does with a
' line depends on strLastCommandSent, which the command senders set before writing to the port.
' ToolStripButton1_Click sets it to "RUNE", so streamed lines are then decoded as five pressures
' plus a TTL status. Menu handlers flip Checked states that the loops read on every line.
Imports System.IO
Imports System.IO.Ports
Imports System.Configuration
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tears down a live connection. The connected flag is cleared first, the streaming timer is
    ''' stopped before the port closes, and every indicator goes back to its not-connected look,
    ''' with the mode LED white and the mode text "Unknown". When no connection is flagged, only a
    ''' warning box is shown and nothing is closed.
    ''' </summary>
    Private Sub cmdDisconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDisconnect.Click
        If booCOMPortOrJALROTECConnected = True Then
            booCOMPortOrJALROTECConnected = False
            Disable_Main()
            ClearAll()     'Clear all variables
            tmrButtonStreaming.Enabled = False
            comPort.Close()
            ClearAllViews()
            ledConnected.Value = False
            ledNotConnected.Value = True
            ledTTLin1.Value = False
            ledTTLin2.Value = False
            ledStreamInactive.Value = True
            ledStreamActive.Value = False
            Me.ledMode.OnColor = Color.White
            Me.ledMode.Value = True
            Me.txtMode.Text = "Unknown"
            ' The ampersand marks C as the button's keyboard access key, so after disconnecting
            ' the button offers Connect again.
            cmdCheckSettings.Text = "&Connect"
            Enable_Main()
        Else
            strMessageText = "Cannot open COM port: " & strCOMPort & vbCrLf & vbCrLf & _
                             "Confirm that the JALROTEC Pressure Sensitive URP is connected or choose another COM port."
            Call MessageBox.Show(strMessageText, "JALROTEC Pressure Sensitive URP Configuration & Test Utility", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Standard parser loop. Each pass looks for one complete line. If there is one, it is
    ''' recorded, echoed, removed from the buffer and interpreted; then the end-of-recording check
    ''' runs and DoEvents lets other handlers, including the stop button, run before the next pass.
    ''' The loop does not return on its own: it ends only when booProcessBuffer becomes False. A
    ''' partial line with no line feed stays in strBuffer until a later pass finds its line feed.
    ''' </summary>
    Public Sub ProcessSerial_Std()
        While booProcessBuffer = True
            ' InStr is 1-based and returns 0 when there is no line feed, so subtracting 1 gives
            ' the 0-based index of the line feed, or -1 when there is none. For "AB" & LF & "CD",
            ' InStr gives 3, so the index is 2 and the line is "AB". Any character before the line
            ' feed, such as a carriage return, stays part of the line.
            intStopCharPos = InStr(strBuffer, Chr(10)) - 1
            If intStopCharPos >= 0 Then
                ' The length is taken before the buffer is cut, because the cut further down
                ' computes the remainder's length from it.
                intBufferLength = Len(strBuffer)
                strBufferCompleteData = strBuffer.Substring(0, intStopCharPos)
                If booGlobalDebug = True Then
                    Debug("strBufferCompleteData (" & intBufferLength & "): " & strBufferCompleteData)
                End If

                ' Rows are written only while a recording is open and not yet stopped. Elapsed
                ' time is the performance-counter difference since Ctr1, divided by Freq and times
                ' 1000, so it is in milliseconds. With Freq 10,000,000 and a difference of
                ' 25,000,000 counts, the row shows 2500. Each row holds the sample number, the
                ' wall-clock time to the millisecond, the elapsed time and the raw line,
                ' comma-separated with no spaces.
                If booPSLFileRecording = True And booPSLFileStopped = False Then
                    QueryPerformanceCounter(Ctr2)
                    dblElapsedTime = (Ctr2 - Ctr1) / Freq * 1000
                    intRawSampleCounter = intRawSampleCounter + 1
                    datTodaysDate = Date.Now.ToString("yyyy/MM/dd HH:mm:ss.fff")
                    file.WriteLine("" & intRawSampleCounter & "," & datTodaysDate & "," & dblElapsedTime & "," & strBufferCompleteData)
                    ' Flushing after every row sends it to the file at once instead of leaving it
                    ' in the writer's buffer.
                    file.Flush()
                End If

                If ShowAllReceivedRXDataToolStripMenuItem.Checked = True Then
                    ' Appending to Text replaces the whole box content each time. The caret then
                    ' moves to the end and the box scrolls, so the newest line stays in view.
                    rtbSerialReceived.Text = rtbSerialReceived.Text & strBufferCompleteData & vbCrLf
                    rtbSerialReceived.Select(rtbSerialReceived.TextLength, 0)
                    rtbSerialReceived.ScrollToCaret()
                End If

                ' Drops the line and its line feed from the front of the buffer. Continuing the
                ' example, the length is 5, so the substring starts at index 3 and takes 5 - 2 - 1
                ' = 2 characters, leaving "CD". Everything below reads strBufferCompleteData, so
                ' the buffer is already cut before any reply is interpreted.
                strBuffer = strBuffer.Substring(intStopCharPos + 1, intBufferLength - intStopCharPos - 1)

                If strLastCommandSent = "GSET" And booGSETSTOPReceived = False Then
                    'If the command issued from the Send container at the top (not Advanced Terminal) was GSET, then append the 
                    'MCU's output until we reach the end of the response then wait for verification.
                    'This datapacket is purely for debugging and verification.
                    strGetSettings = strGetSettings & strBufferCompleteData & vbCrLf
                    ' InStr gives a 1-based position and the test needs it above 1, so "STOP"
                    ' counts only when it appears after the first character of the collected text.
                    ' Once it counts, booGSETSTOPReceived ends further collection. A pending
                    ' clipboard request is then served once and cleared.
                    intStopCharPos2 = InStr(strGetSettings, "STOP")
                    If intStopCharPos2 > 1 Then
                        booGSETSTOPReceived = True
                        If booCopyGSETtoClipboard = True Then
                            Clipboard.SetText(strGetSettings)
                            booCopyGSETtoClipboard = False
                        End If
                    End If
                End If

                ' Every complete line that arrives while MODL is the last command is stored and
                ' shown in its own message box. The FIRM block below works the same way.
                If strLastCommandSent = "MODL" Then
                    strModel = strBufferCompleteData
                    MessageBox.Show("QUARORIX Model: " & strModel, "QUARORIX Model", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                If strLastCommandSent = "FIRM" Then
                    strFirmwareVersion = strBufferCompleteData
                    MessageBox.Show("QUARORIX Firmware Ver: " & strFirmwareVersion, "Fimrware Version", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                ' A "JALROTEC" line is accepted as the connect reply whatever command was sent
                ' last.
                If strLastCommandSent = "CONN" Or strBufferCompleteData = "JALROTEC" Then
                    ' Within this block a "JALROTEC" line switches to command mode. Any other line
                    ' can reach the else branch only when CONN was the last command.
                    If strBufferCompleteData = "JALROTEC" Then
                        booAliveAndCommandMode = True
                        ledMode.OnColor = Color.Orange
                        ledMode.Value = True
                        txtMode.Text = "Command mode"
                        ' DoEvents lets the LED and mode text repaint before the modal message box
                        ' pauses the loop.
                        Application.DoEvents()
                        MessageBox.Show("Connected over serial: " & strBufferCompleteData, "JALROTEC QUARORIX Status", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        booAliveAndCommandMode = False
                        ledMode.Value = False
                        txtMode.Text = "Unknown"
                        Application.DoEvents()
                        MessageBox.Show("Not connected. Please try again: " & strBufferCompleteData, "JALROTEC QUARORIX Status", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If

                ' strLastCommandSent is set to "RUNE" by ToolStripButton1_Click, which is how
                ' streamed lines get parsed as readings. Layout: five 2-character fields at
                ' positions 1, 3, 5, 7 and 9 (Mid is 1-based), then a single TTL status character
                ' at 11. A shorter line, such as an empty line or a short reply, is no reading.
                If strLastCommandSent = "RUNE" And Len(strBufferCompleteData) >= 11 Then
                    'Take incoming 10 bytes and convert to integer value (decimal)
                    strBase71B1 = Mid(strBufferCompleteData, 1, 2)
                    ' Each two-character field is passed to ToWeight. The five results are the
                    ' pressures that the per-button thresholds are compared with below.
                    intBase10B1 = ToWeight(strBase71B1)   'Convert
                    strBase71B2 = Mid(strBufferCompleteData, 3, 2)
                    intBase10B2 = ToWeight(strBase71B2)   'Convert
                    strBase71B3 = Mid(strBufferCompleteData, 5, 2)
                    intBase10B3 = ToWeight(strBase71B3)   'Convert
                    strBase71B4 = Mid(strBufferCompleteData, 7, 2)
                    intBase10B4 = ToWeight(strBase71B4)   'Convert
                    strBase71B5 = Mid(strBufferCompleteData, 9, 2)
                    intBase10B5 = ToWeight(strBase71B5)   'Convert

                    ' Position 11 holds the TTL status character. Both LEDs are cleared first;
                    ' then 1 lights input 1, 2 lights input 2, and 3 lights both. Any other value
                    ' leaves both dark.
                    intTTLInStatus = Mid(strBufferCompleteData, 11, 1)
                    ledTTLin1.Value = False : ledTTLin2.Value = False
                    If intTTLInStatus = 1 Then
                        ledTTLin1.Value = True
                    End If
                    If intTTLInStatus = 2 Then
                        ledTTLin2.Value = True
                    End If
                    If intTTLInStatus = 3 Then
                        ledTTLin1.Value = True
                        ledTTLin2.Value = True
                    End If

                    'Operational Test only
                    If booRunnerPSLActive = False Then

                        ' The five blocks below apply the same logic to buttons 1 to 5, each
                        ' against its own entry of intButtonDownThresholds at indexes 1 to 5. A
                        ' reading strictly above the threshold counts as a pressed sample; a
                        ' reading at or below it does nothing here. Example for button 1 with
                        ' threshold 50, readouts shown and readings 60, 80, 70: 60 starts the
                        ' press and seeds the maximum, 80 raises the maximum, and 70 leaves it.
                        ' strButton1UpPressure ends as 70, the latest pressed reading.
                        If intBase10B1 > intButtonDownThresholds(1) Then
                            intButton1DataCount = intButton1DataCount + 1
                            ' The press-start block runs only when the count reaches exactly 1, so
                            ' it runs once per press until the count is set back to zero. It
                            ' raises the down flag, lights the stream LEDs, clears the logs and
                            ' readouts, and starts tmrButtonStreaming.
                            If intButton1DataCount = 1 Then
                                booButton1Down = True
                                swiButton1.Value = True
                                ledStreamActive.Value = True
                                ledStreamInactive.Value = False
                                If IndividualButtonLogsToolStripMenuItem.Checked = True Then
                                    txtButton1Data.Text = ""    'A new button press has occurred. Overwrite previous log with this new solo log.
                                End If
                                strButton1GlobalData = ""   'A new button press has occurred. Overwrite previous global log.
                                txtD1.Text = ""
                                txtM1.Text = ""
                                txtU1.Text = ""
                                If booShowButtonReadouts = True Then
                                    txtD1.Text = intBase10B1
                                End If
                                ' The maximum is seeded from the readout box, which holds the
                                ' first reading, only when readouts are shown. Otherwise the
                                ' maximum carries its earlier value into the new press.
                                If booShowButtonReadouts = True Then
                                    intButton1MaxPressure = txtD1.Text
                                End If
                                tmrButtonStreaming.Enabled = True
                            End If
                            ' Every pressed sample sets this button's inactive trigger count back
                            ' to zero.
                            intButton1StreamInactiveTriggerCount = 0
                            ' Because the test is >=, a reading equal to the current maximum also
                            ' rewrites it and the M readout.
                            If intBase10B1 >= intButton1MaxPressure Then
                                intButton1MaxPressure = intBase10B1
                                If booShowButtonReadouts = True Then
                                    txtM1.Text = intBase10B1
                                End If
                            End If
                            ' This is overwritten on every pressed sample, so it holds the latest
                            ' reading above the threshold.
                            strButton1UpPressure = intBase10B1
                            If IndividualButtonLogsToolStripMenuItem.Checked = True Then
                                txtButton1Data.Text = txtButton1Data.Text & intBase10B1 & vbCrLf
                            End If
                            ' The global log gets every pressed sample whether or not the
                            ' individual log is on; the text box is appended only when its menu
                            ' item is checked. DoEvents after each button lets the screen update
                            ' between buttons.
                            strButton1GlobalData = strButton1GlobalData & intBase10B1 & vbCrLf
                            Application.DoEvents()
                        End If

                        ' Button 2 follows the same steps as button 1, using threshold index 2 and
                        ' the button 2 fields and controls.
                        If intBase10B2 > intButtonDownThresholds(2) Then
                            intButton2DataCount = intButton2DataCount + 1
                            If intButton2DataCount = 1 Then
                                booButton2Down = True
                                swiButton2.Value = True
                                ledStreamActive.Value = True
                                ledStreamInactive.Value = False
                                If IndividualButtonLogsToolStripMenuItem.Checked = True Then
                                    txtButton2Data.Text = ""    'A new button press has occurred. Overwrite previous log with this new solo log.
                                End If
                                strButton2GlobalData = ""   'A new button press has occurred. Overwrite previous global log.
                                txtD2.Text = ""
                                txtM2.Text = ""
                                txtU2.Text = ""
                                If booShowButtonReadouts = True Then
                                    txtD2.Text = intBase10B2
                                End If
                                If booShowButtonReadouts = True Then
                                    intButton2MaxPressure = txtD2.Text
                                End If
                                tmrButtonStreaming.Enabled = True
                            End If
                            intButton2StreamInactiveTriggerCount = 0
                            If intBase10B2 >= intButton2MaxPressure Then
                                intButton2MaxPressure = intBase10B2
                                If booShowButtonReadouts = True Then
                                    txtM2.Text = intBase10B2
                                End If
                            End If
                            strButton2UpPressure = intBase10B2
                            If IndividualButtonLogsToolStripMenuItem.Checked = True Then
                                txtButton2Data.Text = txtButton2Data.Text & intBase10B2 & vbCrLf
                            End If
                            strButton2GlobalData = strButton2GlobalData & intBase10B2 & vbCrLf
                            Application.DoEvents()
                        End If

                        ' Button 3 follows the same steps, using threshold index 3.
                        If intBase10B3 > intButtonDownThresholds(3) Then
                            intButton3DataCount = intButton3DataCount + 1
                            If intButton3DataCount = 1 Then
                                booButton3Down = True
                                swiButton3.Value = True
                                ledStreamActive.Value = True
                                ledStreamInactive.Value = False
                                If IndividualButtonLogsToolStripMenuItem.Checked = True Then
                                    txtButton3Data.Text = ""    'A new button press has occurred. Overwrite previous log with this new solo log.
                                End If
                                strButton3GlobalData = ""   'A new button press has occurred. Overwrite previous global log.
                                txtD3.Text = ""
                                txtM3.Text = ""
                                txtU3.Text = ""
                                If booShowButtonReadouts = True Then
                                    txtD3.Text = intBase10B3
                                End If
                                If booShowButtonReadouts = True Then
                                    intButton3MaxPressure = txtD3.Text
                                End If
                                tmrButtonStreaming.Enabled = True
                            End If
                            intButton3StreamInactiveTriggerCount = 0
                            If intBase10B3 >= intButton3MaxPressure Then
                                intButton3MaxPressure = intBase10B3
                                If booShowButtonReadouts = True Then
                                    txtM3.Text = intBase10B3
                                End If
                            End If
                            strButton3UpPressure = intBase10B3
                            If IndividualButtonLogsToolStripMenuItem.Checked = True Then
                                txtButton3Data.Text = txtButton3Data.Text & intBase10B3 & vbCrLf
                            End If
                            strButton3GlobalData = strButton3GlobalData & intBase10B3 & vbCrLf
                            Application.DoEvents()
                        End If

                        ' Button 4 follows the same steps, using threshold index 4.
                        If intBase10B4 > intButtonDownThresholds(4) Then
                            intButton4DataCount = intButton4DataCount + 1
                            If intButton4DataCount = 1 Then
                                booButton4Down = True
                                swiButton4.Value = True
                                ledStreamActive.Value = True
                                ledStreamInactive.Value = False
                                If IndividualButtonLogsToolStripMenuItem.Checked = True Then
                                    txtButton4Data.Text = ""    'A new button press has occurred. Overwrite previous log with this new solo log.
                                End If
                                strButton4GlobalData = ""   'A new button press has occurred. Overwrite previous global log.
                                txtD4.Text = ""
                                txtM4.Text = ""
                                txtU4.Text = ""
                                If booShowButtonReadouts = True Then
                                    txtD4.Text = intBase10B4
                                End If
                                If booShowButtonReadouts = True Then
                                    intButton4MaxPressure = txtD4.Text
                                End If
                                tmrButtonStreaming.Enabled = True
                            End If
                            intButton4StreamInactiveTriggerCount = 0
                            If intBase10B4 >= intButton4MaxPressure Then
                                intButton4MaxPressure = intBase10B4
                                If booShowButtonReadouts = True Then
                                    txtM4.Text = intBase10B4
                                End If
                            End If
                            strButton4UpPressure = intBase10B4
                            If IndividualButtonLogsToolStripMenuItem.Checked = True Then
                                txtButton4Data.Text = txtButton4Data.Text & intBase10B4 & vbCrLf
                            End If
                            strButton4GlobalData = strButton4GlobalData & intBase10B4 & vbCrLf
                            Application.DoEvents()
                        End If

                        ' Button 5 follows the same steps, using threshold index 5.
                        If intBase10B5 > intButtonDownThresholds(5) Then
                            intButton5DataCount = intButton5DataCount + 1
                            If intButton5DataCount = 1 Then
                                booButton5Down = True
                                swiButton5.Value = True
                                ledStreamActive.Value = True
                                ledStreamInactive.Value = False
                                If IndividualButtonLogsToolStripMenuItem.Checked = True Then
                                    txtButton5Data.Text = "" 'A new button press has occurred. Overwrite previous log with this new solo log.
                                End If
                                strButton5GlobalData = ""   'A new button press has occurred. Overwrite previous global log.
                                txtD5.Text = ""
                                txtM5.Text = ""
                                txtU5.Text = ""
                                If booShowButtonReadouts = True Then
                                    txtD5.Text = intBase10B5
                                End If
                                If booShowButtonReadouts = True Then
                                    intButton5MaxPressure = txtD5.Text
                                End If
                                tmrButtonStreaming.Enabled = True
                            End If
                            intButton5StreamInactiveTriggerCount = 0
                            If intBase10B5 >= intButton5MaxPressure Then
                                intButton5MaxPressure = intBase10B5
                                If booShowButtonReadouts = True Then
                                    txtM5.Text = intBase10B5
                                End If
                            End If
                            strButton5UpPressure = intBase10B5
                            If IndividualButtonLogsToolStripMenuItem.Checked = True Then
                                txtButton5Data.Text = txtButton5Data.Text & intBase10B5 & vbCrLf
                            End If
                            strButton5GlobalData = strButton5GlobalData & intBase10B5 & vbCrLf
                            Application.DoEvents()
                        End If

                    End If   'Operational Test only -- booRunnerPSLActive = False

                End If

            End If  'intStopCharPos >= 0 Then


            ' This check runs on every pass, even when no complete line was found, so a stop
            ' request closes the file on the next pass. "[END]" marks the end of the rows.
            ' Clearing booPSLFileRecording makes this block run only once per recording.
            If booPSLFileRecording = True And booPSLFileStopped = True Then
                file.WriteLine("[END]")
                file.Flush()
                file.Close()
                booPSLFileRecording = False
            End If
            ' Without this call the loop would hold the UI thread, and the stop button and other
            ' handlers could not run.
            Application.DoEvents()
        End While
    End Sub

    Public Sub ProcessSerial_Std_PRE_AD_CONV()
    End Sub

    ''' <summary>
    ''' Raw parser. It splits lines the same way as ProcessSerial_Std, but each line is only
    ''' recorded and echoed, with no interpretation of replies or readings. Recording here follows
    ''' the RAW flags.
    ''' </summary>
    Public Sub ProcessSerial_Raw()
        While booProcessBuffer = True
            intStopCharPos = InStr(strBuffer, Chr(10)) - 1
            ' As in the standard parser, every line is taken, an empty one too.
            If intStopCharPos >= 0 Then
                intBufferLength = Len(strBuffer)
                strBufferCompleteData = strBuffer.Substring(0, intStopCharPos)
                If booGlobalDebug = True Then
                    Debug("strBufferCompleteData (" & intBufferLength & "): " & strBufferCompleteData)
                End If

                If booRAWFileRecording = True And booRAWFileStopped = False Then
                    QueryPerformanceCounter(Ctr2)
                    dblElapsedTime = (Ctr2 - Ctr1) / Freq * 1000
                    intRawSampleCounter = intRawSampleCounter + 1
                    ' Unlike the standard log, the timestamp here has whole seconds only, and the
                    ' fields are separated by a comma and a space.
                    datTodaysDate = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
                    file.WriteLine("" & intRawSampleCounter & ", " & datTodaysDate & ", " & dblElapsedTime & ", " & strBufferCompleteData)
                    file.Flush()
                End If

                If ShowAllReceivedRXDataToolStripMenuItem.Checked = True Then
                    rtbSerialReceived.Text = rtbSerialReceived.Text & strBufferCompleteData & vbCrLf
                    rtbSerialReceived.Select(rtbSerialReceived.TextLength, 0)
                    rtbSerialReceived.ScrollToCaret()
                End If

                strBuffer = strBuffer.Substring(intStopCharPos + 1, intBufferLength - intStopCharPos - 1)

            End If

            ' The same closing step as in the standard loop, driven by the RAW flags.
            If booRAWFileRecording = True And booRAWFileStopped = True Then
                file.WriteLine("[END]")
                file.Flush()
                file.Close()
                booRAWFileRecording = False
            End If
            Application.DoEvents()
        End While
    End Sub

    ''' <summary>
    ''' Picks the parser from the combo text. The call holds this handler until the chosen loop
    ''' ends, and any other combo text runs neither loop.
    ''' </summary>
    Private Sub cmdProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ToolStripComboRaw.Text = "Standard" Then
            ProcessSerial_Std()
        End If
        If ToolStripComboRaw.Text = "Raw Serial to CSV" Then
            ProcessSerial_Raw()
        End If
    End Sub

    Private Sub cmdStopProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The running loop sees the cleared flag at its next While test, after it finishes the
        ' pass it is on.
        booProcessBuffer = False
        Application.DoEvents()
    End Sub
    'End processing buffer    

    Private Sub cmdCopySerialReceived_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopySerialReceived.Click
        Dim strReceiveData1 As String
        ' Selecting all the text and reading SelectedText gets the whole box content.
        rtbSerialReceived.Select(0, rtbSerialReceived.TextLength)
        strReceiveData1 = rtbSerialReceived.SelectedText
        ' Clipboard.SetText throws on an empty string, so an empty box copies nothing.
        If strReceiveData1 = "" Then
        Else
            Clipboard.SetText(strReceiveData1, TextDataFormat.Text)
            rtbSerialReceived.DeselectAll()
            rtbSerialReceived.Focus()
        End If
    End Sub

    Private Sub cmdTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckDrivers()
    End Sub

    ''' <summary>
    ''' Switches the device to streaming by sending a blank line, "X", a longer pause, another blank
    ''' line, then "RUNE", each followed by the send delay. Setting strLastCommandSent to "RUNE" is
    ''' what makes ProcessSerial_Std decode later lines as readings. booSentFromTerminal is set True
    ''' with each named command. Focus moves to txtKeyBoardHID and Enable_Main runs in both
    ''' branches.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If booCOMPortOrJALROTECConnected = True Then
            Disable_Main()
            Wait(100)

            txtSend2.Text = ""
            ' With an empty text box, only CR LF is written, so a bare blank line goes out before
            ' X.
            WriteCOM("" & txtSend2.Text & vbCrLf)
            Application.DoEvents()
            Wait(intSerialSendDelay)

            Wait(100)
            txtSend2.Text = "X"
            booSentFromTerminal = True
            strLastCommandSent = txtSend2.Text
            WriteCOM("" & txtSend2.Text & vbCrLf)
            Wait(intSerialSendDelay)

            ' The pause after X is longer than the others before the next blank line is sent.
            Wait(1000)
            txtSend2.Text = ""
            WriteCOM("" & txtSend2.Text & vbCrLf)
            Application.DoEvents()
            Wait(intSerialSendDelay)

            Wait(100)
            txtSend2.Text = "RUNE"
            booSentFromTerminal = True
            strLastCommandSent = txtSend2.Text
            WriteCOM("" & txtSend2.Text & vbCrLf)
            Wait(intSerialSendDelay)

            txtSend2.Text = ""
            txtSend2.Focus()
            ' The LED and mode text change right after RUNE is written, without waiting for any
            ' reply.
            Me.ledMode.OnColor = Color.Lime
            Me.ledMode.Value = True
            Me.txtMode.Text = "Force mode"
            Wait(500)
        Else
            strMessageText = "Cannot open COM port: " & strCOMPort & vbCrLf & vbCrLf & _
            "Confirm that the JALROTEC Pressure Sensitive URP is connected or choose another COM port."
            Call MessageBox.Show(strMessageText, "JALROTEC Pressure Sensitive URP Configuration & Test Utility", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Me.txtKeyBoardHID.Focus()
        Enable_Main()
    End Sub

#Region "Option menu"
    ''' <summary>
    ''' Flips the check mark itself, then acts on the new state. When on, it sets booGlobalDebug,
    ''' shows and raises the debug window, and logs "Running". When off, it clears the flag so the
    ''' parsers stop writing debug lines, and closes the window.
    ''' </summary>
    Private Sub GlobalDebugWindowlToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GlobalDebugWindowlToolStripMenuItem.Click
        If GlobalDebugWindowlToolStripMenuItem.Checked = True Then
            GlobalDebugWindowlToolStripMenuItem.Checked = False
        Else
            GlobalDebugWindowlToolStripMenuItem.Checked = True
        End If
        If GlobalDebugWindowlToolStripMenuItem.Checked = True Then
            booGlobalDebug = True
            frmDebugWindow.Show()
            frmDebugWindow.BringToFront()
            Debug("Running")
        End If
        If GlobalDebugWindowlToolStripMenuItem.Checked = False Then
            booGlobalDebug = False
            frmDebugWindow.Close()
        End If
    End Sub

    ''' <summary>
    ''' Keeps chkViewAllRXData in step with the menu item. The parsers read the menu item's Checked
    ''' state to decide whether to echo lines.
    ''' </summary>
    Private Sub ShowAllReceivedRXDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowAllReceivedRXDataToolStripMenuItem.Click
        If ShowAllReceivedRXDataToolStripMenuItem.Checked = True Then
            ShowAllReceivedRXDataToolStripMenuItem.Checked = False
            chkViewAllRXData.Checked = False
        Else
            ShowAllReceivedRXDataToolStripMenuItem.Checked = True
            chkViewAllRXData.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' The warning appears only when logging is switched on. While it is on, ProcessSerial_Std
    ''' appends every pressed sample to the per-button text boxes, which keep growing until cleared.
    ''' Focus returns to txtKeyBoardHID either way.
    ''' </summary>
    Private Sub IndividualButtonLogsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndividualButtonLogsToolStripMenuItem.Click
        If IndividualButtonLogsToolStripMenuItem.Checked = True Then
            IndividualButtonLogsToolStripMenuItem.Checked = False
        Else
            IndividualButtonLogsToolStripMenuItem.Checked = True
            strMessageText = "Enabling logging can slow down processing if the logs grow over a certain size." & vbCr & vbCrLf & _
                                     "Frequently clear the logs where possible."
            Call MessageBox.Show(strMessageText, "JALROTEC Pressure Sensitive URP Configuration & Test Utility", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Me.txtKeyBoardHID.Focus()
    End Sub

    ''' <summary>
    ''' Turning counts off sets every button's count label to "n/a". Turning them on changes only
    ''' the check mark here.
    ''' </summary>
    Private Sub IndividualButtonSampleCountsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndividualButtonSampleCountsToolStripMenuItem.Click
        If IndividualButtonSampleCountsToolStripMenuItem.Checked = True Then
            IndividualButtonSampleCountsToolStripMenuItem.Checked = False
            lblButton1DataPoints.Text = "n/a"
            lblButton2DataPoints.Text = "n/a"
            lblButton3DataPoints.Text = "n/a"
            lblButton4DataPoints.Text = "n/a"
            lblButton5DataPoints.Text = "n/a"
        Else
            IndividualButtonSampleCountsToolStripMenuItem.Checked = True
        End If
        Me.txtKeyBoardHID.Focus()
    End Sub
#End Region

End Class
