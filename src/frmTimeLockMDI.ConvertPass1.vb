' Inserts key-down event times from the first sheet of frmTimeLockExpGenMDI.fpExpGen into a copy
' of the log named by strTABFilename, and writes the result to a .tmp file beside it. The 38
' header lines are copied unchanged. A two-line window then slides down the log, and each data
' line is written with two tab-separated columns added: either both empty, or the event's 1-based
' row number and its date-time text. Events are placed in sheet order, at most
' intCSVFileLineCounter of them. Each event goes on the line whose time it equals, or else on the
' nearer of the two window lines, judged against their midpoint. Any failure, from file access to
' a malformed time or a missing field, ends in the single Catch block.
Imports System.IO
Imports System.IO.Ports
Imports System.Math

Partial Public Class frmTimeLockMDI
    Inherits System.Windows.Forms.Form

#Region "File Modification - Timelock Experimental Data File"

    Private Sub NEW_ExpGen_Timelockfile()
        Dim strLogLineSplit() As String
        Dim strExpGenDateTimeStamp As String
        Dim strTimeStamp As String
        Dim strSplitM() As String
        Dim strSplit() As String
        Dim lngExpGenTime As Long
        Dim lngHour As Long
        Dim lngMinute As Long
        Dim intSecond As Integer
        Dim intMillisecond As Integer
        Dim TimeCalc As Double
        Dim minus1 As Boolean
        ' minus2 means the waiting event is tagged on the current (earlier) window line, and
        ' minus3 means it is tagged on the next line; at most one of UpDate1Line, minus2 and
        ' minus3 is set in an iteration.
        Dim minus2 As Boolean
        Dim minus3 As Boolean
        ' Set when the event time exactly equals the current line's time; it stops the midpoint
        ' test from running in the same iteration.
        Dim UpDate1Line As Boolean
        ' Set after the next line has already been written tagged, so that the following
        ' iteration, where that line has become the current one, neither searches nor writes it a
        ' second time.
        Dim SkipSearch As Boolean
        Dim MatchFound As Boolean
        ' Counts events already placed, from 0; intExpGenRowCount is the 1-based tag number of the
        ' event now waiting to be placed.
        Dim intExpGenRecordCounter As Integer
        Dim intExpGenRowCount As Integer
        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim lngLineCounter As Long

        ' lngLogLineTimes and strLogLineSplit use index 2 for the current (earlier) line and index
        ' 1 for the line after it; index 0 is not used.
        Dim lngLogLineTimes() As Long

        'write info to temp file
        Dim file As System.IO.StreamWriter
        Dim fs5 As System.IO.FileStream
        Dim strTempFileName As String


        Try

            ReDim strSplitM(2)

            minus1 = False
            UpDate1Line = False
            minus2 = False
            minus3 = False
            MatchFound = False

            ReDim strLogLineSplit(2)
            ReDim lngLogLineTimes(2)

            SkipSearch = False

            ' Drops the last four characters and adds ".tmp", so "run01.tab" becomes "run01.tmp";
            ' FileMode.Create below replaces any earlier file of that name, and the source file is
            ' only read.
            strTempFileName = Mid$(strTABFilename, 1, Len(strTABFilename) - 4) & ".tmp"

            lblStatusUpdate.Text = "Timelock Experiment Data to QUARORIX Log File (pass 1)..."

            ' Invalidate plus DoEvents let the label repaint now, because the rest of the work
            ' runs on the UI thread without yielding.
            lblStatusUpdate.Invalidate()
            System.Windows.Forms.Application.DoEvents()

            ' filPSLFile is held at form level, which is why the Catch block can still close it.
            filPSLFile = My.Computer.FileSystem.OpenTextFileReader(strTABFilename)

            'write info to temp file
            fs5 = New FileStream(strTempFileName, FileMode.Create, FileAccess.Write)
            file = New StreamWriter(fs5)


            ' Header lines are copied verbatim with no parsing; the data and its timestamps start
            ' after them.
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile.ReadLine
            file.WriteLine(strPSLTemp)

            ' Seeds the window: index 2 gets the first data line and index 1 the line after it, so
            ' each pass looks at one line and its successor.
            strLogLineSplit(2) = filPSLFile.ReadLine
            strLogLineSplit(1) = filPSLFile.ReadLine

            lngLineCounter = 2

            intExpGenRecordCounter = 0

            intExpGenRowCount = 1

            ' Sheet rows are zero-based, so tag number intExpGenRowCount reads sheet row
            ' intExpGenRowCount - 1 in the key-down column. The first event is tag 1, sheet row 0.
            strExpGenDateTimeStamp = frmTimeLockExpGenMDI.fpExpGen.Sheets(0).Cells(intExpGenRowCount - 1, intFirstKeyDownExpGenCol).Value

            ' Takes only the time of day from fixed positions and ignores the date characters. For
            ' example, "13" at 12-13, "45" at 15-16, "30" at 18-19 and "250" at 21-23 give
            ' 46800000 + 2700000 + 30000 + 250 = 49530250 ms. The pieces convert to numbers
            ' implicitly, so a short or non-numeric stamp throws into Catch.
            lngHour = Mid$(strExpGenDateTimeStamp, 12, 2) * 60 * 60 * 1000
            lngMinute = Mid$(strExpGenDateTimeStamp, 15, 2) * 60 * 1000
            intSecond = Mid$(strExpGenDateTimeStamp, 18, 2) * 1000
            intMillisecond = Mid$(strExpGenDateTimeStamp, 21, 3)
            lngExpGenTime = lngHour + lngMinute + intSecond + intMillisecond


            ' Called once here, with the first row number and the event count; nothing inside the
            ' loop calls it again.
            MainProgressBar(intExpGenRowCount, intCSVFileLineCounter)

            lngLogLineTimes(1) = 0
            lngLogLineTimes(2) = 0
            ' The window stops as soon as either line is "[END]", whether that line was read from
            ' the file or set below when the stream runs out.
            Do While strLogLineSplit(1) <> "[END]" And strLogLineSplit(2) <> "[END]"

                If strLogLineSplit(1) <> "[END]" And strLogLineSplit(2) <> "[END]" Then

                    ' intExpGenRecordCounter counts events from 0, so intCSVFileLineCounter events
                    ' are placed. After that, the remaining lines are copied with empty columns.
                    If intExpGenRecordCounter < intCSVFileLineCounter And Not SkipSearch Then


                        'Avoid Compass timing lapses
                        strSplit = Split(strLogLineSplit(2), ",", , CompareMethod.Binary)
                        ' The second comma-separated field of a log line holds its timestamp; a
                        ' line with no comma has no such field, and the index throws into Catch.
                        strTimeStamp = Trim(strSplit(1))

                        lngHour = Mid$(strTimeStamp, 12, 2) * 60 * 60 * 1000
                        lngMinute = Mid$(strTimeStamp, 15, 2) * 60 * 1000
                        intSecond = Mid$(strTimeStamp, 18, 2) * 1000
                        intMillisecond = Mid$(strTimeStamp, 21, 3)
                        lngLogLineTimes(2) = lngHour + lngMinute + intSecond + intMillisecond

                        'Extract 1
                        strSplitM = Split(strLogLineSplit(1), ",", , CompareMethod.Binary)
                        strTimeStamp = Trim(strSplitM(1))

                        lngHour = Mid$(strTimeStamp, 12, 2) * 60 * 60 * 1000
                        lngMinute = Mid$(strTimeStamp, 15, 2) * 60 * 1000
                        intSecond = Mid$(strTimeStamp, 18, 2) * 1000
                        intMillisecond = Mid$(strTimeStamp, 21, 3)
                        lngLogLineTimes(1) = lngHour + lngMinute + intSecond + intMillisecond

                        If lngExpGenTime = lngLogLineTimes(2) Then
                            UpDate1Line = True
                        End If

                        ' An event is placed against the midpoint only once the next line is later
                        ' than it; otherwise the event keeps waiting and the window moves on. An
                        ' event earlier than the current line also passes this test and is then
                        ' tagged on the current line, because the midpoint lies above it.
                        If lngLogLineTimes(1) > lngExpGenTime And Not UpDate1Line Then
                            ' Midpoint of the two line times. With current 1000 and next 1100 the
                            ' midpoint is 1050: an event at 1040 sets minus2 (current line), while
                            ' an event at 1050 or 1060 sets minus3 (next line), so a tie goes to
                            ' the later line.
                            TimeCalc = (lngLogLineTimes(1) - lngLogLineTimes(2)) / 2
                            TimeCalc = lngLogLineTimes(2) + TimeCalc

                            If TimeCalc <= lngExpGenTime Then
                                minus3 = True
                            Else
                                minus2 = True
                            End If

                        End If

                    End If

                    If Not SkipSearch Then
                        ' Writes the current line with empty columns only when no flag claims it;
                        ' each flagged case writes the line itself further down.
                        If Not UpDate1Line And Not minus2 And Not minus3 Then
                            file.WriteLine(strLogLineSplit(2) & Chr(9) & Chr(9))

                        End If
                    End If
                    ' Clears the flag so that exactly one iteration is skipped.
                    If SkipSearch Then
                        SkipSearch = False
                    End If


                    ' Each of the three tag branches writes the line, counts the event and loads
                    ' the next sheet row; the flags are exclusive, so at most one branch runs per
                    ' line.
                    If intExpGenRecordCounter < intCSVFileLineCounter Then

                        If UpDate1Line Then

                            ' Output format: the log line, a tab, the 1-based row number, a tab,
                            ' then the event stamp exactly as the sheet cell holds it.
                            file.WriteLine(strLogLineSplit(2) & Chr(9) & intExpGenRowCount & Chr(9) & strExpGenDateTimeStamp)

                            UpDate1Line = False
                            intExpGenRecordCounter = intExpGenRecordCounter + 1
                            ' At the last row no further event is loaded, and intExpGenRecordCounter has
                            ' then reached its limit, so no more matching runs.
                            If intExpGenRowCount < intCSVFileLineCounter Then
                                intExpGenRowCount = intExpGenRowCount + 1

                                strExpGenDateTimeStamp = frmTimeLockExpGenMDI.fpExpGen.Sheets(0).Cells(intExpGenRowCount - 1, intFirstKeyDownExpGenCol).Value

                                lngHour = Mid$(strExpGenDateTimeStamp, 12, 2) * 60 * 60 * 1000
                                lngMinute = Mid$(strExpGenDateTimeStamp, 15, 2) * 60 * 1000
                                intSecond = Mid$(strExpGenDateTimeStamp, 18, 2) * 1000
                                intMillisecond = Mid$(strExpGenDateTimeStamp, 21, 3)
                                lngExpGenTime = lngHour + lngMinute + intSecond + intMillisecond

                            End If
                        End If
                        ' The event lies nearer the current line than the next, so the current
                        ' line carries the tag.
                        If minus2 Then

                            file.WriteLine(strLogLineSplit(2) & Chr(9) & intExpGenRowCount & Chr(9) & strExpGenDateTimeStamp)

                            minus2 = False
                            intExpGenRecordCounter = intExpGenRecordCounter + 1
                            If intExpGenRowCount < intCSVFileLineCounter Then
                                intExpGenRowCount = intExpGenRowCount + 1

                                strExpGenDateTimeStamp = frmTimeLockExpGenMDI.fpExpGen.Sheets(0).Cells(intExpGenRowCount - 1, intFirstKeyDownExpGenCol).Value

                                lngHour = Mid$(strExpGenDateTimeStamp, 12, 2) * 60 * 60 * 1000
                                lngMinute = Mid$(strExpGenDateTimeStamp, 15, 2) * 60 * 1000
                                intSecond = Mid$(strExpGenDateTimeStamp, 18, 2) * 1000
                                intMillisecond = Mid$(strExpGenDateTimeStamp, 21, 3)
                                lngExpGenTime = lngHour + lngMinute + intSecond + intMillisecond
                            End If
                        End If
                        ' The event lies at or past the midpoint, so both window lines are written
                        ' now: the current line untagged and the next line tagged. SkipSearch
                        ' keeps that next line from being rewritten or searched again when it
                        ' becomes current.
                        If minus3 Then

                            file.WriteLine(strLogLineSplit(2) & Chr(9) & Chr(9))

                            file.WriteLine(strLogLineSplit(1) & Chr(9) & intExpGenRowCount & Chr(9) & strExpGenDateTimeStamp)

                            minus3 = False
                            SkipSearch = True
                            intExpGenRecordCounter = intExpGenRecordCounter + 1
                            If intExpGenRowCount < intCSVFileLineCounter Then
                                intExpGenRowCount = intExpGenRowCount + 1

                                strExpGenDateTimeStamp = frmTimeLockExpGenMDI.fpExpGen.Sheets(0).Cells(intExpGenRowCount - 1, intFirstKeyDownExpGenCol).Value

                                lngHour = Mid$(strExpGenDateTimeStamp, 12, 2) * 60 * 60 * 1000
                                lngMinute = Mid$(strExpGenDateTimeStamp, 15, 2) * 60 * 1000
                                intSecond = Mid$(strExpGenDateTimeStamp, 18, 2) * 1000
                                intMillisecond = Mid$(strExpGenDateTimeStamp, 21, 3)
                                lngExpGenTime = lngHour + lngMinute + intSecond + intMillisecond
                            End If
                        End If
                    End If
                    ' Slides the window down by one line; the old current line has already been
                    ' written, or was written tagged earlier.
                    strLogLineSplit(2) = strLogLineSplit(1)
                    ' When the stream runs out, "[END]" is put in its place, so the output then
                    ' ends with an "[END]" line even if the source had none. If the file has its
                    ' own "[END]" line, reading stops there and any lines after it are not copied.
                    If filPSLFile.EndOfStream Then strLogLineSplit(1) = "[END]" Else strLogLineSplit(1) = filPSLFile.ReadLine
                    lngLineCounter = lngLineCounter + 1
                End If
            Loop

            ' The loop stops as soon as either window line is "[END]", so both held lines are
            ' written here, the current one unless it was already written tagged. The "[END]"
            ' marker is kept without the added tabs.
            If strLogLineSplit(2) = "[END]" Then
                file.WriteLine(strLogLineSplit(2))
            ElseIf Not SkipSearch Then
                file.WriteLine(strLogLineSplit(2) & Chr(9) & Chr(9))
            End If
            If strLogLineSplit(1) = "[END]" Then
                file.WriteLine(strLogLineSplit(1))

            Else
                file.WriteLine(strLogLineSplit(1) & Chr(9) & Chr(9))
            End If

            filPSLFile.Close()
            filPSLFile.Dispose()
            ' Closing the writer flushes its buffered lines into the .tmp file.
            file.Close()
            fs5.Close()
            file.Dispose()
            fs5.Dispose()

            ' On success the status label keeps the pass-1 text; only the Catch path resets it to
            ' "Ready".
            prgProgressBar.Value = 100
            prgProgressBar.Invalidate()
            System.Windows.Forms.Application.DoEvents()

            Me.tmrHideProgressBar.Enabled = True
            ShowCursor()
            Wait(2000)


        Catch excError As Exception
            ' The OK/Cancel result is not read; either way the method returns, and whatever was
            ' written before the failure stays in the .tmp file.
            MessageBox.Show("Cannot timelock PSL file. File may be be corrupt, not the correct version for this software or locked. Please try another file." & vbNewLine & vbNewLine & "Error message:" & vbNewLine & vbNewLine & excError.Message & vbNewLine & vbNewLine & excError.StackTrace & "", "Timelock Experiment Data to QUARORIX Log File", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)

            ShowCursor()
            If filPSLFile IsNot Nothing Then filPSLFile.Close()
            ' Closing the StreamWriter also closes the FileStream fs5 underneath it.
            If file IsNot Nothing Then file.Close()

            ' Puts the status label and progress bar back to their idle state, and the timer is
            ' left enabled as on the success path.
            lblStatusUpdate.Text = "Ready"
            lblStatusUpdate.Invalidate()

            prgProgressBar.Value = 0
            prgProgressBar.Invalidate()

            Me.tmrHideProgressBar.Enabled = True
        End Try

    End Sub

#End Region

End Class
