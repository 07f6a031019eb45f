' Splits one large pressure-sensitive log (.psl) into numbered part files of at most 500,000
' sample lines each, so every part can be opened as a complete log on its own. The menu handler
' asks for the source file and reads its fixed header of alternating heading and value lines. It
' stores the header values in fields outside the method, then writes that header again at the top
' of each part file. Sample lines between [START] and [END] are streamed through one reader and a
' sequence of writers, and a new part is opened whenever the running count hits the limit. The
' chosen path and the device settings from the header overwrite the shared fields, so other code
' that reads them afterwards sees the values of the file that was split.
Imports NationalInstruments
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports FarPoint.Win.Spread.Model
Imports FarPoint.CalcEngine
Imports FarPoint.Excel
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Reflection.Emit
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Drawing.Font
Imports System.Drawing.Color
Imports System.Drawing.Imaging
Partial Public Class frmPSLAnalysisMDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in one pass. It picks the source file, parses the header, writes part 1 and copies
    ''' samples, starting a new part with the same header after every 500,000 samples. Progress,
    ''' status text and the title bar are updated along the way, and any exception goes to the Catch
    ''' block.
    ''' </summary>
    Private Sub SplitPSLFileIntoEqualPartspslToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SplitPSLFileIntoEqualPartspslToolStripMenuItem.Click
        ' The writer and reader are declared outside the Try so the Catch block can close
        ' whichever one is open when an exception is thrown.
        Dim file As System.IO.StreamWriter = Nothing
        Dim objReader As System.IO.StreamReader = Nothing
        Try
            Dim strLineItem As String
            Dim strReadLine As String
            Dim strSampleLine As String
            Dim strPSLModel As String
            Dim booKeyboardEnabled As Boolean
            Dim strPSLPartName As String
            Dim sDialog As New SaveFileDialog
            Dim strLineContents As String = ""
            Dim arrButtons(5) As String
            Dim lngLineCounter As Long = 0
            ' Part numbers start at 1 and are put into the part file name, giving names such as
            ' "run PART 1.psl", "run PART 2.psl".
            Dim intCurrentFile As Integer = 1
            Dim info As FileInfo
            Dim lngFileSize As Long
            Dim lngFileLines As Long
            Dim lngFileLine As Long
            Dim intOffset As Integer = 0
            lngCurrentFileReadInBytes = 809
            Dim intSlashLocation As Integer
            OpenFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            ' Reopens the folder of the last file used. The short name is cut off the end of the
            ' full path, e.g. "C:\logs\run.psl" minus "run.psl" leaves "C:\logs\". With no prior
            ' short name it falls back to My Documents.
            If Len(strShortPSLFilename) < 1 Then
                OpenFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            Else : OpenFileDialog.InitialDirectory = Microsoft.VisualBasic.Left(strRecordPSLFilename, Len(strRecordPSLFilename) - Len(strShortPSLFilename))
            End If
            OpenFileDialog.FileName = ""

            OpenFileDialog.Filter = "Pressure Sensitive Logs (*.psl)|*.psl|All files (*.*)|*.*"

            ' Cancelling the dialog leaves the method before the wait cursor is shown or any file
            ' is opened, so nothing has to be undone.
            If OpenFileDialog.ShowDialog(Me) = DialogResult.OK Then
                lblStatusUpdate.Text = "Loading..."
                lblStatusUpdate.Invalidate()
                strRecordPSLFilename = OpenFileDialog.FileName
                ' The short name is the text after the last backslash. If the path has none,
                ' InStrRev returns 0 and the short name keeps its earlier value.
                intSlashLocation = InStrRev(strRecordPSLFilename, "\")
                If intSlashLocation <> 0 Then
                    strShortPSLFilename = Microsoft.VisualBasic.Right(strRecordPSLFilename, Len(strRecordPSLFilename) - intSlashLocation)
                End If
                Me.Text = "Pressure Sensitive Log Analysis - " & strShortPSLFilename
                info = My.Computer.FileSystem.GetFileInfo(strRecordPSLFilename)
                lngFileSize = info.Length
                ' A rough line count worked out from the byte size, used only as the total for the
                ' progress bar. For example, 53,000,814 bytes gives (53,000,814 - 814) / 53 =
                ' 1,000,000.
                lngFileLines = (lngFileSize - 814) / 53
                ' Lets the form repaint the status label and title before the long split blocks
                ' the UI thread.
                System.Windows.Forms.Application.DoEvents()
            Else
                Exit Sub
            End If

            ' Drops the last four characters of the source path (the extension) and adds the part
            ' suffix, so "C:\logs\run.psl" becomes "C:\logs\run PART 1.psl".
            strPSLPartName = Mid(strRecordPSLFilename, 1, Len(strRecordPSLFilename) - 4) & " PART " & intCurrentFile & ".psl"
            Me.Text = "Pressure Sensitive Log Analysis - " & strShortPSLFilename & " --> " & strPSLPartName

            If Len(strPSLPartName) > 0 Then

                ShowWaitCursor()
                lblStatusUpdate.Text = "Splitting..."
                lblStatusUpdate.Invalidate()
                System.Windows.Forms.Application.DoEvents()

                ' Append is False, so an existing part file with the same name is overwritten, not
                ' extended.
                file = My.Computer.FileSystem.OpenTextFileWriter(strPSLPartName, False)

                objReader = New System.IO.StreamReader(strRecordPSLFilename)
                ' The header is read strictly by position. Each heading line is read into
                ' strReadLine and thrown away, and the line after it holds the value. A missing or
                ' extra line shifts every later field, and the resulting conversion or index
                ' errors end in the Catch block.
                strReadLine = objReader.ReadLine()
                strPSLModel = objReader.ReadLine()
                strReadLine = objReader.ReadLine()
                strLineContents = objReader.ReadLine()
                ' Each comma-separated header line must have at least five fields. Fewer raises an
                ' index exception, and extra fields are ignored.
                Dim strTemp1() As String = Split(strLineContents, ",")
                arrButtons(1) = Trim(strTemp1(0))
                arrButtons(2) = Trim(strTemp1(1))
                arrButtons(3) = Trim(strTemp1(2))
                arrButtons(4) = Trim(strTemp1(3))
                arrButtons(5) = Trim(strTemp1(4))
                strReadLine = objReader.ReadLine()
                strPSLFirmwareVersion = objReader.ReadLine()
                strReadLine = objReader.ReadLine()
                ' CInt and CBool throw on text that cannot be converted, which stops the split
                ' before any sample is copied.
                intSerialSpeed = CInt(objReader.ReadLine())
                strReadLine = objReader.ReadLine()
                ' The raw line is assigned without CBool, so VB's implicit string-to-Boolean
                ' conversion is used. It accepts "True", "False" or numeric text and throws on
                ' anything else.
                booPSLConstantlyStreamEnabled = (objReader.ReadLine())
                strReadLine = objReader.ReadLine()
                booPSLStreamOnlyWhenThresholdReachedEnabled = CBool(objReader.ReadLine())
                strReadLine = objReader.ReadLine()
                strLineContents = objReader.ReadLine()
                Dim strTemp2() As String = Split(strLineContents, ",")
                intPSLDownThresholds(1) = strTemp2(0)
                intPSLDownThresholds(2) = strTemp2(1)
                intPSLDownThresholds(3) = strTemp2(2)
                intPSLDownThresholds(4) = strTemp2(3)
                intPSLDownThresholds(5) = strTemp2(4)
                strReadLine = objReader.ReadLine()
                strLineContents = objReader.ReadLine()
                Dim strTemp3() As String = Split(strLineContents, ",")
                intPSLUpThresholds(1) = strTemp3(0)
                intPSLUpThresholds(2) = strTemp3(1)
                intPSLUpThresholds(3) = strTemp3(2)
                intPSLUpThresholds(4) = strTemp3(3)
                intPSLUpThresholds(5) = strTemp3(4)
                strReadLine = objReader.ReadLine()
                booPSLTTLOutputsEnabled = CBool(objReader.ReadLine())
                strReadLine = objReader.ReadLine()
                booPSLLEDOuputsEnabled = objReader.ReadLine()
                strReadLine = objReader.ReadLine()
                booKeyboardEnabled = objReader.ReadLine()
                strReadLine = objReader.ReadLine()
                intHIDDebounceWindow = CInt(objReader.ReadLine())
                strReadLine = objReader.ReadLine()
                strLineContents = objReader.ReadLine()
                Dim strTemp4() As String = Split(strLineContents, ",")
                strPSLHIDCharsToOutput(1) = strTemp4(0)
                strPSLHIDCharsToOutput(2) = strTemp4(1)
                strPSLHIDCharsToOutput(3) = strTemp4(2)
                strPSLHIDCharsToOutput(4) = strTemp4(3)
                strPSLHIDCharsToOutput(5) = strTemp4(4)
                strReadLine = objReader.ReadLine()
                booPSLTTLEventMarkersToHIDEnabled = CBool(objReader.ReadLine())
                strReadLine = objReader.ReadLine()
                strLineContents = objReader.ReadLine()
                ' Only two event-mark characters are taken from this line, unlike the five values
                ' on the other comma-separated lines.
                Dim strTemp5() As String = Split(strLineContents, ",")
                strPSLHIDEventMarkCharsToOutput(1) = strTemp5(0)
                strPSLHIDEventMarkCharsToOutput(2) = strTemp5(1)
                strReadLine = objReader.ReadLine()
                intPSLCalibrationWeight = objReader.ReadLine()
                strReadLine = objReader.ReadLine()
                strLineContents = objReader.ReadLine()
                Dim strTemp6() As String = Split(strLineContents, ",")
                intPSLTAREValues(1) = strTemp6(0)
                intPSLTAREValues(2) = strTemp6(1)
                intPSLTAREValues(3) = strTemp6(2)
                intPSLTAREValues(4) = strTemp6(3)
                intPSLTAREValues(5) = strTemp6(4)
                strReadLine = objReader.ReadLine()
                strLineContents = objReader.ReadLine()
                Dim strTemp7() As String = Split(strLineContents, ",")
                intPSLCalibrationValues(1) = strTemp7(0)
                intPSLCalibrationValues(2) = strTemp7(1)
                intPSLCalibrationValues(3) = strTemp7(2)
                intPSLCalibrationValues(4) = strTemp7(3)
                intPSLCalibrationValues(5) = strTemp7(4)

                ' Each heading and its value go out in one WriteLine joined by vbCrLf, so the part
                ' file gets the same heading-then-value line pairs that the reader above expects.
                strLineItem = "[Model]" & vbCrLf & strPSLModel
                file.WriteLine(strLineItem)
                strLineItem = "[Buttons Installed]"
                file.WriteLine(strLineItem)
                ' Values are joined with ", ". They were trimmed when read, so the spacing in the
                ' output does not depend on the source's spacing.
                strLineItem = "" & arrButtons(1) & ", " & arrButtons(2) & ", " & arrButtons(3) & ", " & arrButtons(4) & ", " & arrButtons(5)
                file.WriteLine(strLineItem)
                strLineItem = "[Firmware]" & vbCrLf & strPSLFirmwareVersion
                file.WriteLine(strLineItem)
                strLineItem = "[Serial Speed]" & vbCrLf & intSerialSpeed
                file.WriteLine(strLineItem)
                ' Booleans are written through string concatenation, which gives "True" or
                ' "False". That text is what CBool accepts when the part is read back.
                strLineItem = "[Stream Constantly]" & vbCrLf & booPSLConstantlyStreamEnabled
                file.WriteLine(strLineItem)
                strLineItem = "[Stream When Threshold Reached]" & vbCrLf & booPSLStreamOnlyWhenThresholdReachedEnabled
                file.WriteLine(strLineItem)
                strLineItem = "[Button Down Thresholds]"
                file.WriteLine(strLineItem)
                strLineItem = "" & intPSLDownThresholds(1) & ", " & intPSLDownThresholds(2) & ", " & intPSLDownThresholds(3) & ", " & intPSLDownThresholds(4) & ", " & intPSLDownThresholds(5)
                file.WriteLine(strLineItem)
                strLineItem = "[Button Up Thresholds]"
                file.WriteLine(strLineItem)
                strLineItem = "" & intPSLUpThresholds(1) & ", " & intPSLUpThresholds(2) & ", " & intPSLUpThresholds(3) & ", " & intPSLUpThresholds(4) & ", " & intPSLUpThresholds(5)
                file.WriteLine(strLineItem)
                strLineItem = "[TTL Event Mark When Threshold Reached]" & vbCrLf & booPSLTTLOutputsEnabled
                file.WriteLine(strLineItem)
                strLineItem = "[Individual LEDS On When Threshold Reached]" & vbCrLf & booPSLLEDOuputsEnabled
                file.WriteLine(strLineItem)
                strLineItem = "[Type Keystroke When Button Threshold Reached]" & vbCrLf & booKeyboardEnabled
                file.WriteLine(strLineItem)
                strLineItem = "[Keyboard Characters Debouncing Window]" & vbCrLf & intHIDDebounceWindow
                file.WriteLine(strLineItem)
                strLineItem = "[Keyboard Characters To Type When Button Threshold Reached]"
                file.WriteLine(strLineItem)
                ' These characters are trimmed here because they were stored untrimmed when read.
                strLineItem = "" & Trim(strPSLHIDCharsToOutput(1)) & ", " & Trim(strPSLHIDCharsToOutput(2)) & ", " & Trim(strPSLHIDCharsToOutput(3)) & ", " & Trim(strPSLHIDCharsToOutput(4)) & ", " & Trim(strPSLHIDCharsToOutput(5))
                file.WriteLine(strLineItem)
                strLineItem = "[Type Keystroke For TTL Ins]" & vbCrLf & booPSLTTLEventMarkersToHIDEnabled
                file.WriteLine(strLineItem)
                strLineItem = "[Keyboard Characters To Type When TTL In Onset]"
                file.WriteLine(strLineItem)
                strLineItem = "" & Trim(strPSLHIDEventMarkCharsToOutput(1)) & ", " & Trim(strPSLHIDEventMarkCharsToOutput(2))
                file.WriteLine(strLineItem)
                strLineItem = "[Calibration Weight]" & vbCrLf & intPSLCalibrationWeight
                file.WriteLine(strLineItem)
                strLineItem = "[Tare Values For Each Button]"
                file.WriteLine(strLineItem)
                strLineItem = "" & intPSLTAREValues(1) & ", " & intPSLTAREValues(2) & ", " & intPSLTAREValues(3) & ", " & intPSLTAREValues(4) & ", " & intPSLTAREValues(5)
                file.WriteLine(strLineItem)
                strLineItem = "[Calibration Values For Each Button]"
                file.WriteLine(strLineItem)
                strLineItem = "" & intPSLCalibrationValues(1) & ", " & intPSLCalibrationValues(2) & ", " & intPSLCalibrationValues(3) & ", " & intPSLCalibrationValues(4) & ", " & intPSLCalibrationValues(5)
                file.WriteLine(strLineItem)

                ' The header is written before any samples, and every part follows the same order:
                ' header, [START], samples, [END].
                file.WriteLine("[START]")
                ' Reads past the source's own [START] line, which is not copied because [START]
                ' was already written above.
                strSampleLine = objReader.ReadLine()
                ' The loop ends on the [END] marker or at end of stream. If the source has no
                ' [END], the last line read is copied as a sample and the loop stops at end of
                ' file.
                Do Until strSampleLine = "[END]" OrElse objReader.EndOfStream
                    ' Counts every line read in the loop, including the final [END], so the
                    ' finished count is one more than the number of samples.
                    lngFileLine = lngFileLine + 1
                    strSampleLine = objReader.ReadLine()
                    If strSampleLine <> "[END]" Then
                        ' The per-part counter, kept separate from the overall line count.
                        lngLineCounter = lngLineCounter + 1
                        If lngLineCounter < 500001 Then
                            file.WriteLine(strSampleLine)
                        End If
                        ' When the 500,000th sample has been written, the current part is closed
                        ' with [END] and the counter goes back to 0, so the next sample becomes
                        ' sample 1 of the next part. A source with exactly 1,000,000 samples
                        ' therefore leaves a third part holding only a header, [START] and [END].
                        If lngLineCounter = 500000 Then
                            lngLineCounter = 0
                            file.WriteLine("[END]")
                            file.Close()
                            intCurrentFile = intCurrentFile + 1
                            ' Builds the next part name the same way as part 1, with the
                            ' incremented number, and shows it in the title so the user can see
                            ' which part is being written.
                            strPSLPartName = Mid(strRecordPSLFilename, 1, Len(strRecordPSLFilename) - 4) & " PART " & intCurrentFile & ".psl"
                            Me.Text = "Pressure Sensitive Log Analysis - " & strShortPSLFilename & " --> " & strPSLPartName
                            file = My.Computer.FileSystem.OpenTextFileWriter(strPSLPartName, False)
                            ' Repeats the header from the values parsed at the start, so each part
                            ' can be loaded on its own.
                            strLineItem = "[Model]" & vbCrLf & strPSLModel
                            file.WriteLine(strLineItem)
                            strLineItem = "[Buttons Installed]"
                            file.WriteLine(strLineItem)

                            strLineItem = "" & arrButtons(1) & ", " & arrButtons(2) & ", " & arrButtons(3) & ", " & arrButtons(4) & ", " & arrButtons(5)
                            file.WriteLine(strLineItem)
                            strLineItem = "[Firmware]" & vbCrLf & strPSLFirmwareVersion
                            file.WriteLine(strLineItem)
                            strLineItem = "[Serial Speed]" & vbCrLf & intSerialSpeed
                            file.WriteLine(strLineItem)
                            strLineItem = "[Stream Constantly]" & vbCrLf & booPSLConstantlyStreamEnabled
                            file.WriteLine(strLineItem)
                            strLineItem = "[Stream When Threshold Reached]" & vbCrLf & booPSLStreamOnlyWhenThresholdReachedEnabled
                            file.WriteLine(strLineItem)
                            strLineItem = "[Button Down Thresholds]"
                            file.WriteLine(strLineItem)
                            strLineItem = "" & intPSLDownThresholds(1) & ", " & intPSLDownThresholds(2) & ", " & intPSLDownThresholds(3) & ", " & intPSLDownThresholds(4) & ", " & intPSLDownThresholds(5)
                            file.WriteLine(strLineItem)
                            strLineItem = "[Button Up Thresholds]"
                            file.WriteLine(strLineItem)
                            strLineItem = "" & intPSLUpThresholds(1) & ", " & intPSLUpThresholds(2) & ", " & intPSLUpThresholds(3) & ", " & intPSLUpThresholds(4) & ", " & intPSLUpThresholds(5)
                            file.WriteLine(strLineItem)
                            strLineItem = "[TTL Event Mark When Threshold Reached]" & vbCrLf & booPSLTTLOutputsEnabled
                            file.WriteLine(strLineItem)
                            strLineItem = "[Individual LEDS On When Threshold Reached]" & vbCrLf & booPSLLEDOuputsEnabled
                            file.WriteLine(strLineItem)
                            strLineItem = "[Type Keystroke When Button Threshold Reached]" & vbCrLf & booKeyboardEnabled
                            file.WriteLine(strLineItem)
                            strLineItem = "[Keyboard Characters Debouncing Window]" & vbCrLf & intHIDDebounceWindow
                            file.WriteLine(strLineItem)
                            strLineItem = "[Keyboard Characters To Type When Button Threshold Reached]"
                            file.WriteLine(strLineItem)
                            strLineItem = "" & Trim(strPSLHIDCharsToOutput(1)) & ", " & Trim(strPSLHIDCharsToOutput(2)) & ", " & Trim(strPSLHIDCharsToOutput(3)) & ", " & Trim(strPSLHIDCharsToOutput(4)) & ", " & Trim(strPSLHIDCharsToOutput(5))
                            file.WriteLine(strLineItem)
                            strLineItem = "[Type Keystroke For TTL Ins]" & vbCrLf & booPSLTTLEventMarkersToHIDEnabled
                            file.WriteLine(strLineItem)
                            strLineItem = "[Keyboard Characters To Type When TTL In Onset]"
                            file.WriteLine(strLineItem)
                            strLineItem = "" & Trim(strPSLHIDEventMarkCharsToOutput(1)) & ", " & Trim(strPSLHIDEventMarkCharsToOutput(2))
                            file.WriteLine(strLineItem)
                            strLineItem = "[Calibration Weight]" & vbCrLf & intPSLCalibrationWeight
                            file.WriteLine(strLineItem)
                            strLineItem = "[Tare Values For Each Button]"
                            file.WriteLine(strLineItem)
                            strLineItem = "" & intPSLTAREValues(1) & ", " & intPSLTAREValues(2) & ", " & intPSLTAREValues(3) & ", " & intPSLTAREValues(4) & ", " & intPSLTAREValues(5)
                            file.WriteLine(strLineItem)
                            strLineItem = "[Calibration Values For Each Button]"
                            file.WriteLine(strLineItem)
                            strLineItem = "" & intPSLCalibrationValues(1) & ", " & intPSLCalibrationValues(2) & ", " & intPSLCalibrationValues(3) & ", " & intPSLCalibrationValues(4) & ", " & intPSLCalibrationValues(5)
                            file.WriteLine(strLineItem)
                            file.WriteLine("[START]")
                        End If
                        ' Called once for each sample copied, with the running line count and the
                        ' size-based estimate as the total.
                        MainProgressBar(lngFileLine, lngFileLines)
                    End If
                Loop
                ' Closes the last part. This runs whether the loop ended on [END] or at end of
                ' file.
                file.WriteLine("[END]")
                objReader.Close()
                objReader.Dispose()
                file.Close()

                ' One is subtracted because lngFileLine also counted the [END] line. For example,
                ' three samples followed by [END] gives lngFileLine = 4 and shows "Split 3
                ' samples".
                lblStatusUpdate.Text = "Split " & lngFileLine - 1 & " samples"
                prgProgressBar.Value = 100
                prgProgressBar.Invalidate()
                System.Windows.Forms.Application.DoEvents()

                ' The timer is enabled here so the bar, already set to 100, can be hidden later
                ' without blocking this method.
                tmrHideProgressBar.Enabled = True
                ShowCursor()


            End If

            ' After the Wait call, the title goes back to the plain application name without the
            ' part file name.
            Wait(2000)

            Me.Text = "Pressure Sensitive Log Analysis"
            System.Windows.Forms.Application.DoEvents()

        Catch ex As Exception
            ' Shows the message and stack trace, then resets the status, cursor and progress bar.
            ' Files already written stay on disk; the open part and the log are closed.
            If file IsNot Nothing Then file.Close()
            If objReader IsNot Nothing Then objReader.Close()
            MessageBox.Show("Cannot split PSL file. File may be be corrupt, not the correct version for this software or locked. Please try another file." & vbCrLf & vbCrLf & "Error message:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & ex.StackTrace & "", "Pressure Sensitive Log Analysis", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            ' The cursor and status are restored even when the exception came before the wait
            ' cursor was shown.
            ShowCursor()
            lblStatusUpdate.Text = "Ready"
            lblStatusUpdate.Invalidate()

            prgProgressBar.Value = 0
            prgProgressBar.Invalidate()
            tmrHideProgressBar.Enabled = True
        End Try
    End Sub

    Private Sub ExportQUARORIXDataForToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportQUARORIXDataForToolStripMenuItem.Click

    End Sub
End Class
