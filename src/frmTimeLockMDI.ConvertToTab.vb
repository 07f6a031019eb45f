Partial Public Class frmTimeLockMDI
    Inherits System.Windows.Forms.Form

    Private Sub NEW_TimelockFile()

        Dim i As Integer
        Dim strPSLLine As String
        Dim aryPSLFileLine() As String
        Dim strPSLConfig() As String
        Dim strPSLConfigTemp As String
        Dim strPSLConfigTemp2() As String
        Dim booKeyboardEnabled As Boolean
        Dim lngNumberOfSamplesInPSLFile As Long
        Dim lngFileSizeOfPSLFile As Long
        Dim dlgSaveTABFileDialog As New SaveFileDialog
        Dim B1 As Integer
        Dim strPSLHIDCharsToOutputTemp() As String
        Dim strPSLHIDEventMarkCharsToOutputTemp() As String
        Dim intTTLInput1 As Integer
        Dim intTTLInput2 As Integer
        Dim strPSLLine2 As String
        Dim strTTLInputs As String

        strPSLConfigTemp = ""
        ReDim strPSLConfig(5)

        ' The counter is module-level and is reset at the start of every conversion.
        lngPSLFileLineCounter = 0
        lngCurrentFileReadInBytes = 809
        B1 = 0

        OpenFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        If Len(strShortPSLFilename) < 1 Then
            OpenFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Else
            ' This strips the short name from the end of the full path, so "C:\Data\run.psl" minus
            ' "run.psl" leaves "C:\Data\". It relies on the short name being the tail of the full
            ' path, which is how it is set further down.
            OpenFileDialog.InitialDirectory = Strings.Left(strRecordPSLFilename, Len(strRecordPSLFilename) - Len(strShortPSLFilename))
        End If
        OpenFileDialog.FileName = ""
        OpenFileDialog.Filter = "Pressure Sensitive Logs (*.psl)|*.psl|All files (*.*)|*.*"
        If OpenFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            lblStatusUpdate.Text = "Loading..."
            lblStatusUpdate.Invalidate()
            strRecordPSLFilename = OpenFileDialog.FileName
            ' InStrRev gives the 1-based position of the last backslash. For "C:\Data\run.psl"
            ' that is 8, so Right keeps the last 15 - 8 = 7 characters, "run.psl".
            i = InStrRev(strRecordPSLFilename, "\")
            If Not (i = 0) Then
                strShortPSLFilename = Strings.Right(strRecordPSLFilename, Len(strRecordPSLFilename) - i)
            Else
                ' No "\" was found in the name
            End If
            Me.Text = "Timelock Experiment Data to QUARORIX Log File - " & strShortPSLFilename
            lngFileSizeOfPSLFile = My.Computer.FileSystem.GetFileInfo(strRecordPSLFilename).Length

            ' This sample estimate is used only as the progress bar total. The Double result is
            ' rounded when stored in a Long, so a 5,114-byte file gives (5114 - 814) / 53 = 81.13,
            ' stored as 81. If the open dialog is cancelled it stays 0.
            lngNumberOfSamplesInPSLFile = (lngFileSizeOfPSLFile - 814) / 53
            Application.DoEvents()
        Else
            Exit Sub
        End If

        dlgSaveTABFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments

        dlgSaveTABFileDialog.Filter = "Tab Delimited Files (*.txt)|*.txt|All Files (*.*)|*.*"

        If dlgSaveTABFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then

            strTABFilename = dlgSaveTABFileDialog.FileName
            Me.Text = "Timelock Experiment Data to QUARORIX Log File - " & strShortPSLFilename & " --> " & strTABFilename

            ' Now attempt to convert the PSL file to a tab delimited file (.txt)
            If Len(strTABFilename) > 0 Then

                ' Display Wait cursor instead of normal one
                ShowWaitCursor()
                ' Update the status string
                lblStatusUpdate.Text = "Converting..."
                lblStatusUpdate.Invalidate()
                Application.DoEvents()
                ' Open the .txt file 
                Dim fsTABFile As New System.IO.FileStream(strTABFilename, System.IO.FileMode.Create, System.IO.FileAccess.Write)
                Dim fileOutput As New System.IO.StreamWriter(fsTABFile)
                ' Open the .psl file 
                Dim fileContents As System.IO.StreamReader
                ' The header is read strictly by position. Each ReadLine consumes one line, mostly
                ' a label line followed by its value line, so adding or removing a line in the log
                ' shifts every later field.
                fileContents = New System.IO.StreamReader(strRecordPSLFilename)

                ' Loop through the PSL config information and save it in an array
                strPSLLine = fileContents.ReadLine  ' Should be "Timelock Experiment Data Log File"
                strPSLLine2 = fileContents.ReadLine ' Will be "Model,"
                strPSLLine = fileContents.ReadLine  ' Blank
                ' Here the label and values share one line. At least five comma-separated fields
                ' are needed, or indexing throws.
                strPSLLine = fileContents.ReadLine  ' Should begin with "Buttons Installed (1 = no, 0 = yes),"
                strPSLConfigTemp = strPSLLine ' Should end with " ,"
                strPSLConfigTemp2 = Split(strPSLConfigTemp, ",")
                strPSLConfig(1) = Trim(strPSLConfigTemp2(0))
                strPSLConfig(2) = Trim(strPSLConfigTemp2(1))
                strPSLConfig(3) = Trim(strPSLConfigTemp2(2))
                strPSLConfig(4) = Trim(strPSLConfigTemp2(3))
                strPSLConfig(5) = Trim(strPSLConfigTemp2(4))

                strPSLLine = fileContents.ReadLine  ' Should begin with "Firmware Version,"
                ' The firmware line is copied unchanged, including any trailing comma.
                strPSLFirmwareVersion = fileContents.ReadLine ' This string should end with ","
                strPSLLine = fileContents.ReadLine  ' Should begin with "Serial Speed (baud)"
                ' A non-numeric value here throws on the implicit conversion to Integer.
                intSerialSpeed = fileContents.ReadLine
                strPSLLine = fileContents.ReadLine  ' Should begin with "Stream Data Continuously When Serial Comm Opened (True=1; False=0)"
                ' A String assigned to a Boolean is converted by VB rules: "1" gives True, "0"
                ' gives False, and non-numeric text other than True/False throws. The header
                ' therefore writes True/False, not 1/0.
                booPSLConstantlyStreamEnabled = fileContents.ReadLine
                strPSLLine = fileContents.ReadLine  ' Should begin with "Stream Data Only When Threshold Reached (True=1; False=0)"
                booPSLStreamOnlyWhenThresholdReachedEnabled = fileContents.ReadLine
                ' Down thresholds
                strPSLLine = fileContents.ReadLine  ' Should begin with "Button DOWN Thresholds (B1, B2, B3, B4, B5)"
                strPSLConfigTemp = fileContents.ReadLine ' This string should end with ","
                strPSLConfigTemp2 = Split(strPSLConfigTemp, ",")
                ' These arrays are filled at indexes 1 to 5 only, and slot 0 is never used. Only
                ' the first five fields are read, so the empty field after a trailing comma is
                ' ignored. CInt throws on non-numeric text.
                intPSLDownThresholds(1) = CInt(strPSLConfigTemp2(0))
                intPSLDownThresholds(2) = CInt(strPSLConfigTemp2(1))
                intPSLDownThresholds(3) = CInt(strPSLConfigTemp2(2))
                intPSLDownThresholds(4) = CInt(strPSLConfigTemp2(3))
                intPSLDownThresholds(5) = CInt(strPSLConfigTemp2(4))
                ' Up thresholds
                strPSLLine = fileContents.ReadLine  ' Should begin with "Button UP Thresholds (B1, B2, B3, B4, B5)," 
                strPSLConfigTemp = fileContents.ReadLine ' This string should end with ","
                strPSLConfigTemp2 = Split(strPSLConfigTemp, ",")
                intPSLUpThresholds(1) = CInt(strPSLConfigTemp2(0))
                intPSLUpThresholds(2) = CInt(strPSLConfigTemp2(1))
                intPSLUpThresholds(3) = CInt(strPSLConfigTemp2(2))
                intPSLUpThresholds(4) = CInt(strPSLConfigTemp2(3))
                intPSLUpThresholds(5) = CInt(strPSLConfigTemp2(4))

                strPSLLine = fileContents.ReadLine  ' Should begin with "Output TTL Event Marks When Threshold Reached (True=1; False=0)"
                booPSLTTLOutputsEnabled = fileContents.ReadLine
                strPSLLine = fileContents.ReadLine  ' Should begin with "Turn Individual LEDs On When Threshold Reached (True=1; False=0)"
                booPSLLEDOuputsEnabled = fileContents.ReadLine
                strPSLLine = fileContents.ReadLine  ' Should begin with "Type Keystroke(s) When Button Threshold is Reached (True=1; False=0)"
                booKeyboardEnabled = fileContents.ReadLine
                strPSLLine = fileContents.ReadLine  ' Should begin with "Keyboard Debouncing Window (ms)"
                intHIDDebounceWindow = fileContents.ReadLine

                ' Keyboard HID characters to output on button down
                strPSLLine = fileContents.ReadLine  ' Should begin with "Keyboard Character(s) To Type When Button Threshold is Reached (A, Up-Arrow, Down-Arrow, Right-Arrow, Left-Arrow)"
                strPSLConfigTemp = fileContents.ReadLine ' This string should end with ","
                strPSLHIDCharsToOutputTemp = Split(strPSLConfigTemp, ",")
                ' The characters are stored untrimmed and only trimmed when written to the header.
                strPSLHIDCharsToOutput(1) = strPSLHIDCharsToOutputTemp(0)
                strPSLHIDCharsToOutput(2) = strPSLHIDCharsToOutputTemp(1)
                strPSLHIDCharsToOutput(3) = strPSLHIDCharsToOutputTemp(2)
                strPSLHIDCharsToOutput(4) = strPSLHIDCharsToOutputTemp(3)
                strPSLHIDCharsToOutput(5) = strPSLHIDCharsToOutputTemp(4)

                ' HID output on TTL Event Marker
                strPSLLine = fileContents.ReadLine      ' Should begin with "Type Keystroke(s) When TTL Events Marked (True=1; False=0)"
                booPSLTTLEventMarkersToHIDEnabled = fileContents.ReadLine
                ' Keyboard HID characters to output on TTL Event Marker Transition
                strPSLLine = fileContents.ReadLine  ' Should begin with "Keyboard Character(s) To Type When TTL Inputs Change (A, Up-Arrow, Down-Arrow, Right-Arrow, Left-Arrow)"
                strPSLConfigTemp = fileContents.ReadLine ' This string should end with ","
                strPSLHIDEventMarkCharsToOutputTemp = Split(strPSLConfigTemp, ",")
                ' Only two event-mark characters are kept, even though the label lists five.
                strPSLHIDEventMarkCharsToOutput(1) = strPSLHIDEventMarkCharsToOutputTemp(0)
                strPSLHIDEventMarkCharsToOutput(2) = strPSLHIDEventMarkCharsToOutputTemp(1)

                ' Calibration weight
                strPSLLine = fileContents.ReadLine      ' Should begin with "Calibration Weight,"
                intPSLCalibrationWeight = fileContents.ReadLine
                ' Tare Values for each button
                strPSLLine = fileContents.ReadLine      ' Should begin with "Tare Values (B1, B2, B3, B4, B5)"
                strPSLConfigTemp = fileContents.ReadLine ' This string should end with ","
                strPSLConfigTemp2 = Split(strPSLConfigTemp, ",")
                intPSLTAREValues(1) = CInt(strPSLConfigTemp2(0))
                intPSLTAREValues(2) = CInt(strPSLConfigTemp2(1))
                intPSLTAREValues(3) = CInt(strPSLConfigTemp2(2))
                intPSLTAREValues(4) = CInt(strPSLConfigTemp2(3))
                intPSLTAREValues(5) = CInt(strPSLConfigTemp2(4))
                ' Calibration values for each button mass
                strPSLLine = fileContents.ReadLine      ' Should begin with "Calibration Number Values (Mass in grams ranging from 0-5000) (B1, B2, B3. B4, B5),"
                strPSLConfigTemp = fileContents.ReadLine ' This string should end with ","
                strPSLConfigTemp2 = Split(strPSLConfigTemp, ",")
                intPSLCalibrationValues(1) = CInt(strPSLConfigTemp2(0))
                intPSLCalibrationValues(2) = CInt(strPSLConfigTemp2(1))
                intPSLCalibrationValues(3) = CInt(strPSLConfigTemp2(2))
                intPSLCalibrationValues(4) = CInt(strPSLConfigTemp2(3))
                intPSLCalibrationValues(5) = CInt(strPSLConfigTemp2(4))

                ' The the PSL file header information can be written to the timelock file (also a .TXT file)
                strPSLLine = "[Model]" & vbCrLf & strPSLLine2
                fileOutput.WriteLine(strPSLLine)

                strPSLLine = "[Buttons Installed]"
                fileOutput.WriteLine(strPSLLine)

                strPSLLine = "" & strPSLConfig(1) & ", " & strPSLConfig(2) & ", " & strPSLConfig(3) & ", " & strPSLConfig(4) & ", " & strPSLConfig(5)
                fileOutput.WriteLine(strPSLLine)

                strPSLLine = "[Firmware]" & vbCrLf & strPSLFirmwareVersion
                fileOutput.WriteLine(strPSLLine)

                strPSLLine = "[Serial Speed]" & vbCrLf & intSerialSpeed
                fileOutput.WriteLine(strPSLLine)

                strPSLLine = "[Stream Constantly]" & vbCrLf & booPSLConstantlyStreamEnabled
                fileOutput.WriteLine(strPSLLine)

                strPSLLine = "[Stream When Threshold Reached]" & vbCrLf & booPSLStreamOnlyWhenThresholdReachedEnabled
                fileOutput.WriteLine(strPSLLine)


                strPSLLine = "[Button Down Thresholds]"
                fileOutput.WriteLine(strPSLLine)

                strPSLLine = "" & intPSLDownThresholds(1) & ", " & intPSLDownThresholds(2) & ", " & intPSLDownThresholds(3) & ", " & intPSLDownThresholds(4) & ", " & intPSLDownThresholds(5)
                fileOutput.WriteLine(strPSLLine)

                strPSLLine = "[Button Up Thresholds]"
                fileOutput.WriteLine(strPSLLine)

                strPSLLine = "" & intPSLUpThresholds(1) & ", " & intPSLUpThresholds(2) & ", " & intPSLUpThresholds(3) & ", " & intPSLUpThresholds(4) & ", " & intPSLUpThresholds(5)
                fileOutput.WriteLine(strPSLLine)

                strPSLLine = "[TTL Event Mark When Threshold Reached]" & vbCrLf & booPSLTTLOutputsEnabled
                fileOutput.WriteLine(strPSLLine)

                strPSLLine = "[Individual LEDS On When Threshold Reached]" & vbCrLf & booPSLLEDOuputsEnabled
                fileOutput.WriteLine(strPSLLine)

                strPSLLine = "[Type Keystroke When Button Threshold Reached]" & vbCrLf & booKeyboardEnabled
                fileOutput.WriteLine(strPSLLine)

                strPSLLine = "[Keyboard Characters Debouncing Window]" & vbCrLf & intHIDDebounceWindow
                fileOutput.WriteLine(strPSLLine)

                ' Keyboard HID characters to output on button down
                strPSLLine = "[Keyboard Characters To Type When Button Threshold Reached]"
                fileOutput.WriteLine(strPSLLine)

                strPSLLine = "" & Trim(strPSLHIDCharsToOutput(1)) & ", " & Trim(strPSLHIDCharsToOutput(2)) & ", " & Trim(strPSLHIDCharsToOutput(3)) & ", " & Trim(strPSLHIDCharsToOutput(4)) & ", " & Trim(strPSLHIDCharsToOutput(5))
                fileOutput.WriteLine(strPSLLine)

                strPSLLine = "[Type Keystroke For TTL Ins]" & vbCrLf & booPSLTTLEventMarkersToHIDEnabled
                fileOutput.WriteLine(strPSLLine)

                strPSLLine = "[Keyboard Characters To Type When TTL In Onset]"
                fileOutput.WriteLine(strPSLLine)

                strPSLLine = "" & Trim(strPSLHIDEventMarkCharsToOutput(1)) & ", " & Trim(strPSLHIDEventMarkCharsToOutput(2))
                fileOutput.WriteLine(strPSLLine)

                strPSLLine = "[Calibration Weight]" & vbCrLf & intPSLCalibrationWeight
                fileOutput.WriteLine(strPSLLine)

                strPSLLine = "[Tare Values For Each Button]"
                fileOutput.WriteLine(strPSLLine)

                strPSLLine = "" & intPSLTAREValues(1) & ", " & intPSLTAREValues(2) & ", " & intPSLTAREValues(3) & ", " & intPSLTAREValues(4) & ", " & intPSLTAREValues(5)
                fileOutput.WriteLine(strPSLLine)

                strPSLLine = "[Calibration Values For Each Button]"
                fileOutput.WriteLine(strPSLLine)

                strPSLLine = "" & intPSLCalibrationValues(1) & ", " & intPSLCalibrationValues(2) & ", " & intPSLCalibrationValues(3) & ", " & intPSLCalibrationValues(4) & ", " & intPSLCalibrationValues(5)
                fileOutput.WriteLine(strPSLLine)
                ' "[START]" separates the header from the column titles and sample rows.
                fileOutput.WriteLine("[START]")

                ' This title row has 14 columns, but sample rows fill only the first 10. The Exp
                ' Gen columns are left empty here.
                fileOutput.WriteLine("JALROTEC QUARORIX Raw Data" & vbTab & "PC RTC" & vbTab & "Elapsed Windows HPC (mS)" & vbTab & "B1 Force" & vbTab & "B2 Force" & vbTab & "B3 Force" & vbTab & "B4 Force" & vbTab & "B5 Force" & vbTab & "TTL in 1" & vbTab & "TTL in 2" & vbTab & "Exp Gen Row" & vbTab & "First Key Down RTC (Exp Gen)" & vbTab & "Exp Gen Row" & vbTab & "All Keys Up RTC (Exp Gen)")
                ' Now you are ready to read rest of the lines in the PSL file -- 
                ' Rapidly cycle through each sample 
                strPSLLine = fileContents.ReadLine
                ' The loop ends on a literal "[END]" line, or at the end of a file without one,
                ' such as a cut-off recording, which is taken as "[END]".
                While strPSLLine <> "[END]"

                    ' This counter is also incremented on the pass that reads "[END]", so it ends
                    ' one higher than the number of rows written.
                    lngPSLFileLineCounter = lngPSLFileLineCounter + 1
                    If fileContents.EndOfStream Then strPSLLine = "[END]" Else strPSLLine = fileContents.ReadLine ' Should begin with "[DATA]"
                    If strPSLLine <> "[END]" Then

                        ' Split this one line up into individual values
                        aryPSLFileLine = Split(strPSLLine, ",")

                        ' Convert data back into normal forces for the 5 buttons
                        strBase71B1 = Mid(aryPSLFileLine(3), 1, 2)
                        intBase10B1 = ToWeight(strBase71B1)
                        strBase71B2 = Mid(aryPSLFileLine(3), 3, 2)
                        intBase10B2 = ToWeight(strBase71B2)
                        strBase71B3 = Mid(aryPSLFileLine(3), 5, 2)
                        intBase10B3 = ToWeight(strBase71B3)
                        strBase71B4 = Mid(aryPSLFileLine(3), 7, 2)
                        intBase10B4 = ToWeight(strBase71B4)
                        strBase71B5 = Mid(aryPSLFileLine(3), 9, 2)
                        intBase10B5 = ToWeight(strBase71B5)

                        ' Convert data from the TTL input(s)
                        strTTLInputs = Mid(aryPSLFileLine(3), 11, 1)
                        ' Any character other than 0 to 3 leaves both TTL values as they were on
                        ' the previous sample, because they are not reset for each row. Character
                        ' 1 sets input 1 only, 2 sets input 2 only, and 3 sets both.
                        If strTTLInputs = "0" Then
                            intTTLInput1 = 0
                            intTTLInput2 = 0
                        End If
                        If strTTLInputs = "1" Then
                            intTTLInput1 = 1
                            intTTLInput2 = 0
                        End If
                        If strTTLInputs = "2" Then
                            intTTLInput1 = 0
                            intTTLInput2 = 1
                        End If
                        If strTTLInputs = "3" Then
                            intTTLInput1 = 1
                            intTTLInput2 = 1
                        End If


                        ' Add data to TXT file
                        strPSLLine = _
                        "" & _
                        "" & strPSLLine & vbTab & _
                        aryPSLFileLine(1) & vbTab & _
                        aryPSLFileLine(2) & vbTab & _
                        intBase10B1 & vbTab & _
                        intBase10B2 & vbTab & _
                        intBase10B3 & vbTab & _
                        intBase10B4 & vbTab & _
                        intBase10B5 & vbTab & _
                        intTTLInput1 & vbTab & _
                        intTTLInput2 & _
                        ""
                        fileOutput.WriteLine(strPSLLine)


                        MainProgressBar(lngPSLFileLineCounter, lngNumberOfSamplesInPSLFile)
                    End If
                End While

                ' writes the end of file flag [END]
                fileOutput.WriteLine("[END]")

                ' Close open file objects
                fileContents.Close()
                fileContents.Dispose()

                ' Closing the writer flushes the buffered rows to the .txt file.
                fileOutput.Close()
                fsTABFile.Close()

                ' The count shown is the line counter minus 2.
                lblStatusUpdate.Text = "Converted " & lngPSLFileLineCounter - 2 & " samples"
                prgProgressBar.Value = 100
                prgProgressBar.Invalidate()
                Application.DoEvents()
                tmrHideProgressBar.Enabled = True

                ShowCursor()
            End If
        Else
            Exit Sub
        End If

        ' These steps run once both dialogs are confirmed.
        Wait(2000)
        NEW_ExpGen_Timelockfile()
        NEW_ExpGen_Timelockfile_Pass2()

    End Sub

    Private Sub ConvertPSLFileToTABFiletxtToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertPSLFileToTABFiletxtToolStripMenuItem.Click

        ' Conversion ends by lining the result up with the experiment data, so a CSV must be
        ' loaded first.
        If frmTimeLockExpGenMDI.txtCSVFilename.Text = "" Then
            MessageBox.Show("Please load an Experiment Data CSV file before attempting to timelock to a PSL file.", "Timelock Experiment Data to QUARORIX Log File", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk)
        Else
            NEW_TimelockFile()
        End If

    End Sub

End Class
