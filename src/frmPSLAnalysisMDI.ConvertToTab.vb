' Converts a recorded pressure-sensitive log into a tab-delimited text file in one menu handler.
' The user picks a source log, then a destination; the handler reads the header as label/value
' line pairs in a fixed order and parses each value into form-level fields shared with the rest of
' the form. It writes those fields back as bracketed sections, then turns each raw data line into
' five button columns and two TTL flags until an "[END]" line is reached. Progress, status text
' and the window title are updated along the way, and any parse or file error drops into a single
' Catch that closes the streams and resets the UI.
Imports System.IO

Partial Public Class frmPSLAnalysisMDI
    Inherits System.Windows.Forms.Form

    'File parser variables

    Private Sub ConvertPSLFileToTabFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertPSLFileToTabFileToolStripMenuItem.Click
        Dim swTabFile As StreamWriter = Nothing
        Dim reader As StreamReader = Nothing
        Try


            Dim SaveFileDialog1 As SaveFileDialog
            Dim strDataFileCreated As String
            Dim intCharLoc As Integer
            Dim fl As String
            Dim line As String
            Dim strButtonsInstalledLine() As String
            Dim strKeyboardCharsLine() As String
            Dim strTTLEventMarkersCharsLine() As String
            Dim strTAREValueLine() As String
            Dim strCalibrationValueLine() As String
            Dim strRawData() As String
            Dim strThresholdDown() As String
            Dim strThresholdUp() As String
            Dim strPSLHeaderButtonsInstalled() As String
            Dim strPSLHeaderModel As String
            Dim strPSLHeaderDownThresholds As String
            Dim strPSLHeaderUpThresholds As String
            Dim strPSLHeaderCharsPressed As String
            Dim strPSLHeaderTareValues As String
            Dim strPSLHeaderCalibrationValues As String
            Dim strPSLHeaderEventMarkChars As String
            Dim booKeyBoardOutputsEnabled As Boolean
            Dim strPSLHeaderInfoLine As String
            Dim charString As String
            Dim intButton1Down As Integer
            Dim intButton2Down As Integer
            Dim lngLogLines As Long
            Dim lngLogLength As Long
            Dim lngLineCounter As Long

            SaveFileDialog1 = New SaveFileDialog
            fl = ""
            ' Sized to indices 0 to 5 so buttons can be addressed 1 to 5; index 0 is never used.
            ReDim strPSLHeaderButtonsInstalled(5)

            ' Form-level field shared with other code on the form; this handler only sets it and
            ' never reads it.
            lngCurrentFileReadInBytes = 809

            intCharLoc = 0

            ' OpenFileDialog is a form-level dialog, so settings made here stay on it for later
            ' use.
            With OpenFileDialog
                .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                ' When a log was opened before, start in that log's folder. For example,
                ' "C:\logs\run1.psl" minus the short name "run1.psl" gives "C:\logs\".
                If Len(strShortPSLFilename) < 1 Then
                    .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                Else
                    .InitialDirectory = Microsoft.VisualBasic.Left(strRecordPSLFilename, Len(strRecordPSLFilename) - Len(strShortPSLFilename))
                End If

                .FileName = ""
                .Filter = "Pressure Sensitive Logs (*.psl)|*.psl|All files (*.*)|*.*"

                If .ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                    lblStatusUpdate.Text = "Loading..."
                    lblStatusUpdate.Invalidate()
                    strRecordPSLFilename = .FileName
                    ' InStrRev returns the 1-based position of the last backslash, or 0 if there
                    ' is none. A nonzero value counts as True, so a path without a backslash keeps
                    ' the previous short name.
                    intCharLoc = InStrRev(strRecordPSLFilename, "\", -1, vbBinaryCompare)
                    If intCharLoc Then
                        strShortPSLFilename = Microsoft.VisualBasic.Right(strRecordPSLFilename, Len(strRecordPSLFilename) - intCharLoc)
                    End If

                    Text = "Pressure Sensitive Log Analysis - " & strShortPSLFilename

                    Dim file = My.Computer.FileSystem.GetFileInfo(strRecordPSLFilename)
                    lngLogLength = file.Length
                    ' Estimates the number of data lines for the progress bar. Long "/" yields a
                    ' Double that is rounded back into a Long, so a 1344-byte file gives (1344 -
                    ' 814) / 53 = 10.
                    lngLogLines = (lngLogLength - 814) / 53 'takes into account the header info

                    ' Lets the "Loading..." label repaint before the rest of the handler runs
                    ' synchronously on the UI thread.
                    Application.DoEvents()

                Else
                    ' Cancelling the open dialog leaves immediately, before the title is changed
                    ' or any file is touched.
                    Exit Sub
                End If
                SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                SaveFileDialog1.Filter = "Tab Delimited Files (*.txt)|*.txt|All Files (*.*)|*.*"

                ' Cancelling the save dialog skips the conversion but still falls through to the
                ' title reset after Wait(2000).
                If SaveFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                    strDataFileCreated = SaveFileDialog1.FileName
                    Text = "Pressure Sensitive Log Analysis - " & strShortPSLFilename & " --> " & strDataFileCreated

                    ' Guards against an empty file name even after the dialog returns OK.
                    If Len(strDataFileCreated) > 0 Then
                        ShowWaitCursor()
                        lblStatusUpdate.Text = "Converting..."
                        lblStatusUpdate.Invalidate()
                        ' Pumps messages so the wait cursor and the "Converting..." text show
                        ' before the long read loop starts.
                        Application.DoEvents()
                        'Set a file object to re-write everything
                        Dim fs As FileStream = New FileStream(strDataFileCreated, FileMode.Create, FileAccess.Write)
                        ' FileMode.Create replaces any existing file of that name, so the output
                        ' always starts empty.
                        swTabFile = New StreamWriter(fs)
                        reader = New StreamReader(strRecordPSLFilename)

                        'Read the Header info from the file
                        'Read Model
                        line = reader.ReadLine()
                        ' Every header item is two lines: a label, read into line and discarded,
                        ' then the value. The reads must stay in this exact order, because a
                        ' missing or extra line shifts every later value into the wrong field.
                        strPSLHeaderModel = reader.ReadLine()
                        'Read button press combination
                        line = reader.ReadLine()
                        fl = reader.ReadLine()
                        ' The comma-separated value must hold at least five entries, or indexing 0
                        ' to 4 throws into the Catch. Any extra entries are ignored, and Trim
                        ' removes the spaces left after each comma.
                        strButtonsInstalledLine = Split(fl, ",")
                        strPSLHeaderButtonsInstalled(1) = Trim(strButtonsInstalledLine(0))
                        strPSLHeaderButtonsInstalled(2) = Trim(strButtonsInstalledLine(1))
                        strPSLHeaderButtonsInstalled(3) = Trim(strButtonsInstalledLine(2))
                        strPSLHeaderButtonsInstalled(4) = Trim(strButtonsInstalledLine(3))
                        strPSLHeaderButtonsInstalled(5) = Trim(strButtonsInstalledLine(4))
                        'Read firmware version
                        line = reader.ReadLine()
                        ' Kept in a form-level field rather than a local, so the value stays
                        ' available to the rest of the form after conversion.
                        strPSLFirmwareVersion = reader.ReadLine()
                        'Read serial speed
                        line = reader.ReadLine()
                        ' Assigning the line to a numeric field relies on implicit conversion, so
                        ' non-numeric text raises an exception that ends in the Catch.
                        intSerialSpeed = reader.ReadLine()
                        'Read if always on
                        line = reader.ReadLine()
                        ' Implicit Boolean conversion accepts text such as "True" or "False"; any
                        ' other text throws into the Catch.
                        booPSLConstantlyStreamEnabled = reader.ReadLine()
                        'Read if only stream when threshold is reached is enabled
                        line = reader.ReadLine()
                        booPSLStreamOnlyWhenThresholdReachedEnabled = reader.ReadLine()
                        'Read the down threshold values
                        line = reader.ReadLine()
                        strPSLHeaderDownThresholds = reader.ReadLine()
                        strThresholdDown = Split(strPSLHeaderDownThresholds, ",")
                        ' Five entries are required; each one is converted implicitly to the
                        ' integer array slot of the same button number plus one.
                        intPSLDownThresholds(1) = strThresholdDown(0)
                        intPSLDownThresholds(2) = strThresholdDown(1)
                        intPSLDownThresholds(3) = strThresholdDown(2)
                        intPSLDownThresholds(4) = strThresholdDown(3)
                        intPSLDownThresholds(5) = strThresholdDown(4)

                        'Read the up threshold values
                        line = reader.ReadLine()
                        strPSLHeaderUpThresholds = reader.ReadLine()
                        strThresholdUp = Split(strPSLHeaderUpThresholds, ",")
                        intPSLUpThresholds(1) = strThresholdUp(0)
                        intPSLUpThresholds(2) = strThresholdUp(1)
                        intPSLUpThresholds(3) = strThresholdUp(2)
                        intPSLUpThresholds(4) = strThresholdUp(3)
                        intPSLUpThresholds(5) = strThresholdUp(4)
                        'Read TTL outputs enabled or not
                        line = reader.ReadLine()
                        booPSLTTLOutputsEnabled = reader.ReadLine()
                        'Read LED outputs enabled or not
                        line = reader.ReadLine()
                        booPSLLEDOuputsEnabled = reader.ReadLine()
                        'Read keyboard outputs enabled or not
                        line = reader.ReadLine()
                        ' Held in a local, unlike the other flags, so only the written header
                        ' keeps this value.
                        booKeyBoardOutputsEnabled = reader.ReadLine()
                        'Read keyboard debounce window
                        line = reader.ReadLine()
                        intHIDDebounceWindow = reader.ReadLine()
                        'Read keyboard characters to output when threshold reached
                        line = reader.ReadLine()
                        strPSLHeaderCharsPressed = reader.ReadLine()
                        strKeyboardCharsLine = Split(strPSLHeaderCharsPressed, ",")
                        ' Characters are stored untrimmed here and only trimmed when written back
                        ' into the header.
                        strPSLHIDCharsToOutput(1) = strKeyboardCharsLine(0)
                        strPSLHIDCharsToOutput(2) = strKeyboardCharsLine(1)
                        strPSLHIDCharsToOutput(3) = strKeyboardCharsLine(2)
                        strPSLHIDCharsToOutput(4) = strKeyboardCharsLine(3)
                        strPSLHIDCharsToOutput(5) = strKeyboardCharsLine(4)
                        'Read TTL event markers to keyboard enabled or not
                        line = reader.ReadLine()
                        booPSLTTLEventMarkersToHIDEnabled = reader.ReadLine()
                        'Read TTL keyboard characters pressed when threshold reached
                        line = reader.ReadLine()
                        strPSLHeaderEventMarkChars = reader.ReadLine()
                        strTTLEventMarkersCharsLine = Split(strPSLHeaderEventMarkChars, ",")
                        ' Only two entries are read, one per TTL input; a line with fewer than two
                        ' entries throws into the Catch.
                        strPSLHIDEventMarkCharsToOutput(1) = strTTLEventMarkersCharsLine(0)
                        strPSLHIDEventMarkCharsToOutput(2) = strTTLEventMarkersCharsLine(1)

                        'Read calibration weight
                        line = reader.ReadLine()
                        intPSLCalibrationWeight = reader.ReadLine()

                        'Read tare values for each 5 buttons
                        line = reader.ReadLine()
                        strPSLHeaderTareValues = reader.ReadLine()
                        strTAREValueLine = Split(strPSLHeaderTareValues, ",")
                        intPSLTAREValues(1) = strTAREValueLine(0)
                        intPSLTAREValues(2) = strTAREValueLine(1)
                        intPSLTAREValues(3) = strTAREValueLine(2)
                        intPSLTAREValues(4) = strTAREValueLine(3)
                        intPSLTAREValues(5) = strTAREValueLine(4)

                        'Read calibration values for each 5 buttons
                        line = reader.ReadLine()
                        strPSLHeaderCalibrationValues = reader.ReadLine()
                        strCalibrationValueLine = Split(strPSLHeaderCalibrationValues, ",")
                        intPSLCalibrationValues(1) = strCalibrationValueLine(0)
                        intPSLCalibrationValues(2) = strCalibrationValueLine(1)
                        intPSLCalibrationValues(3) = strCalibrationValueLine(2)
                        intPSLCalibrationValues(4) = strCalibrationValueLine(3)
                        intPSLCalibrationValues(5) = strCalibrationValueLine(4)

                        'Write header to txt file
                        strPSLHeaderInfoLine = "[Model]" & ControlChars.NewLine & strPSLHeaderModel
                        ' The header is written back in the same order it was read, with each
                        ' label and its value joined by NewLine inside a single WriteLine, for
                        ' example "[Model]" followed by the model on the next line.
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        strPSLHeaderInfoLine = "[Buttons Installed]"
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        ' Parsed entries are rejoined with ", " so each list section looks the
                        ' same whatever spacing the source used.
                        strPSLHeaderInfoLine = "" & strPSLHeaderButtonsInstalled(1) & ", " & strPSLHeaderButtonsInstalled(2) & ", " & strPSLHeaderButtonsInstalled(3) & ", " & strPSLHeaderButtonsInstalled(4) & ", " & strPSLHeaderButtonsInstalled(5) & ""
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        strPSLHeaderInfoLine = "[Firmware]" & ControlChars.NewLine & strPSLFirmwareVersion
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        strPSLHeaderInfoLine = "[Serial Speed]" & ControlChars.NewLine & intSerialSpeed
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        ' Concatenating a Boolean produces "True" or "False" in the output.
                        strPSLHeaderInfoLine = "[Stream Constantly]" & ControlChars.NewLine & booPSLConstantlyStreamEnabled
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        strPSLHeaderInfoLine = "[Stream When Threshold Reached]" & ControlChars.NewLine & booPSLStreamOnlyWhenThresholdReachedEnabled
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        strPSLHeaderInfoLine = "[Button Down Thresholds]"
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        strPSLHeaderInfoLine = "" & intPSLDownThresholds(1) & ", " & intPSLDownThresholds(2) & ", " & intPSLDownThresholds(3) & ", " & intPSLDownThresholds(4) & ", " & intPSLDownThresholds(5) & ""
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        strPSLHeaderInfoLine = "[Button Up Thresholds]"
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        strPSLHeaderInfoLine = "" & intPSLUpThresholds(1) & ", " & intPSLUpThresholds(2) & ", " & intPSLUpThresholds(3) & ", " & intPSLUpThresholds(4) & ", " & intPSLUpThresholds(5) & ""
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        strPSLHeaderInfoLine = "[TTL Event Mark When Threshold Reached]" & ControlChars.NewLine & booPSLTTLOutputsEnabled
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        strPSLHeaderInfoLine = "[Individual LEDS On When Threshold Reached]" & ControlChars.NewLine & booPSLLEDOuputsEnabled
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        strPSLHeaderInfoLine = "[Type Keystroke When Button Threshold Reached]" & ControlChars.NewLine & booKeyBoardOutputsEnabled
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        strPSLHeaderInfoLine = "[Keyboard Characters Debouncing Window]" & ControlChars.NewLine & intHIDDebounceWindow
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        strPSLHeaderInfoLine = "[Keyboard Characters To Type When Button Threshold Reached]"
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        strPSLHeaderInfoLine = "" & Trim(strPSLHIDCharsToOutput(1)) & ", " & Trim(strPSLHIDCharsToOutput(2)) & ", " & Trim(strPSLHIDCharsToOutput(3)) & ", " & Trim(strPSLHIDCharsToOutput(4)) & ", " & Trim(strPSLHIDCharsToOutput(5)) & ""
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        strPSLHeaderInfoLine = "[Type Keystroke For TTL Ins]" & ControlChars.NewLine & booPSLTTLEventMarkersToHIDEnabled
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        strPSLHeaderInfoLine = "[Keyboard Characters To Type When TTL In Onset]"
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        ' Only the two TTL event-mark characters are written, matching the two
                        ' read earlier.
                        strPSLHeaderInfoLine = "" & Trim(strPSLHIDEventMarkCharsToOutput(1)) & ", " & Trim(strPSLHIDEventMarkCharsToOutput(2)) & ""
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        strPSLHeaderInfoLine = "[Calibration Weight]" & ControlChars.NewLine & intPSLCalibrationWeight
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        strPSLHeaderInfoLine = "[Tare Values For Each Button]"
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        strPSLHeaderInfoLine = "" & intPSLTAREValues(1) & ", " & intPSLTAREValues(2) & ", " & intPSLTAREValues(3) & ", " & intPSLTAREValues(4) & ", " & intPSLTAREValues(5) & ""
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        strPSLHeaderInfoLine = "[Calibration Values For Each Button]"
                        swTabFile.WriteLine(strPSLHeaderInfoLine)
                        strPSLHeaderInfoLine = "" & intPSLCalibrationValues(1) & ", " & intPSLCalibrationValues(2) & ", " & intPSLCalibrationValues(3) & ", " & intPSLCalibrationValues(4) & ", " & intPSLCalibrationValues(5) & ""
                        swTabFile.WriteLine(strPSLHeaderInfoLine)

                        ' "[START]" divides the header from the table, and the next line names the
                        ' ten tab-separated columns each data row fills.
                        swTabFile.WriteLine("[START]")
                        swTabFile.WriteLine("JALROTEC QUARORIX Raw Data" & ControlChars.Tab & "PC RTC" & ControlChars.Tab & "Elapsed Windows HPC (mS)" & ControlChars.Tab & "B1 Force" & ControlChars.Tab & "B2 Force" & ControlChars.Tab & "B3 Force" & ControlChars.Tab & "B4 Force" & ControlChars.Tab & "B5 Force" & ControlChars.Tab & "TTL in 1" & ControlChars.Tab & "TTL in 2")

                        'Convert the Raw Data
                        line = reader.ReadLine()
                        Do Until line = "[END]"

                            ' The counter also counts the pass that reads "[END]", so it ends one
                            ' higher than the number of converted rows.
                            lngLineCounter = lngLineCounter + 1
                            line = reader.ReadLine
                            ' The "[END]" line itself is neither converted nor written here; the
                            ' loop condition stops on it next.
                            If line = "[END]" Then
                            Else


                                'Split the data into separated strings
                                strRawData = Split(line, ",")
                                ' The fourth comma field packs all the readings: characters 1-2,
                                ' 3-4, 5-6, 7-8 and 9-10 are the five button values, each passed
                                ' to ToWeight, and character 11 is the TTL state. These slices use
                                ' form-level fields, so their last values stay set after the loop.
                                strBase71B1 = Mid(strRawData(3), 1, 2)
                                intBase10B1 = ToWeight(strBase71B1)

                                strBase71B2 = Mid(strRawData(3), 3, 2)
                                intBase10B2 = ToWeight(strBase71B2)

                                strBase71B3 = Mid(strRawData(3), 5, 2)
                                intBase10B3 = ToWeight(strBase71B3)


                                strBase71B4 = Mid(strRawData(3), 7, 2)
                                intBase10B4 = ToWeight(strBase71B4)


                                strBase71B5 = Mid(strRawData(3), 9, 2)
                                intBase10B5 = ToWeight(strBase71B5)

                                ' Mid is 1-based, so position 11 is the character right after the
                                ' fifth button pair.
                                charString = Mid(strRawData(3), 11, 1)


                                'Convert values in TTL state
                                If charString = "0" Then
                                    ' The TTL state digit is decoded into two flags: "0" sets
                                    ' neither, "1" sets input 1, "2" sets input 2 and "3" sets
                                    ' both.
                                    intButton1Down = 0
                                    intButton2Down = 0
                                End If


                                If charString = "1" Then
                                    intButton1Down = 1
                                    intButton2Down = 0
                                End If

                                If charString = "2" Then
                                    intButton1Down = 0
                                    intButton2Down = 1
                                End If


                                ' Any other character matches no branch, so both flags keep the
                                ' previous row's values, or 0 on the first row.
                                If charString = "3" Then
                                    intButton1Down = 1
                                    intButton2Down = 1
                                End If


                                'Write to tab delimited text file
                                strPSLHeaderInfoLine = (line & ControlChars.Tab & strRawData(1) & ControlChars.Tab & strRawData(2) & ControlChars.Tab & intBase10B1 & ControlChars.Tab & intBase10B2 & ControlChars.Tab & intBase10B3 & ControlChars.Tab & intBase10B4 & ControlChars.Tab & intBase10B5 & ControlChars.Tab & intButton1Down & ControlChars.Tab & intButton2Down)
                                ' Each row starts with the whole unconverted raw line, followed by
                                ' fields 1 and 2 as they stand, then the five converted values and
                                ' the two TTL flags. This gives ten columns in all, matching the
                                ' column header.
                                swTabFile.WriteLine(strPSLHeaderInfoLine)


                                ' Passes the running line count and the estimate from the file
                                ' size; the count can go past the estimate because that estimate
                                ' is rounded.
                                MainProgressBar(lngLineCounter, lngLogLines)

                            End If
                        Loop

                        ' Written here because the loop stopped on the source "[END]" without
                        ' copying it.
                        swTabFile.WriteLine("[END]")
                        reader.Close()
                        reader.Dispose()
                        ' Closing the writer flushes its buffered rows to disk before the file
                        ' stream is closed.
                        swTabFile.Close()
                        fs.Close()
                        ' Subtracting one removes the pass that read "[END]", so N data lines
                        ' report N samples.
                        lblStatusUpdate.Text = "Converted " & lngLineCounter - 1 & " samples"
                        ' Forces the bar to full, since the last estimated fraction may fall short
                        ' of 100.
                        prgProgressBar.Value = 100
                        prgProgressBar.Invalidate()
                        Application.DoEvents()
                        ' Hands the visible bar over to tmrHideProgressBar instead of clearing it
                        ' here.
                        tmrHideProgressBar.Enabled = True

                        ShowCursor()

                    End If
                End If

                ' Reached whether or not a file was converted. After Wait(2000) the title loses
                ' the file names added earlier.
                Wait(2000)
                Text = "Pressure Sensitive Log Analysis"
                Application.DoEvents()
            End With
        Catch ex As Exception
            ' Any malformed header value, short data line or locked file lands here. The progress
            ' bar and status are reset so the form is ready for another try. Closing the writer
            ' keeps what was converted and closes the file stream with it.
            If swTabFile IsNot Nothing Then swTabFile.Close()
            ' Both objects start as Nothing, so these checks cover failures that happen before
            ' either stream exists.
            If reader IsNot Nothing Then reader.Close()
            ' The message includes the exception text and stack trace. The button the user picks
            ' is not used.
            MessageBox.Show("Cannot convert PSL file. File may be be corrupt, not the correct version for this software or locked. Please try another file." & vbCrLf & vbCrLf & "Error message:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & ex.StackTrace & "", "Pressure Sensitive Log Analysis", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            ShowCursor()
            ' Status, cursor and progress are set back to their idle state so another conversion
            ' can start at once.
            lblStatusUpdate.Text = "Ready"
            lblStatusUpdate.Invalidate()
            prgProgressBar.Value = 0
            prgProgressBar.Invalidate()
            tmrHideProgressBar.Enabled = True
            Exit Sub
        End Try


    End Sub


End Class
