' Reads a recorded pressure-sensitive log from the path in strRecordPSLFilename in two stages. The
' first stage is a fixed sequence of label and value line pairs holding device settings; the
' second is comma-separated sample lines. The settings go into shared fields and a 43-row sheet on
' frmPSLMetaDataMDI, and the five installed-button flags decide which menu items are checked.
' Those checked states then gate every later step: only the matching per-button grids are
' pre-sized, filled with one row per sample line, trimmed of spare rows and counted into
' lngDataRows. lngLineCounter and booMaxLineCountReached are shared state that the method advances
' and reads without resetting, and any exception ends in a single error message.
Partial Public Class frmPSLAnalysisMDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The sample row index is lngLineCounter minus 2. If the counter enters at 0, the blank
    ''' separator line brings it to 1 and the first sample line to 2, which lands in row 0. The
    ''' file-size estimate drives grid pre-sizing and the progress display, while the real sample
    ''' count comes from the counter.
    ''' </summary>
    Private Sub Load_Raw_Data_From_File()
        Dim lngFileLength As Long

        ' These hold the last decoded LED pair and are declared outside the loop. A line whose LED
        ' character is not 0 to 3 repeats the previous line's values, or 0 if no line has matched
        ' yet.
        Dim intLEDButton1Power As Integer
        Dim intLEDButton2Power As Integer
        ' Starts as Nothing so the Catch block can tell whether the reader was opened before the
        ' failure.
        Dim srRecordPSLFile As System.IO.StreamReader = Nothing

        Try
            Dim booHIDOutputsEnabled As Boolean
            ' If the file does not exist, reading its Length throws and control goes straight to
            ' the Catch block, before any cursor change or grid update.
            Dim objFile As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(strRecordPSLFilename)
            Dim intBase10Weight As Integer
            Dim intDataLines As Long

            lngFileLength = objFile.Length
            ' Estimated sample count from the file size. The division yields a Double that is
            ' rounded on assignment to Long. For example, a 53,814-byte file gives (53814 - 814) /
            ' 53 = 1000, and a 1,000-byte file gives 186 / 53 = 3.51, stored as 4. A file under
            ' 814 bytes gives a negative estimate.
            intDataLines = ((lngFileLength - 814) / 53)

            'open RECORD file
            ShowWaitCursor()

            ' The reader stays open through both the settings and the sample stages; the normal
            ' path and the Catch block both close it.
            srRecordPSLFile = New System.IO.StreamReader(strRecordPSLFilename)

            Dim arrButton() As String
            Dim lineInput As String
            Dim strModel As String
            Dim strHourMinuteSeconds As String
            Dim strData As String = ""
            ' ReDim to an upper bound of 5 gives indices 0 to 5, so buttons are stored at their
            ' own numbers 1 to 5 and index 0 stays empty, matching how the shared settings arrays
            ' are indexed below.
            ReDim arrButton(5)

            lngCurrentFileReadInBytes = 809
            intBase10Weight = 0

            'read settings
            lineInput = srRecordPSLFile.ReadLine             'PSL HEADER

            ' The settings section alternates a label line, discarded into lineInput, with a value
            ' line. Every ReadLine here must stay in this order, or each later field shifts by one
            ' line and is parsed as the wrong setting.
            strModel = srRecordPSLFile.ReadLine              'MODEL NUMBER

            lineInput = srRecordPSLFile.ReadLine             'BUTTON INSTALLED

            ' Five comma-separated flags, one per button. Fields beyond the fifth are ignored, and
            ' fewer than five throw an index error that lands in the Catch block. Each flag is
            ' trimmed because the menu check below compares against the exact text.
            strData = srRecordPSLFile.ReadLine               'READ EACH BUTTON SETTING
            Dim strLedStates As String
            Dim arrButtonsInstalled As String() = Split(strData, ",")
            arrButton(1) = Trim(arrButtonsInstalled(0))
            arrButton(2) = Trim(arrButtonsInstalled(1))
            arrButton(3) = Trim(arrButtonsInstalled(2))
            arrButton(4) = Trim(arrButtonsInstalled(3))
            arrButton(5) = Trim(arrButtonsInstalled(4))

            lineInput = srRecordPSLFile.ReadLine             ' FIRMWARE VERSION
            ' Kept as raw text in a shared field and shown unchanged on the metadata sheet.
            strPSLFirmwareVersion = srRecordPSLFile.ReadLine ' FIRMWARE VERSION NUMBER

            lineInput = srRecordPSLFile.ReadLine             'SERIAL SPEED
            ' The line is converted implicitly on assignment, so non-numeric text throws here and
            ' aborts the load.
            intSerialSpeed = srRecordPSLFile.ReadLine        'SERIAL SPEED

            lineInput = srRecordPSLFile.ReadLine             'SERIAL STREAMING SAMPLE RATE 
            ' Implicit string-to-Boolean conversion accepts True or False text and numeric text,
            ' where 0 is False and any other number True. Any other text throws into the Catch
            ' block.
            booPSLConstantlyStreamEnabled = srRecordPSLFile.ReadLine 'CONSTANTLY STREAM

            lineInput = srRecordPSLFile.ReadLine             'SERIAL STREAM ONLY WHEN THRESHOLD REACHED
            booPSLStreamOnlyWhenThresholdReachedEnabled = srRecordPSLFile.ReadLine 'SERIAL STREAM ONLY WHEN THRESHOLD REACHED

            lineInput = srRecordPSLFile.ReadLine             'BUTTON DOWN THRESHOLD VALUE
            ' Five comma-separated down thresholds. CInt rounds a fraction to the nearest integer,
            ' with ties going to the even one, so 12.5 becomes 12. An empty or non-numeric field
            ' throws.
            strData = srRecordPSLFile.ReadLine               'READ EACH VALUE
            Dim arrDownThresholds As String() = Split(strData, ",")
            intPSLDownThresholds(1) = CInt(arrDownThresholds(0))
            intPSLDownThresholds(2) = CInt(arrDownThresholds(1))
            intPSLDownThresholds(3) = CInt(arrDownThresholds(2))
            intPSLDownThresholds(4) = CInt(arrDownThresholds(3))
            intPSLDownThresholds(5) = CInt(arrDownThresholds(4))

            lineInput = srRecordPSLFile.ReadLine             'BUTTON UP THRESHOLD VALUE
            strData = srRecordPSLFile.ReadLine               'READ EACH VALUE
            ' Same five-field layout and conversion rules as the down thresholds.
            Dim arrUpThresholds As String() = Split(strData, ",")
            intPSLUpThresholds(1) = CInt(arrUpThresholds(0))
            intPSLUpThresholds(2) = CInt(arrUpThresholds(1))
            intPSLUpThresholds(3) = CInt(arrUpThresholds(2))
            intPSLUpThresholds(4) = CInt(arrUpThresholds(3))
            intPSLUpThresholds(5) = CInt(arrUpThresholds(4))

            lineInput = srRecordPSLFile.ReadLine             'TTL OUTPUT
            booPSLTTLOutputsEnabled = srRecordPSLFile.ReadLine 'TTL OUTPUT VALUE

            lineInput = srRecordPSLFile.ReadLine             'LED OUTPUT
            booPSLLEDOuputsEnabled = srRecordPSLFile.ReadLine 'LED OUTPUT VALUE

            lineInput = srRecordPSLFile.ReadLine             'KEY OUTPUT
            ' Kept in a local, unlike the neighbouring flags, so this value reaches only the
            ' metadata sheet and no shared field.
            booHIDOutputsEnabled = srRecordPSLFile.ReadLine  'KEY OUTPUT VALUE

            lineInput = srRecordPSLFile.ReadLine             'HID DEBOUNCE
            intHIDDebounceWindow = srRecordPSLFile.ReadLine  'HID DEBOUNCE VALUE

            lineInput = srRecordPSLFile.ReadLine             'HID CHARS
            strData = srRecordPSLFile.ReadLine               'READ EACH VALUE
            Dim arrHidOutput As String() = Split(strData, ",")
            ' The HID characters are stored untrimmed here; the Trim happens only when they are
            ' written to the metadata sheet.
            strPSLHIDCharsToOutput(1) = arrHidOutput(0)
            strPSLHIDCharsToOutput(2) = arrHidOutput(1)
            strPSLHIDCharsToOutput(3) = arrHidOutput(2)
            strPSLHIDCharsToOutput(4) = arrHidOutput(3)
            strPSLHIDCharsToOutput(5) = arrHidOutput(4)

            lineInput = srRecordPSLFile.ReadLine             'TTL EVENT MARKERS TO HID
            booPSLTTLEventMarkersToHIDEnabled = srRecordPSLFile.ReadLine 'TTL EVENT MARKERS TO HID

            lineInput = srRecordPSLFile.ReadLine             'HID EVENT MARK KEYS SETTINGS
            strData = srRecordPSLFile.ReadLine               'READ EACH HID EVENT MARK KEYS VALUE
            Dim arrHIDEventMarkKeys As String() = Split(strData, ",")
            ' Only two event-mark keys are read, one per TTL input. A line with fewer than two
            ' fields throws, and extra fields are ignored.
            strPSLHIDEventMarkCharsToOutput(1) = arrHIDEventMarkKeys(0)
            strPSLHIDEventMarkCharsToOutput(2) = arrHIDEventMarkKeys(1)

            lineInput = srRecordPSLFile.ReadLine             'CALIBRATION WEIGHT VALUE
            ' Converted implicitly from text, like the serial speed, so non-numeric text throws.
            intPSLCalibrationWeight = srRecordPSLFile.ReadLine 'CALIBRATION WEIGHT VALUE

            lineInput = srRecordPSLFile.ReadLine             'TARE VALUES
            strData = srRecordPSLFile.ReadLine               'READ TARE VALUES
            ' Tare values are parsed only when the line is longer than 10 characters. For example,
            ' 0,0,0,0,0 has 9 characters and is skipped, so intPSLTAREValues keep what they held
            ' before this call and the sheet shows those values.
            If Len(strData) > 10 Then
                Dim arrTareValues As String() = Split(strData, ",")

                intPSLTAREValues(1) = CInt(arrTareValues(0))
                intPSLTAREValues(2) = CInt(arrTareValues(1))
                intPSLTAREValues(3) = CInt(arrTareValues(2))
                intPSLTAREValues(4) = CInt(arrTareValues(3))
                intPSLTAREValues(5) = CInt(arrTareValues(4))
            End If

            lineInput = srRecordPSLFile.ReadLine             'CALIBRATION VALUES
            strData = srRecordPSLFile.ReadLine               'READ CALIBRATION VALUES
            ' Same length guard as the tare line. A short calibration line leaves the earlier
            ' intPSLCalibrationValues in place.
            If Len(strData) > 10 Then
                Dim arrCalibrationValues As String() = Split(strData, ",")

                intPSLCalibrationValues(1) = CInt(arrCalibrationValues(0))
                intPSLCalibrationValues(2) = CInt(arrCalibrationValues(1))
                intPSLCalibrationValues(3) = CInt(arrCalibrationValues(2))
                intPSLCalibrationValues(4) = CInt(arrCalibrationValues(3))
                intPSLCalibrationValues(5) = CInt(arrCalibrationValues(4))
            End If
            'store PSL settings
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).RowCount = 43
            ' The sheet holds exactly 43 rows, 0 to 42. Each row has a setting code in column 0,
            ' its value in column 1 and a description in column 2. Adding a setting means raising
            ' the row count and appending a row after row 42.
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(0, 0).Value = "MODL"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(0, 1).Value = strModel
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(0, 2).Value = "Model of Pressure Sensitive Response Pad."

            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(1, 0).Value = "DICH"
            ' Rows 1 to 5 share the code DICH and differ only in row and button number, so the
            ' row, not the code, identifies the button.
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(1, 1).Value = arrButton(1)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(1, 2).Value = "Button 1/channel 1 sensor installed."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(2, 0).Value = "DICH"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(2, 1).Value = arrButton(2)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(2, 2).Value = "Button 2/channel 2 sensor installed."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(3, 0).Value = "DICH"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(3, 1).Value = arrButton(3)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(3, 2).Value = "Button 3/channel 3 sensor installed."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(4, 0).Value = "DICH"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(4, 1).Value = arrButton(4)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(4, 2).Value = "Button 4/channel 4 sensor installed."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(5, 0).Value = "DICH"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(5, 1).Value = arrButton(5)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(5, 2).Value = "Button 5/channel 5 sensor installed."

            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(6, 0).Value = "FIRM"
            ' Rows 6 to 9 carry the firmware text, serial speed and the two streaming flags
            ' exactly as read above.
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(6, 1).Value = strPSLFirmwareVersion
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(6, 2).Value = "Version of the firmware the QUARORIX was running at the time the data was captured."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(7, 0).Value = "SERS"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(7, 1).Value = intSerialSpeed
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(7, 2).Value = "Serial speed the QUARORIX was running at the time the data was captured."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(8, 0).Value = "STRC"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(8, 1).Value = booPSLConstantlyStreamEnabled
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(8, 2).Value = "Constantly stream whilst in RUNE? (0 = off, 1 = on) Note: Over-rides SERC setting."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(9, 0).Value = "SERC"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(9, 1).Value = booPSLStreamOnlyWhenThresholdReachedEnabled
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(9, 2).Value = "Serial stream only when thresholds are reached. (0 = off, 1 = on)"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(10, 0).Value = "DBT1"
            ' Rows 10 to 19 show the thresholds parsed above, the five down thresholds first and
            ' then the five up thresholds.
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(10, 1).Value = intPSLDownThresholds(1)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(10, 2).Value = "Down threshold value for sensor 1 (g)."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(11, 0).Value = "DBT2"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(11, 1).Value = intPSLDownThresholds(2)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(11, 2).Value = "Down threshold value for sensor 2 (g)."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(12, 0).Value = "DBT3"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(12, 1).Value = intPSLDownThresholds(3)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(12, 2).Value = "Down threshold value for sensor 3 (g)."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(13, 0).Value = "DBT4"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(13, 1).Value = intPSLDownThresholds(4)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(13, 2).Value = "Down threshold value for sensor 4 (g)."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(14, 0).Value = "DBT5"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(14, 1).Value = intPSLDownThresholds(5)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(14, 2).Value = "Down threshold value for sensor 5 (g)."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(15, 0).Value = "UBT1"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(15, 1).Value = intPSLUpThresholds(1)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(15, 2).Value = "Up threshold value for sensor 1 (g)."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(16, 0).Value = "UBT2"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(16, 1).Value = intPSLUpThresholds(2)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(16, 2).Value = "Up threshold value for sensor 2 (g)."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(17, 0).Value = "UBT3"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(17, 1).Value = intPSLUpThresholds(3)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(17, 2).Value = "Up threshold value for sensor 3 (g)."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(18, 0).Value = "UBT4"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(18, 1).Value = intPSLUpThresholds(4)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(18, 2).Value = "Up threshold value for sensor 4 (g)."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(19, 0).Value = "UBT5"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(19, 1).Value = intPSLUpThresholds(5)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(19, 2).Value = "Up threshold value for sensor 5 (g)."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(20, 0).Value = "TTLC"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(20, 1).Value = booPSLTTLOutputsEnabled
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(20, 2).Value = "TTL event mark output control (0 = off, 1 = on). Note: Will also disable LEDs."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(21, 0).Value = "LEDC"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(21, 1).Value = booPSLLEDOuputsEnabled
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(21, 2).Value = "LED output control (0 = off, 1 = on)."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(22, 0).Value = "HIDC"
            ' Shows the local HID flag read above; this sheet cell is its only destination.
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(22, 1).Value = booHIDOutputsEnabled
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(22, 2).Value = "Type keystroke when button threshold reached (0 = off, 1 = on)."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(23, 0).Value = "KDEB"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(23, 1).Value = intHIDDebounceWindow
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(23, 2).Value = "HID debouncing window in mS."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(24, 0).Value = "CHB1"
            ' Trim is applied here because the HID character fields were stored with any spaces
            ' left around the commas.
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(24, 1).Value = Trim(strPSLHIDCharsToOutput(1))
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(24, 2).Value = "Character to be typed over keyboard HID for sensor 1 (0-4). Value is USB HID keyboard scan code."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(25, 0).Value = "CHB2"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(25, 1).Value = Trim(strPSLHIDCharsToOutput(2))
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(25, 2).Value = "Character to be typed over keyboard HID for sensor 2 (0-4). Value is USB HID keyboard scan code."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(26, 0).Value = "CHB3"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(26, 1).Value = Trim(strPSLHIDCharsToOutput(3))
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(26, 2).Value = "Character to be typed over keyboard HID for sensor 3 (0-4). Value is USB HID keyboard scan code."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(27, 0).Value = "CHB4"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(27, 1).Value = Trim(strPSLHIDCharsToOutput(4))
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(27, 2).Value = "Character to be typed over keyboard HID for sensor 4 (0-4). Value is USB HID keyboard scan code."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(28, 0).Value = "CHB5"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(28, 1).Value = Trim(strPSLHIDCharsToOutput(5))
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(28, 2).Value = "Character to be typed over keyboard HID for sensor 5 (0-4). Value is USB HID keyboard scan code."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(29, 0).Value = "TIHC"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(29, 1).Value = booPSLTTLEventMarkersToHIDEnabled
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(29, 2).Value = "TTL input HID output control (0 = off, 1 = on)."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(30, 0).Value = "CHT1"
            ' The event-mark keys were also stored untrimmed, so they are trimmed here in the same
            ' way.
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(30, 1).Value = Trim(strPSLHIDEventMarkCharsToOutput(1))
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(30, 2).Value = "Character to be typed over keyboard HID for TTL In 1 (0-1). Value is USB HID keyboard scan code."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(31, 0).Value = "CHT2"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(31, 1).Value = Trim(strPSLHIDEventMarkCharsToOutput(2))
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(31, 2).Value = "Character to be typed over keyboard HID for TTL In 2 (0-1). Value is USB HID keyboard scan code."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(32, 0).Value = "CALW"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(32, 1).Value = intPSLCalibrationWeight
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(32, 2).Value = "Weight used for calibra" & ChrW(&HDBC0) & ChrW(&HDD9F) & "on of load cells (g)."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(33, 0).Value = "TAR1"
            ' Tare and calibration rows show whatever the arrays hold, which may come from an
            ' earlier load when the length guard skipped the line.
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(33, 1).Value = intPSLTAREValues(1)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(33, 2).Value = "Calculate tare weight for sensor 1 (0-4) (raw)."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(34, 0).Value = "TAR2"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(34, 1).Value = intPSLTAREValues(2)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(34, 2).Value = "Calculate tare weight for sensor 2 (0-4) (raw)."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(35, 0).Value = "TAR3"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(35, 1).Value = intPSLTAREValues(3)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(35, 2).Value = "Calculate tare weight for sensor 3 (0-4) (raw)."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(36, 0).Value = "TAR4"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(36, 1).Value = intPSLTAREValues(4)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(36, 2).Value = "Calculate tare weight for sensor 4 (0-4) (raw)."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(37, 0).Value = "TAR5"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(37, 1).Value = intPSLTAREValues(5)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(37, 2).Value = "Calculate tare weight for sensor 5 (0-4) (raw)."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(38, 0).Value = "CAL1"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(38, 1).Value = intPSLCalibrationValues(1)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(38, 2).Value = "Calibrate sensor 1 (0-4) using weight set in CALW (raw)."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(39, 0).Value = "CAL2"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(39, 1).Value = intPSLCalibrationValues(2)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(39, 2).Value = "Calibrate sensor 2 (0-4) using weight set in CALW (raw)."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(40, 0).Value = "CAL3"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(40, 1).Value = intPSLCalibrationValues(3)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(40, 2).Value = "Calibrate sensor 3 (0-4) using weight set in CALW (raw)."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(41, 0).Value = "CAL4"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(41, 1).Value = intPSLCalibrationValues(4)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(41, 2).Value = "Calibrate sensor 4 (0-4) using weight set in CALW (raw)."
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(42, 0).Value = "CAL5"
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(42, 1).Value = intPSLCalibrationValues(5)
            frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(42, 2).Value = "Calibrate sensor 5 (0-4) using weight set in CALW (raw)."

            ' Only the exact text True, after the Trim above, checks the item, so a flag written
            ' as 1 leaves it unchecked. These checked states gate grid sizing, filling, trimming
            ' and counting for the rest of the method.
            If arrButton(1) = "True" Then
                Button1GraphDataToolStripMenuItem.Checked = True
            Else
                Button1GraphDataToolStripMenuItem.Checked = False
            End If

            If arrButton(2) = "True" Then
                Button2GraphDataToolStripMenuItem.Checked = True
            Else
                Button2GraphDataToolStripMenuItem.Checked = False
            End If

            If arrButton(3) = "True" Then
                Button3GraphDataToolStripMenuItem.Checked = True
            Else
                Button3GraphDataToolStripMenuItem.Checked = False
            End If

            If arrButton(4) = "True" Then
                Button4GraphDataToolStripMenuItem.Checked = True
            Else
                Button4GraphDataToolStripMenuItem.Checked = False
            End If

            If arrButton(5) = "True" Then
                Button5GraphDataToolStripMenuItem.Checked = True
            Else
                Button5GraphDataToolStripMenuItem.Checked = False
            End If

            'get past blank line to about lines
            strData = srRecordPSLFile.ReadLine

            ' This counts the blank line just consumed, which separates settings from samples.
            ' That is one reason sample rows use lngLineCounter minus 2.
            lngLineCounter += 1

            'update the form
            If Button1GraphDataToolStripMenuItem.Checked = True Then
                ' Each checked grid is pre-sized to the estimate plus 1,000 spare rows; with a
                ' 1,000-sample estimate that is 2,000 rows. Unchecked grids keep whatever size
                ' they already had.
                frmButton1MDI.fpTimingDataB1.Sheets(0).Rows.Count = intDataLines + 1000
            End If
            If Button2GraphDataToolStripMenuItem.Checked = True Then
                frmButton2MDI.fpTimingDataB2.Sheets(0).Rows.Count = intDataLines + 1000
            End If
            If Button3GraphDataToolStripMenuItem.Checked = True Then
                frmButton3MDI.fpTimingDataB3.Sheets(0).Rows.Count = intDataLines + 1000
            End If
            If Button4GraphDataToolStripMenuItem.Checked = True Then
                frmButton4MDI.fpTimingDataB4.Sheets(0).Rows.Count = intDataLines + 1000
            End If
            If Button5GraphDataToolStripMenuItem.Checked = True Then
                frmButton5MDI.fpTimingDataB5.Sheets(0).Rows.Count = intDataLines + 1000
            End If

            ' The loop ends at once if booMaxLineCountReached is already True on entry, because
            ' this method sets that flag but never clears it.
            Do Until srRecordPSLFile.EndOfStream = True Or booMaxLineCountReached = True
                strData = srRecordPSLFile.ReadLine

                lngLineCounter += 1 'increase line count

                ' A counter of 500,002 means this line would land in row 500,000. It is read but
                ' not stored, and the jump skips the rest of the loop, so the status then reports
                ' 500000 samples.
                If lngLineCounter = 500002 Then
                    booMaxLineCountReached = True
                    GoTo SkipLoadRawDataFromFile2
                End If

                'Update Progress Bar
                Call MainProgressBar(lngLineCounter, intDataLines)

                ' An [END] line writes no cells but has already been counted, so it takes up a row
                ' index and is included in the final sample count.
                If strData = "[END]" Then
                Else
                    ' Each sample line needs at least four comma-separated fields. Field 0 is
                    ' never stored, fields 1 and 2 go to columns 1 and 2, and field 3 packs the
                    ' button readings and LED state by character position.
                    Dim arrLine As String() = Split(strData, ",")

                    ' A line with fewer than four fields throws here. That ends the whole load in
                    ' the Catch block, with earlier rows already filled and the grids not trimmed.
                    strHourMinuteSeconds = Trim(arrLine(3))

                    If Button1GraphDataToolStripMenuItem.Checked = True Then
                        ' A log whose lines are shorter than the estimate assumes holds more
                        ' samples, so the grid grows by another 1,000 rows whenever it is full.
                        If lngLineCounter - 2 >= frmButton1MDI.fpTimingDataB1.Sheets(0).Rows.Count Then frmButton1MDI.fpTimingDataB1.Sheets(0).Rows.Count = lngLineCounter - 2 + 1000
                        frmButton1MDI.fpTimingDataB1.Sheets(0).Cells(lngLineCounter - 2, 1).Value = arrLine(1)
                        frmButton1MDI.fpTimingDataB1.Sheets(0).Cells(lngLineCounter - 2, 2).Value = arrLine(2)
                        ' Mid is 1-based, so button 1 reads characters 1 and 2 of field 3, and
                        ' buttons 2 to 5 read two characters starting at 3, 5, 7 and 9. A start
                        ' beyond the field's length yields an empty string that is still passed to
                        ' ToWeight.
                        strBase71B1 = Mid(arrLine(3), 1, 2)
                        intBase10B1 = ToWeight(strBase71B1)
                        intBase10Weight = intBase10B1
                        frmButton1MDI.fpTimingDataB1.Sheets(0).Cells(lngLineCounter - 2, 0).Value = intBase10Weight
                        ' This is a running maximum over every checked button and every line. It
                        ' is not reset here, so a higher value from before this call is kept.
                        If intBase10Weight > intHighestButtonForceOnAllButtons Then intHighestButtonForceOnAllButtons = intBase10Weight
                        ' Character 11 holds one LED state shared by all buttons, so every checked
                        ' grid receives the same pair for a given line.
                        strLedStates = Mid(arrLine(3), 11, 1)
                        ' The digit acts as two bits: 1 sets the first flag, 2 the second, 3 both
                        ' and 0 neither; for example, 2 gives 0 and 1. Any other character leaves
                        ' the pair from the previous assignment.
                        If strLedStates = "0" Then intLEDButton1Power = 0 : intLEDButton2Power = 0
                        If strLedStates = "1" Then intLEDButton1Power = 1 : intLEDButton2Power = 0
                        If strLedStates = "2" Then intLEDButton1Power = 0 : intLEDButton2Power = 1
                        If strLedStates = "3" Then intLEDButton1Power = 1 : intLEDButton2Power = 1
                        frmButton1MDI.fpTimingDataB1.Sheets(0).Cells(lngLineCounter - 2, 3).Value = intLEDButton1Power
                        frmButton1MDI.fpTimingDataB1.Sheets(0).Cells(lngLineCounter - 2, 4).Value = intLEDButton2Power
                    End If
                    ' Buttons 2 to 5 repeat the button 1 steps against their own grids. They
                    ' differ only in which two-character slice of field 3 they decode and which
                    ' grid they fill.
                    If Button2GraphDataToolStripMenuItem.Checked = True Then
                        ' Grows by 1,000 rows when the next row index reaches the grid size, as
                        ' for button 1.
                        If lngLineCounter - 2 >= frmButton2MDI.fpTimingDataB2.Sheets(0).Rows.Count Then frmButton2MDI.fpTimingDataB2.Sheets(0).Rows.Count = lngLineCounter - 2 + 1000
                        frmButton2MDI.fpTimingDataB2.Sheets(0).Cells(lngLineCounter - 2, 1).Value = arrLine(1)
                        frmButton2MDI.fpTimingDataB2.Sheets(0).Cells(lngLineCounter - 2, 2).Value = arrLine(2)
                        ' Characters 3 and 4 of field 3.
                        strBase71B2 = Mid(arrLine(3), 3, 2)
                        intBase10B2 = ToWeight(strBase71B2)
                        intBase10Weight = intBase10B2
                        frmButton2MDI.fpTimingDataB2.Sheets(0).Cells(lngLineCounter - 2, 0).Value = intBase10Weight
                        If intBase10Weight > intHighestButtonForceOnAllButtons Then intHighestButtonForceOnAllButtons = intBase10Weight
                        strLedStates = Mid(arrLine(3), 11, 1)
                        If strLedStates = "0" Then intLEDButton1Power = 0 : intLEDButton2Power = 0
                        If strLedStates = "1" Then intLEDButton1Power = 1 : intLEDButton2Power = 0
                        If strLedStates = "2" Then intLEDButton1Power = 0 : intLEDButton2Power = 1
                        If strLedStates = "3" Then intLEDButton1Power = 1 : intLEDButton2Power = 1
                        frmButton2MDI.fpTimingDataB2.Sheets(0).Cells(lngLineCounter - 2, 3).Value = intLEDButton1Power
                        frmButton2MDI.fpTimingDataB2.Sheets(0).Cells(lngLineCounter - 2, 4).Value = intLEDButton2Power
                    End If
                    If Button3GraphDataToolStripMenuItem.Checked = True Then
                        If lngLineCounter - 2 >= frmButton3MDI.fpTimingDataB3.Sheets(0).Rows.Count Then frmButton3MDI.fpTimingDataB3.Sheets(0).Rows.Count = lngLineCounter - 2 + 1000
                        frmButton3MDI.fpTimingDataB3.Sheets(0).Cells(lngLineCounter - 2, 1).Value = arrLine(1)
                        frmButton3MDI.fpTimingDataB3.Sheets(0).Cells(lngLineCounter - 2, 2).Value = arrLine(2)
                        ' Characters 5 and 6 of field 3.
                        strBase71B3 = Mid(arrLine(3), 5, 2)
                        intBase10B3 = ToWeight(strBase71B3)
                        intBase10Weight = intBase10B3
                        frmButton3MDI.fpTimingDataB3.Sheets(0).Cells(lngLineCounter - 2, 0).Value = intBase10Weight
                        If intBase10Weight > intHighestButtonForceOnAllButtons Then intHighestButtonForceOnAllButtons = intBase10Weight
                        strLedStates = Mid(arrLine(3), 11, 1)
                        If strLedStates = "0" Then intLEDButton1Power = 0 : intLEDButton2Power = 0
                        If strLedStates = "1" Then intLEDButton1Power = 1 : intLEDButton2Power = 0
                        If strLedStates = "2" Then intLEDButton1Power = 0 : intLEDButton2Power = 1
                        If strLedStates = "3" Then intLEDButton1Power = 1 : intLEDButton2Power = 1
                        frmButton3MDI.fpTimingDataB3.Sheets(0).Cells(lngLineCounter - 2, 3).Value = intLEDButton1Power
                        frmButton3MDI.fpTimingDataB3.Sheets(0).Cells(lngLineCounter - 2, 4).Value = intLEDButton2Power
                    End If
                    If Button4GraphDataToolStripMenuItem.Checked = True Then
                        If lngLineCounter - 2 >= frmButton4MDI.fpTimingDataB4.Sheets(0).Rows.Count Then frmButton4MDI.fpTimingDataB4.Sheets(0).Rows.Count = lngLineCounter - 2 + 1000
                        frmButton4MDI.fpTimingDataB4.Sheets(0).Cells(lngLineCounter - 2, 1).Value = arrLine(1)
                        frmButton4MDI.fpTimingDataB4.Sheets(0).Cells(lngLineCounter - 2, 2).Value = arrLine(2)
                        ' Characters 7 and 8 of field 3.
                        strBase71B4 = Mid(arrLine(3), 7, 2)
                        intBase10B4 = ToWeight(strBase71B4)
                        intBase10Weight = intBase10B4
                        frmButton4MDI.fpTimingDataB4.Sheets(0).Cells(lngLineCounter - 2, 0).Value = intBase10Weight
                        If intBase10Weight > intHighestButtonForceOnAllButtons Then intHighestButtonForceOnAllButtons = intBase10Weight
                        strLedStates = Mid(arrLine(3), 11, 1)
                        If strLedStates = "0" Then intLEDButton1Power = 0 : intLEDButton2Power = 0
                        If strLedStates = "1" Then intLEDButton1Power = 1 : intLEDButton2Power = 0
                        If strLedStates = "2" Then intLEDButton1Power = 0 : intLEDButton2Power = 1
                        If strLedStates = "3" Then intLEDButton1Power = 1 : intLEDButton2Power = 1
                        frmButton4MDI.fpTimingDataB4.Sheets(0).Cells(lngLineCounter - 2, 3).Value = intLEDButton1Power
                        frmButton4MDI.fpTimingDataB4.Sheets(0).Cells(lngLineCounter - 2, 4).Value = intLEDButton2Power
                    End If
                    If Button5GraphDataToolStripMenuItem.Checked = True Then
                        If lngLineCounter - 2 >= frmButton5MDI.fpTimingDataB5.Sheets(0).Rows.Count Then frmButton5MDI.fpTimingDataB5.Sheets(0).Rows.Count = lngLineCounter - 2 + 1000
                        frmButton5MDI.fpTimingDataB5.Sheets(0).Cells(lngLineCounter - 2, 1).Value = arrLine(1)
                        frmButton5MDI.fpTimingDataB5.Sheets(0).Cells(lngLineCounter - 2, 2).Value = arrLine(2)
                        ' Characters 9 and 10 of field 3, the last button slice before the LED
                        ' character at position 11.
                        strBase71B5 = Mid(arrLine(3), 9, 2)
                        intBase10B5 = ToWeight(strBase71B5)
                        intBase10Weight = intBase10B5
                        frmButton5MDI.fpTimingDataB5.Sheets(0).Cells(lngLineCounter - 2, 0).Value = intBase10Weight
                        If intBase10Weight > intHighestButtonForceOnAllButtons Then intHighestButtonForceOnAllButtons = intBase10Weight
                        strLedStates = Mid(arrLine(3), 11, 1)
                        If strLedStates = "0" Then intLEDButton1Power = 0 : intLEDButton2Power = 0
                        If strLedStates = "1" Then intLEDButton1Power = 1 : intLEDButton2Power = 0
                        If strLedStates = "2" Then intLEDButton1Power = 0 : intLEDButton2Power = 1
                        If strLedStates = "3" Then intLEDButton1Power = 1 : intLEDButton2Power = 1
                        frmButton5MDI.fpTimingDataB5.Sheets(0).Cells(lngLineCounter - 2, 3).Value = intLEDButton1Power
                        frmButton5MDI.fpTimingDataB5.Sheets(0).Cells(lngLineCounter - 2, 4).Value = intLEDButton2Power
                    End If
                End If
            Loop
SkipLoadRawDataFromFile2:

            'close open raw PSL file
            srRecordPSLFile.Close()
            ' This is reached both at end of file and by the jump when the row cap is hit, so the
            ' reader is released on either path.
            srRecordPSLFile.Dispose()

            ' This removes every row from the first unfilled one to the end of the grid. For
            ' example, 2000 grid rows and 990 samples remove 1010 rows starting at row 990.
            If Button1GraphDataToolStripMenuItem.Checked = True Then frmButton1MDI.fpTimingDataB1.Sheets(0).RemoveRows(lngLineCounter - 2, frmButton1MDI.fpTimingDataB1.Sheets(0).Rows.Count - (lngLineCounter - 2))
            ' Same trimming for the other checked grids; the removal count is the grid size minus
            ' the next unfilled row index.
            If Button2GraphDataToolStripMenuItem.Checked = True Then frmButton2MDI.fpTimingDataB2.Sheets(0).RemoveRows(lngLineCounter - 2, frmButton2MDI.fpTimingDataB2.Sheets(0).Rows.Count - (lngLineCounter - 2))
            If Button3GraphDataToolStripMenuItem.Checked = True Then frmButton3MDI.fpTimingDataB3.Sheets(0).RemoveRows(lngLineCounter - 2, frmButton3MDI.fpTimingDataB3.Sheets(0).Rows.Count - (lngLineCounter - 2))
            If Button4GraphDataToolStripMenuItem.Checked = True Then frmButton4MDI.fpTimingDataB4.Sheets(0).RemoveRows(lngLineCounter - 2, frmButton4MDI.fpTimingDataB4.Sheets(0).Rows.Count - (lngLineCounter - 2))
            If Button5GraphDataToolStripMenuItem.Checked = True Then frmButton5MDI.fpTimingDataB5.Sheets(0).RemoveRows(lngLineCounter - 2, frmButton5MDI.fpTimingDataB5.Sheets(0).Rows.Count - (lngLineCounter - 2))

            ' Grids of unchecked buttons are not resized or filled in this method, so only checked
            ' grids count here. lngDataRows ends as the row count of the highest-numbered checked
            ' grid, the number of samples loaded.
            If Button1GraphDataToolStripMenuItem.Checked = True Then
                lngDataRows = frmButton1MDI.fpTimingDataB1.Sheets(0).RowCount
            End If
            If Button2GraphDataToolStripMenuItem.Checked = True Then
                lngDataRows = frmButton2MDI.fpTimingDataB2.Sheets(0).RowCount
            End If
            If Button3GraphDataToolStripMenuItem.Checked = True Then
                lngDataRows = frmButton3MDI.fpTimingDataB3.Sheets(0).RowCount
            End If
            If Button4GraphDataToolStripMenuItem.Checked = True Then
                lngDataRows = frmButton4MDI.fpTimingDataB4.Sheets(0).RowCount
            End If
            If Button5GraphDataToolStripMenuItem.Checked = True Then
                lngDataRows = frmButton5MDI.fpTimingDataB5.Sheets(0).RowCount
            End If

            ' The sample count is the counter minus 2, matching the row index scheme, so it
            ' includes an [END] line if one was read.
            lblStatusUpdate.Text = "Loaded " & lngLineCounter - 2 & " samples"
            ' Forces the bar to full and repaints it. DoEvents lets the bar and status text paint
            ' before the timer is started.
            prgProgressBar.Value = 100
            prgProgressBar.Invalidate()
            System.Windows.Forms.Application.DoEvents()
            ' The timer is enabled instead of hiding the bar here, so the full bar stays visible
            ' until the timer fires.
            tmrHideProgressBar.Enabled = True

            ' Restores the cursor changed by ShowWaitCursor at the start of the read.
            ShowCursor()

            ' Wait is called with 2000 as the last step, after the cursor is restored and the
            ' status has been painted.
            Wait(2000)
        Catch ex As Exception
            ' Any failure above ends here, from a missing file to a short or non-numeric field. OK
            ' and Cancel are handled alike, since the result is not checked. The log is closed.
            If srRecordPSLFile IsNot Nothing Then srRecordPSLFile.Close()
            ' The OK or Cancel choice is not read, so both buttons just close the box. The method
            ' then returns, and any settings, sheet cells and grid rows already updated stay as
            ' they are.
            MessageBox.Show("Cannot load PSL file." & vbNewLine & vbNewLine & "File may be be corrupt, not the current version or locked." & _
                            vbNewLine & vbNewLine & "Please try another file.", "Pressure Sensitive Log Analysis", _
                            MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
