' Handles the main form's view toggles, its text panes and the recording of pressure logs. Each
' handler mostly flips a menu check and a matching form-level flag, so the flag and its check mark
' always change together. Recording takes three clicks in order: SaveAsPSLFile picks
' strRecordPSLFilename, then the record button writes a sectioned header to that file and sets
' booPSLFileRecording, and then the stop button disables tmrRunner and sets booPSLFileStopped. The
' stop-command button sends "X" over the serial link, waits, and then flushes the buffers before
' showing command mode. Most file and serial actions require booCOMPortOrJALROTECConnected and
' otherwise show the same "Cannot open COM port" warning.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles the keyboard HID preview by flipping the menu check by hand. Focus moves to
    ''' txtKeyBoardHID first, so keystrokes go to the preview box whichever way the toggle goes.
    ''' </summary>
    Private Sub KeyboardHIDPreviewToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles KeyboardHIDPreviewToolStripMenuItem.Click
        txtKeyBoardHID.Focus()
        If KeyboardHIDPreviewToolStripMenuItem.Checked = True Then
            KeyboardHIDPreviewToolStripMenuItem.Checked = False
            booKeyboardHIDPreview = False
            ' Turning the preview off resets every one of Button1 through Button105 to the default
            ' background, in the irregular order listed, so no highlight is left behind. A new
            ' button that the preview colours must be added to this list, or it keeps its colour
            ' after the preview is switched off.
            Button28.BackColor = Control.DefaultBackColor
            Button29.BackColor = Control.DefaultBackColor
            Button30.BackColor = Control.DefaultBackColor
            Button31.BackColor = Control.DefaultBackColor
            Button32.BackColor = Control.DefaultBackColor
            Button33.BackColor = Control.DefaultBackColor
            Button34.BackColor = Control.DefaultBackColor
            Button35.BackColor = Control.DefaultBackColor
            Button36.BackColor = Control.DefaultBackColor
            Button37.BackColor = Control.DefaultBackColor
            Button1.BackColor = Control.DefaultBackColor
            Button2.BackColor = Control.DefaultBackColor
            Button3.BackColor = Control.DefaultBackColor
            Button4.BackColor = Control.DefaultBackColor
            Button5.BackColor = Control.DefaultBackColor
            Button6.BackColor = Control.DefaultBackColor
            Button7.BackColor = Control.DefaultBackColor
            Button8.BackColor = Control.DefaultBackColor
            Button9.BackColor = Control.DefaultBackColor
            Button10.BackColor = Control.DefaultBackColor
            Button11.BackColor = Control.DefaultBackColor
            Button12.BackColor = Control.DefaultBackColor
            Button13.BackColor = Control.DefaultBackColor
            Button14.BackColor = Control.DefaultBackColor
            Button15.BackColor = Control.DefaultBackColor
            Button16.BackColor = Control.DefaultBackColor
            Button17.BackColor = Control.DefaultBackColor
            Button18.BackColor = Control.DefaultBackColor
            Button19.BackColor = Control.DefaultBackColor
            Button20.BackColor = Control.DefaultBackColor
            Button21.BackColor = Control.DefaultBackColor
            Button22.BackColor = Control.DefaultBackColor
            Button23.BackColor = Control.DefaultBackColor
            Button24.BackColor = Control.DefaultBackColor
            Button25.BackColor = Control.DefaultBackColor
            Button26.BackColor = Control.DefaultBackColor
            Button27.BackColor = Control.DefaultBackColor
            Button38.BackColor = Control.DefaultBackColor
            Button39.BackColor = Control.DefaultBackColor
            Button40.BackColor = Control.DefaultBackColor
            Button41.BackColor = Control.DefaultBackColor
            Button42.BackColor = Control.DefaultBackColor
            Button43.BackColor = Control.DefaultBackColor
            Button44.BackColor = Control.DefaultBackColor
            Button45.BackColor = Control.DefaultBackColor
            Button46.BackColor = Control.DefaultBackColor
            Button47.BackColor = Control.DefaultBackColor
            Button48.BackColor = Control.DefaultBackColor
            Button49.BackColor = Control.DefaultBackColor
            Button52.BackColor = Control.DefaultBackColor
            Button50.BackColor = Control.DefaultBackColor
            Button51.BackColor = Control.DefaultBackColor
            Button53.BackColor = Control.DefaultBackColor
            Button54.BackColor = Control.DefaultBackColor
            Button55.BackColor = Control.DefaultBackColor
            Button56.BackColor = Control.DefaultBackColor
            Button57.BackColor = Control.DefaultBackColor
            Button58.BackColor = Control.DefaultBackColor
            Button59.BackColor = Control.DefaultBackColor
            Button60.BackColor = Control.DefaultBackColor
            Button61.BackColor = Control.DefaultBackColor
            Button62.BackColor = Control.DefaultBackColor
            Button63.BackColor = Control.DefaultBackColor
            Button65.BackColor = Control.DefaultBackColor
            Button66.BackColor = Control.DefaultBackColor
            Button67.BackColor = Control.DefaultBackColor
            Button68.BackColor = Control.DefaultBackColor
            Button69.BackColor = Control.DefaultBackColor
            Button70.BackColor = Control.DefaultBackColor
            Button71.BackColor = Control.DefaultBackColor
            Button72.BackColor = Control.DefaultBackColor
            Button73.BackColor = Control.DefaultBackColor
            Button74.BackColor = Control.DefaultBackColor
            Button75.BackColor = Control.DefaultBackColor
            Button76.BackColor = Control.DefaultBackColor
            Button77.BackColor = Control.DefaultBackColor
            Button64.BackColor = Control.DefaultBackColor
            Button81.BackColor = Control.DefaultBackColor
            Button82.BackColor = Control.DefaultBackColor
            Button83.BackColor = Control.DefaultBackColor
            Button84.BackColor = Control.DefaultBackColor
            Button85.BackColor = Control.DefaultBackColor
            Button86.BackColor = Control.DefaultBackColor
            Button78.BackColor = Control.DefaultBackColor
            Button79.BackColor = Control.DefaultBackColor
            Button80.BackColor = Control.DefaultBackColor
            Button87.BackColor = Control.DefaultBackColor
            Button88.BackColor = Control.DefaultBackColor
            Button89.BackColor = Control.DefaultBackColor
            Button90.BackColor = Control.DefaultBackColor
            Button91.BackColor = Control.DefaultBackColor
            Button92.BackColor = Control.DefaultBackColor
            Button93.BackColor = Control.DefaultBackColor
            Button94.BackColor = Control.DefaultBackColor
            Button95.BackColor = Control.DefaultBackColor
            Button96.BackColor = Control.DefaultBackColor
            Button97.BackColor = Control.DefaultBackColor
            Button98.BackColor = Control.DefaultBackColor
            Button99.BackColor = Control.DefaultBackColor
            Button100.BackColor = Control.DefaultBackColor
            Button101.BackColor = Control.DefaultBackColor
            Button102.BackColor = Control.DefaultBackColor
            Button103.BackColor = Control.DefaultBackColor
            Button104.BackColor = Control.DefaultBackColor
            Button105.BackColor = Control.DefaultBackColor
        Else
            ' Turning the preview on only sets the check and booKeyboardHIDPreview. No button
            ' colours change at this point.
            KeyboardHIDPreviewToolStripMenuItem.Checked = True
            booKeyboardHIDPreview = True
        End If
    End Sub

    ''' <summary>
    ''' Flips the debug menu check first and then reads its new state twice. Because both tests run
    ''' after the flip, exactly one of the two blocks runs on each click.
    ''' </summary>
    Private Sub ToolStripButtonDebug_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonDebug.Click
        If GlobalDebugWindowlToolStripMenuItem.Checked = True Then
            GlobalDebugWindowlToolStripMenuItem.Checked = False
        Else
            GlobalDebugWindowlToolStripMenuItem.Checked = True
        End If
        If GlobalDebugWindowlToolStripMenuItem.Checked = True Then
            booGlobalDebug = True
            ' BringToFront after Show raises the debug window if it was already open behind other
            ' windows.
            frmDebugWindow.Show()
            frmDebugWindow.BringToFront()
        End If
        If GlobalDebugWindowlToolStripMenuItem.Checked = False Then
            booGlobalDebug = False
            frmDebugWindow.Close()
        End If
    End Sub

    ''' <summary>
    ''' Empties the HID preview box and returns focus to it so the next keystrokes land there.
    ''' </summary>
    Private Sub cmdClearHIDPreview_Click(sender As System.Object, e As System.EventArgs) Handles cmdClearHIDPreview.Click
        txtKeyBoardHID.SelectAll()
        txtKeyBoardHID.Text = ""
        txtKeyBoardHID.Focus()
    End Sub

    ''' <summary>
    ''' Copies the whole HID preview text to the clipboard. The early exit on an empty box matters
    ''' because Clipboard.SetText throws on an empty string. On that path the text stays selected
    ''' and focus does not move.
    ''' </summary>
    Private Sub cmdCopyHIDPreview_Click(sender As System.Object, e As System.EventArgs) Handles cmdCopyHIDPreview.Click
        txtKeyBoardHID.SelectAll()
        Dim strSelectedText As String = txtKeyBoardHID.SelectedText
        If strSelectedText = "" Then
            Exit Sub
        End If
        Clipboard.SetText(strSelectedText, TextDataFormat.Text)
        txtKeyBoardHID.DeselectAll()
        txtKeyBoardHID.Focus()
    End Sub

    ''' <summary>
    ''' Copies the whole transmit pane to the clipboard, following the same pattern as the HID copy,
    ''' including the empty-text guard before Clipboard.SetText.
    ''' </summary>
    Private Sub cmdCopyTX_Click(sender As System.Object, e As System.EventArgs) Handles cmdCopyTX.Click
        txtSend2.SelectAll()
        Dim strSelectedText As String = txtSend2.SelectedText
        If strSelectedText = "" Then
            Exit Sub
        End If
        Clipboard.SetText(strSelectedText, TextDataFormat.Text)
        txtSend2.DeselectAll()
        txtSend2.Focus()
    End Sub

    ''' <summary>
    ''' Clears the transmit pane along with the strBuffer and strBufferTemp accumulators, so no
    ''' partial received line survives into later output.
    ''' </summary>
    Private Sub cmdClearTX_Click(sender As System.Object, e As System.EventArgs) Handles cmdClearTX.Click
        txtSend2.SelectAll()
        txtSend2.Text = ""
        strBuffer = ""
        strBufferTemp = ""
        ' The port's input and output buffers are discarded only when the connection flag is set,
        ' because the SerialPort discard calls throw if the port is not open.
        If booCOMPortOrJALROTECConnected = True Then
            comPort.DiscardInBuffer()
            comPort.DiscardOutBuffer()
        End If
        txtSend2.Focus()
    End Sub

    ''' <summary>
    ''' Pressure graphs and individual readouts are switched together. For example, with both off,
    ''' one click turns booShowPressureGraphs and booShowButtonReadouts on and ticks both menu
    ''' items; the next click turns both off.
    ''' </summary>
    Private Sub PressureToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PressureToolStripMenuItem.Click
        If PressureToolStripMenuItem.Checked = True Then
            PressureToolStripMenuItem.Checked = False
            IndividualButtonDataToolStripMenuItem.Checked = False
            booShowButtonReadouts = False
            booShowPressureGraphs = False
        Else
            PressureToolStripMenuItem.Checked = True
            IndividualButtonDataToolStripMenuItem.Checked = True
            booShowButtonReadouts = True
            booShowPressureGraphs = True
        End If
        txtKeyBoardHID.Focus()
    End Sub

    ''' <summary>
    ''' Toggles only the readouts. booShowPressureGraphs is left alone, so readouts can be off while
    ''' graphs stay on, and the Pressure menu check can disagree with this one.
    ''' </summary>
    Private Sub IndividualButtonDataToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles IndividualButtonDataToolStripMenuItem.Click
        If IndividualButtonDataToolStripMenuItem.Checked = True Then
            IndividualButtonDataToolStripMenuItem.Checked = False
            booShowButtonReadouts = False
        Else
            IndividualButtonDataToolStripMenuItem.Checked = True
            booShowButtonReadouts = True
        End If
        txtKeyBoardHID.Focus()
    End Sub

    ''' <summary>
    ''' A log file can only be chosen while the device is connected. Otherwise the standard COM port
    ''' warning is shown and no dialog opens.
    ''' </summary>
    Private Sub ToolStripButtonChooseRecordFile_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonChooseRecordFile.Click
        'Choose Pressure Sensitive Log File For Recording
        If booCOMPortOrJALROTECConnected = True Then
            SaveAsPSLFile()
        Else
            strMessageText = "Cannot open COM port: " & strCOMPort & vbCrLf & vbCrLf & "Confirm that the JALROTEC Pressure Sensitive URP is connected or choose another COM port."
            MessageBox.Show(strMessageText, "JALROTEC Pressure Sensitive URP Configuration & Test Utility", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Asks for the pressure log path. strRecordPSLFilename is cleared before the length test, so
    ''' the dialog opens in My Documents. Cancelling the dialog leaves the name empty, and the
    ''' record button then refuses to start until a file is chosen.
    ''' </summary>
    Private Sub SaveAsPSLFile()
        Dim objSaveFileDlg As New SaveFileDialog
        strRecordPSLFilename = ""
        'Determine Save in Directory
        If Len(strRecordPSLFilename) < 1 Then
            'Default to My Documents path to save files
            objSaveFileDlg.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Else
            'Set Initial Path to the directory of the last saved file
            'Initial Path (MRU)
            objSaveFileDlg.InitialDirectory = Strings.Left(strRecordPSLFilename, Len(strRecordPSLFilename) - Len(strShortPSLFilename))
        End If

        'Set Filename for saving and allowed file extensions
        objSaveFileDlg.Filter = "Pressure Sensitive Logs (*.psl)|*.psl|All files (*.*)|*.*"

        'Show Save Dialog
        If objSaveFileDlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            'OK
            strRecordPSLFilename = objSaveFileDlg.FileName
            'Split File Filename From Path
            intLastBackslash = InStrRev(strRecordPSLFilename, "\", , CompareMethod.Binary)
            ' Splits the short name off the full path. For "C:\Logs\run1.psl" (length 16, last
            ' backslash at 8), Right takes 16-8=8 characters, giving "run1.psl". With no
            ' backslash, strShortPSLFilename keeps its previous value, and that value appears in
            ' the title.
            If intLastBackslash <> 0 Then
                strShortPSLFilename = Strings.Right(strRecordPSLFilename, Len(strRecordPSLFilename) - intLastBackslash)
            End If
            'Display Current File Being Used In Text Properties of Form Window
            Text = "JALROTEC Pressure Sensitive URP Configuration Utility - " & strShortPSLFilename
            ' booPSLFileChoosen is set only on OK. The .psl extension is offered through the
            ' filter but not enforced, since the All files entry allows any name.
            booPSLFileChoosen = True
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Stops playback or recording by disabling tmrRunner, restoring the cursor that the record
    ''' button set to AppStarting, and setting booPSLFileStopped.
    ''' </summary>
    Private Sub ToolStripButtonStopFile_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonStopFile.Click
        'Stop Pressure Sensitive Log File From Playing Back
        If booCOMPortOrJALROTECConnected = True Then
            tmrRunner.Enabled = False
            Cursor = Cursors.Default
            booPSLFileStopped = True
            Application.DoEvents()
        Else
            strMessageText = "Cannot open COM port: " & strCOMPort & vbCrLf & vbCrLf & "Confirm that the JALROTEC Pressure Sensitive URP is connected or choose another COM port."
            MessageBox.Show(strMessageText, "JALROTEC Pressure Sensitive URP Configuration & Test Utility", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Starts a recording. The device must be connected and a file must already have been chosen
    ''' with SaveAsPSLFile.
    ''' </summary>
    Private Sub ToolStripButtonRecordFile_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonRecordFile.Click
        'Start Recording Pressure Sensitive Log File
        If booCOMPortOrJALROTECConnected = True Then
            ' An empty filename means SaveAsPSLFile was never run or was cancelled, so recording
            ' is refused with a message.
            If strRecordPSLFilename = "" Then
                strMessageText = "Please choose Choose Pressure Sensitive Log File before clicking on record."
                MessageBox.Show(strMessageText, "JALROTEC Pressure Sensitive URP Configuration & Test Utility", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                ' intRawSampleCounter restarts at zero for each new recording.
                intRawSampleCounter = 0
                ' The AppStarting cursor marks the recording state. ToolStripButtonStopFile_Click
                ' is what sets it back to the default.
                Cursor = Cursors.AppStarting
                ' Append is False, so an existing file of the same name is overwritten. The writer
                ' is kept in the form-level file field so that later writes can add data lines
                ' after the header.
                file = My.Computer.FileSystem.OpenTextFileWriter(strRecordPSLFilename, False)
                'Write Current Model
                file.WriteLine("[Model]")
                ' Each header section is a bracketed name line followed by exactly one value line.
                ' Anything that reads the file must expect the sections in this order.
                file.WriteLine(txtMODL.Text)
                'Write Active Inputs
                file.WriteLine("[Buttons Installed]")
                ' Concatenating a Boolean to a string gives "True" or "False", so this line reads,
                ' for example, "True, True, False, False, False" for channels 1 to 5.
                file.WriteLine("" & chkChannel1Installed.Checked & ", " & chkChannel2Installed.Checked & ", " & chkChannel3Installed.Checked & ", " & chkChannel4Installed.Checked & ", " & chkChannel5Installed.Checked)
                'Write Firmware Version
                file.WriteLine("[Firmware]")
                file.WriteLine(txtFIRM.Text)
                'Write current serial speed
                file.WriteLine("[Serial Speed]")
                file.WriteLine(txtSerialSpeed.Text)
                'Write File Definitions
                file.WriteLine("[Stream Constantly]")
                file.WriteLine("" & chkSTRC.Checked)
                file.WriteLine("[Stream When Threshold Reached]")
                file.WriteLine("" & chkSERC.Checked)
                file.WriteLine("[Button Down Thresholds]")
                ' The thresholds come from each control's Text, so the value written is whatever
                ' the control currently displays, joined with ", " in channel order 0 to 4.
                file.WriteLine(numDBT0.Text & ", " & numDBT1.Text & ", " & numDBT2.Text & ", " & numDBT3.Text & ", " & numDBT4.Text)
                file.WriteLine("[Button Up Thresholds]")
                file.WriteLine(numUBT0.Text & ", " & numUBT1.Text & ", " & numUBT2.Text & ", " & numUBT3.Text & ", " & numUBT4.Text)
                file.WriteLine("[TTL Event Mark When Threshold Reached]")
                file.WriteLine("" & chkTTLO.Checked)
                file.WriteLine("[Individual LEDS On When Threshold Reached]")
                file.WriteLine("" & chkLEDC.Checked)
                file.WriteLine("[Type Keystroke When Button Threshold Reached]")
                file.WriteLine("" & chkHIDC.Checked)
                file.WriteLine("[Keyboard Characters Debouncing Window]")
                ' Unlike the threshold lines, this one and the calibration weight use the numeric
                ' Value instead of the displayed Text.
                file.WriteLine("" & numHIDDebounceWindow.Value)
                file.WriteLine("[Keyboard Characters To Type When Button Threshold Reached]")
                file.WriteLine(cboCHB0.Text & ", " & cboCHB1.Text & ", " & cboCHB2.Text & ", " & cboCHB3.Text & ", " & cboCHB4.Text)
                file.WriteLine("[Type Keystroke For TTL Ins]")
                file.WriteLine("" & chkTIHC.Checked)
                file.WriteLine("[Keyboard Characters To Type When TTL In Onset]")
                file.WriteLine(cboTTLIn1.Text & ", " & cboTTLIn2.Text)
                file.WriteLine("[Calibration Weight]")
                file.WriteLine("" & numCALW.Value)
                file.WriteLine("[Tare Values For Each Button]")
                file.WriteLine(txtTAR0.Text & ", " & txtTAR1.Text & ", " & txtTAR2.Text & ", " & txtTAR3.Text & ", " & txtTAR4.Text)
                file.WriteLine("[Calibration Values For Each Button]")
                file.WriteLine(txtCAL0.Text & ", " & txtCAL1.Text & ", " & txtCAL2.Text & ", " & txtCAL3.Text & ", " & txtCAL4.Text)
                'Start Data
                file.WriteLine("[START]")
                ' The [START] line marks where sample data begins. Flushing puts the complete
                ' header on disk before any sample lines are written.
                file.Flush()

                'Record Current Time
                QueryPerformanceCounter(Ctr1)
                'Start Recording
                booPSLFileRecording = True
                ' booPSLFileStopped is cleared after booPSLFileRecording is set, so a previous
                ' stop does not block the new recording.
                booPSLFileStopped = False
                ' DoEvents lets the form repaint the cursor and title before the handler returns.
                Application.DoEvents()
            End If
        Else
            strMessageText = "Cannot open COM port: " & strCOMPort & vbCrLf & vbCrLf & "Confirm that the JALROTEC Pressure Sensitive URP is connected or choose another COM port."
            MessageBox.Show(strMessageText, "JALROTEC Pressure Sensitive URP Configuration & Test Utility", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Opens the analysis window. Unlike the other file buttons, this one needs no device
    ''' connection.
    ''' </summary>
    Private Sub ToolStripButtonLoadFileAndDisplay_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonLoadFileAndDisplay.Click
        'Load Pressure Sensitive Log File For Playing Back (Analysis Form)
        frmPSLAnalysisMDI.Show()
    End Sub

    ''' <summary>
    ''' Keeps the menu item's check in step with the checkbox. The size warning appears only when
    ''' logging is switched on.
    ''' </summary>
    Private Sub chkViewAllRXData_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkViewAllRXData.CheckedChanged
        If chkViewAllRXData.Checked = False Then
            ShowAllReceivedRXDataToolStripMenuItem.Checked = False
        Else
            ShowAllReceivedRXDataToolStripMenuItem.Checked = True
            strMessageText = "Enabling logging can slow down processing if the logs grow over a certain size." & vbCr & vbCrLf & "Frequently clear the logs where possible."
            MessageBox.Show(strMessageText, "JALROTEC Pressure Sensitive URP Configuration & Test Utility", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Shows the settings form, moves it to the main form's top-left corner, and then raises it
    ''' above other windows.
    ''' </summary>
    Private Sub ToolStripButtonSettings_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonSettings.Click
        'View Global Settings
        frmSettings.Show()
        frmSettings.SetDesktopLocation(Location.X, Location.Y)
        frmSettings.BringToFront()
    End Sub

    ''' <summary>
    ''' Asks for a path for a raw data dump, following the same steps as SaveAsPSLFile but with a
    ''' .csv filter and the RAW filename fields.
    ''' </summary>
    Private Sub SaveAsDumpFile()
        'Choose File To Save Raw Manual Data Dump To
        Dim objSaveFileDlg As New SaveFileDialog
        ' Declared locally, unlike SaveAsPSLFile, which writes the form-level intLastBackslash.
        Dim intLastBackslash As Integer
        ' The name is cleared first, so the dialog opens in My Documents, and a cancel leaves
        ' strRecordRAWFilename empty.
        strRecordRAWFilename = ""
        'Determine Save in Directory
        If Len(strRecordRAWFilename) < 1 Then
            'Default to My Documents path to save files
            objSaveFileDlg.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Else
            'Set Initial Path to the directory of the last saved file
            'Initial Path (MRU)
            objSaveFileDlg.InitialDirectory = Strings.Left(strRecordRAWFilename, Len(strRecordRAWFilename) - Len(strShortRAWFilename))
        End If
        'Set Filename for saving and allowed file extensions
        objSaveFileDlg.Filter = "Raw Serial Data File (*.csv)|*.csv|All files (*.*)|*.*"

        'Show Save Dialog
        If objSaveFileDlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            'OK
            strRecordRAWFilename = objSaveFileDlg.FileName
            'Split File Filename From Path
            intLastBackslash = InStrRev(strRecordRAWFilename, "\", , CompareMethod.Binary)
            ' Works the same way as the PSL split. For example, "D:\dump.csv" gives "dump.csv".
            ' Without a backslash, strShortRAWFilename is not updated.
            If intLastBackslash <> 0 Then
                strShortRAWFilename = Strings.Right(strRecordRAWFilename, Len(strRecordRAWFilename) - intLastBackslash)
            End If
            'Display Current File Being Used In Text Properties of Form Window
            Text = "JALROTEC Pressure Sensitive URP Raw Data Dump - " & strShortRAWFilename
            ' booRAWFileChoosen is set only on OK, and the window title changes to the raw dump
            ' title.
            booRAWFileChoosen = True

            ' DoEvents lets the new window title paint right away.
            Application.DoEvents()
        End If

    End Sub
    ''' <summary>
    ''' Sends the stop command and resets the receive state so the terminal starts clean in command
    ''' mode.
    ''' </summary>
    Private Sub ToolStripButtonStop_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonStop.Click
        'Send Stop Command To Get To Terminal Mode
        'If serial delay is set too low, then the stop command may not be sent. To send out we should 
        'probably check RTS (Request to send and CTS (ready to where). That is, send out when both
        'hardware pins are high but since we are a full duplex device, and this is unlikely to occur
        'to occur frequently, it may be possible to send at low delay setting of 16 ms.
        'Result: With previous bridge, 100% fail at 16, 30% at 30, success at 100 ms
        'Result: With current bridge, 100% fail at 16, 5% at 30, success at 32 ms
        If booCOMPortOrJALROTECConnected = True Then
            ' The command goes through txtSend2 so that strLastCommandSent and booSentFromTerminal
            ' record it as a terminal command.
            txtSend2.Text = "X"
            booSentFromTerminal = True
            strLastCommandSent = txtSend2.Text
            WriteCOM("" & txtSend2.Text & vbCrLf)
            ' intSerialSendDelay has to cover transmission of the command. Per the notes above,
            ' values near 16 ms fail and about 32 ms or more succeed.
            Wait(intSerialSendDelay)
            ' The stream LEDs are switched to inactive before any reply is read. The 500 ms wait
            ' gives the device time to stop streaming.
            ledStreamInactive.Value = True
            ledStreamActive.Value = False
            Wait(500)
            ' A bare line ending follows the stop command, after another send delay.
            WriteCOM(vbCrLf)
            Wait(intSerialSendDelay)
            'Flush strings
            ReadWaiting()
            comPort.DiscardInBuffer()
            strBufferCompleteData = ""
            strBuffer = ""
            Application.DoEvents()
            ' The send box is cleared so the "X" does not stay behind as pending input.
            txtSend2.Text = ""
            txtSend2.Focus()
            ' An orange, lit mode LED with the text "Command mode" is how this form shows terminal
            ' mode.
            ledMode.OnColor = Color.Orange
            ledMode.Value = True
            txtMode.Text = "Command mode"
        Else
            ' With no connection, the mode LED is switched off before the warning is shown.
            ledMode.Value = False
            strMessageText = "Cannot open COM port: " & strCOMPort & vbCrLf & vbCrLf & "Confirm that the JALROTEC Pressure Sensitive URP is connected or choose another COM port."
            MessageBox.Show(strMessageText, "JALROTEC Pressure Sensitive URP Configuration & Test Utility", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        ' Focus returns to the HID preview box in both branches.
        txtKeyBoardHID.Focus()
    End Sub

End Class
