Imports System.Math
Imports System.Threading
Imports System.IO
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Excel

Partial Public Class frmTimeLockMDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Second pass: copies the .tmp log's header into the TAB file, then copies each log record,
    ''' tagging the record nearest in time to each spreadsheet reading with that reading's row
    ''' number and timestamp. A record is tagged as "record TAB row TAB timestamp"; an untagged
    ''' record gets "record TAB TAB" so the columns stay aligned.
    ''' </summary>
    Private Sub NEW_ExpGen_Timelockfile_Pass2()

        Dim file As StreamWriter
        Try

            Dim strNewRow(2) As String

            Dim blnTimeLockGenDataFound As Boolean = False
            Dim blnDataFound As Boolean = False
            Dim blnFirstLapFound As Boolean = False
            Dim blnEndLapFound As Boolean = False
            Dim blnAboveRange As Boolean = False

            Dim strPSLLineTemp(2) As String

            Dim strPSLDateTimeStamp As String

            Dim strExpGenDateTimeStamp As String
            Dim lngExpDateTimeStampInTicks As Long
            Dim intLineCounter As Long
            Dim blnTimelockStart As Boolean
            Dim lngHours1 As Long
            Dim lngMinutes1 As Long
            Dim lngSeconds1 As Integer
            Dim lngMilliseconds1 As Integer
            Dim lngPSLDateTimeStampInTicksArr(2) As Long

            blnTimelockStart = False

            'Open the working TAB file for creating the exp gen table
            Dim strFilename As String

            strFilename = strTABFilename
            ' DoEvents lets the label repaint before the long loop blocks the UI thread.
            lblStatusUpdate.Text = "Timelock Experiment Data to QUARORIX Log File (pass 2)..."
            lblStatusUpdate.Invalidate()
            Application.DoEvents()

            ' The input is the TAB filename with its last four characters replaced, so "run.tab"
            ' becomes "run.tmp". The .tmp file must already hold the log, because the TAB file
            ' itself is truncated below.
            filPSLFile2 = My.Computer.FileSystem.OpenTextFileReader(Mid$(strTABFilename, 1, (Len(strTABFilename) - 4)) & ".tmp")

            'Initialize fstream for writing to text file
            ' FileMode.Create empties any existing TAB file before the header is copied.
            Dim fstream As New FileStream(strFilename, FileMode.Create, FileAccess.Write)
            ' This local shadows the field of the same name, so the field is never written here.
            file = New StreamWriter(fstream)

            'Extract the header lines from the existing QUARORIX file to populate with experiment generated data at the end of this sub
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)

            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)

            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)

            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)
            strPSLTemp = filPSLFile2.ReadLine()
            file.WriteLine(strPSLTemp)

            ' A two-line window holds index 2, the earlier record, and index 1, the record after
            ' it. Every comparison uses this pair.
            strPSLLineTemp(2) = filPSLFile2.ReadLine()
            strPSLLineTemp(1) = filPSLFile2.ReadLine()

            'Keep track of the current line number
            intLineCounter = 2

            Dim intExpGenRecordCounter, intExpGenRowCount As Integer

            'START EXP GEN EXTRACTION HERE
            intExpGenRecordCounter = 0
            intExpGenRowCount = 1

            'Get the first row record and extract the date and time
            'get for the first data row: hour: minute: second: millisecond
            'Iterate through all new records in the exp gen file

            'GET FROM THE NEW SPREADSHEET FILE THE STARTING TIME 

            'Extract the experiment generated data start date and time stamp
            strExpGenDateTimeStamp = frmTimeLockExpGenMDI.fpExpGen.Sheets(0).Cells(intExpGenRowCount - 1, intAllKeysUpExpGenCol).Value

            ' Only the time of day is used, as milliseconds since midnight, and the date part is
            ' ignored. Hour is at characters 12-13, minute at 15-16, second at 18-19 and
            ' milliseconds at 21-23. For example, 13:05:07.250 gives 13*3600000 + 5*60000 + 7*1000
            ' + 250 = 47107250. A non-numeric field throws and ends in the Catch.
            lngHours1 = Mid(strExpGenDateTimeStamp, 12, 2) * 3600000
            lngMinutes1 = Mid(strExpGenDateTimeStamp, 15, 2) * 60000
            lngSeconds1 = Mid(strExpGenDateTimeStamp, 18, 2) * 1000
            lngMilliseconds1 = CInt(Mid(strExpGenDateTimeStamp, 21, 3))

            'Exp gen date time stamp in ticks
            lngExpDateTimeStampInTicks = lngHours1 + lngMinutes1 + lngSeconds1 + lngMilliseconds1

            MainProgressBar(intExpGenRowCount, intCSVFileLineCounter)

            lngPSLDateTimeStampInTicksArr(1) = 0
            lngPSLDateTimeStampInTicksArr(2) = 0

            ' The loop stops at the log's "[END]" line, or at the end of a log without one.
            While Not strPSLLineTemp(1) = "[END]" And Not strPSLLineTemp(2) = "[END]"

                'Ensure it gets the right data off the spreadsheet
                If Not strPSLLineTemp(1) = "[END]" And Not strPSLLineTemp(2) = "[END]" Then

                    'Just ensure no problem occurs with an index going over the upper bound intCSVFileLineCounter

                    If intExpGenRecordCounter < intCSVFileLineCounter And blnTimelockStart = False Then

                        Dim arrPSLTimestamp2() As String

                        arrPSLTimestamp2 = Split(strPSLLineTemp(2), ",")
                        strPSLDateTimeStamp = Trim(arrPSLTimestamp2(1))

                        ' A log record's timestamp is its second comma-separated field, in the
                        ' same layout as the spreadsheet timestamp. A record with no comma throws
                        ' here.
                        lngHours1 = Mid(strPSLDateTimeStamp, 12, 2) * 3600000
                        lngMinutes1 = Mid(strPSLDateTimeStamp, 15, 2) * 60000
                        lngSeconds1 = Mid(strPSLDateTimeStamp, 18, 2) * 1000
                        lngMilliseconds1 = CInt(Mid(strPSLDateTimeStamp, 21, 3))

                        'PSL date time stamp in ticks
                        lngPSLDateTimeStampInTicksArr(2) = lngHours1 + lngMinutes1 + lngSeconds1 + lngMilliseconds1

                        Dim arrPSLTimestamp1() As String
                        arrPSLTimestamp1 = Split(strPSLLineTemp(1), ",")
                        strPSLDateTimeStamp = Trim(arrPSLTimestamp1(1))

                        lngHours1 = Mid(strPSLDateTimeStamp, 12, 2) * 3600000
                        lngMinutes1 = Mid(strPSLDateTimeStamp, 15, 2) * 60000
                        lngSeconds1 = Mid(strPSLDateTimeStamp, 18, 2) * 1000
                        lngMilliseconds1 = CInt(Mid(strPSLDateTimeStamp, 21, 3))

                        'PSL date time stamp in ticks
                        'File to weigh into PSL log from UV spectrophotometer
                        lngPSLDateTimeStampInTicksArr(1) = lngHours1 + lngMinutes1 + lngSeconds1 + lngMilliseconds1

                        'If lngExpDateTimeStampInTicks > the PSL1/PSL2 dates in ticks value then we need to read a new row from the EXPGEN file

                        If lngExpDateTimeStampInTicks = lngPSLDateTimeStampInTicksArr(2) Then
                            blnDataFound = True
                        End If

                        ' The reading lies before the later record, so it belongs to one of the
                        ' pair. The midpoint decides. With records at 1000 and 1040, the midpoint
                        ' is 1020. A reading at 1025 tags the later record, and one at 1010 tags
                        ' the earlier one. A tie goes to the later record. A reading older than
                        ' both records also lands here and tags the earlier record.
                        If lngPSLDateTimeStampInTicksArr(1) > lngExpDateTimeStampInTicks And blnDataFound = False Then
                            Dim lngNegTakeAwayFromRecord2 As Double

                            lngNegTakeAwayFromRecord2 = (lngPSLDateTimeStampInTicksArr(1) - lngPSLDateTimeStampInTicksArr(2)) / 2
                            lngNegTakeAwayFromRecord2 = lngPSLDateTimeStampInTicksArr(2) + lngNegTakeAwayFromRecord2
                            If lngNegTakeAwayFromRecord2 <= lngExpDateTimeStampInTicks Then
                                'swap files
                                blnEndLapFound = True
                            Else
                                blnFirstLapFound = True
                            End If
                        End If

                    End If

                    ' Skip writing when the line was already written, tagged, by the previous
                    ' iteration's end-lap branch.
                    If blnTimelockStart = False AndAlso blnDataFound = False And blnFirstLapFound = False And blnEndLapFound = False Then

                        'write to file but only if the doppler lap 1 has not been found (then ignore)
                        'and if the doppler lap2 file hasnt been found (then go the next part to write to the file for lap 2, if blnDataFound = true)
                        file.WriteLine(strPSLLineTemp(2) & vbTab & vbTab)

                    End If

                    ' Cleared after one iteration, so only that single already-written line is
                    ' suppressed.
                    If blnTimelockStart = True Then
                        blnTimelockStart = False
                    End If

                    If intExpGenRecordCounter < intCSVFileLineCounter Then
                        If blnDataFound = True Then
                            'File to weigh into PSL log from UV spectrophotometer
                            file.WriteLine(strPSLLineTemp(2) & vbTab & intExpGenRowCount & vbTab & strExpGenDateTimeStamp)
                            blnDataFound = False

                            'FOR THIS TO WORK WE MUST NOT ENCOUNTER THE EOF FOR THE NEW CSV FILE WHILE TIMELOCKING - ERROR OCCURS

                            intExpGenRecordCounter = intExpGenRecordCounter + 1

                            ' At the last spreadsheet row the timestamp stops advancing. The
                            ' record counter still rises, and the intExpGenRecordCounter guards
                            ' then stop any further tagging. The remaining log records are copied
                            ' untagged.
                            If intExpGenRowCount < intCSVFileLineCounter Then
                                intExpGenRowCount = intExpGenRowCount + 1

                                strExpGenDateTimeStamp = frmTimeLockExpGenMDI.fpExpGen.Sheets(0).Cells(intExpGenRowCount - 1, intAllKeysUpExpGenCol).Value

                                lngHours1 = Mid(strExpGenDateTimeStamp, 12, 2) * 3600000
                                lngMinutes1 = Mid(strExpGenDateTimeStamp, 15, 2) * 60000
                                lngSeconds1 = Mid(strExpGenDateTimeStamp, 18, 2) * 1000
                                lngMilliseconds1 = CInt(Mid(strExpGenDateTimeStamp, 21, 3))

                                'Exp gen date time stamp in ticks
                                lngExpDateTimeStampInTicks = lngHours1 + lngMinutes1 + lngSeconds1 + lngMilliseconds1
                            End If
                        End If

                        If blnFirstLapFound = True Then

                            'File to weigh into PSL log from UV spectrophotometer
                            file.WriteLine(strPSLLineTemp(2) & vbTab & intExpGenRowCount & vbTab & strExpGenDateTimeStamp)
                            blnFirstLapFound = False

                            intExpGenRecordCounter = intExpGenRecordCounter + 1

                            If intExpGenRowCount < intCSVFileLineCounter Then
                                intExpGenRowCount = intExpGenRowCount + 1

                                strExpGenDateTimeStamp = frmTimeLockExpGenMDI.fpExpGen.Sheets(0).Cells(intExpGenRowCount - 1, intAllKeysUpExpGenCol).Value

                                lngHours1 = Mid(strExpGenDateTimeStamp, 12, 2) * 3600000
                                lngMinutes1 = Mid(strExpGenDateTimeStamp, 15, 2) * 60000
                                lngSeconds1 = Mid(strExpGenDateTimeStamp, 18, 2) * 1000
                                lngMilliseconds1 = CInt(Mid(strExpGenDateTimeStamp, 21, 3))

                                'Exp gen date time stamp in ticks
                                lngExpDateTimeStampInTicks = lngHours1 + lngMinutes1 + lngSeconds1 + lngMilliseconds1
                            End If
                        End If

                        If blnEndLapFound = True Then
                            file.WriteLine(strPSLLineTemp(2) & vbTab & vbTab)

                            file.WriteLine(strPSLLineTemp(1) & vbTab & intExpGenRowCount & vbTab & strExpGenDateTimeStamp)
                            blnEndLapFound = False
                            ' The later record has just been written, and the window shift below
                            ' makes it the earlier record. This flag stops it being written a
                            ' second time.
                            blnTimelockStart = True
                            intExpGenRecordCounter = intExpGenRecordCounter + 1
                            If intExpGenRowCount < intCSVFileLineCounter Then
                                intExpGenRowCount = intExpGenRowCount + 1

                                strExpGenDateTimeStamp = frmTimeLockExpGenMDI.fpExpGen.Sheets(0).Cells(intExpGenRowCount - 1, intAllKeysUpExpGenCol).Value

                                lngHours1 = Mid(strExpGenDateTimeStamp, 12, 2) * 3600000
                                lngMinutes1 = Mid(strExpGenDateTimeStamp, 15, 2) * 60000
                                lngSeconds1 = Mid(strExpGenDateTimeStamp, 18, 2) * 1000
                                lngMilliseconds1 = CInt(Mid(strExpGenDateTimeStamp, 21, 3))

                                'Exp gen date time stamp in ticks
                                lngExpDateTimeStampInTicks = lngHours1 + lngMinutes1 + lngSeconds1 + lngMilliseconds1

                            End If

                        End If
                    End If

                End If
                'Shift these 2 lines down below 
                strPSLLineTemp(2) = strPSLLineTemp(1)
                If filPSLFile2.EndOfStream Then strPSLLineTemp(1) = "[END]" Else strPSLLineTemp(1) = filPSLFile2.ReadLine()
                'Keep a count of the number of lines added to the PSL file
                intLineCounter = intLineCounter + 1

            End While

            'File to weigh into PSL log from UV spectrophotometer
            If strPSLLineTemp(2) = "[END]" Then
                file.WriteLine(strPSLLineTemp(2))
            ElseIf blnTimelockStart = False Then
                file.WriteLine(strPSLLineTemp(2) & vbTab & vbTab)
            End If

            If strPSLLineTemp(1) = "[END]" Then
                file.WriteLine(strPSLLineTemp(1))
            Else
                file.WriteLine(strPSLLineTemp(1) & vbTab & vbTab)
            End If

            'Close the current PSL log file
            filPSLFile2.Close()
            filPSLFile2.Dispose()

            'Close the new PSL log file
            file.Close()
            fstream.Close()

            file.Dispose()
            fstream.Dispose()

            'Give MDI progress bar visual feedback as load is completed
            prgProgressBar.Value = 100
            prgProgressBar.Invalidate()
            Application.DoEvents()

            'Start process of hiding progress bar
            tmrHideProgressBar.Enabled = True

            Me.ShowCursor()

        Catch ex As Exception

            MessageBox.Show("Cannot timelock PSL file. File may be be corrupt, not the correct version for this software or locked. Please try another file." & _
                            vbCrLf & vbCrLf & "Error message:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & ex.StackTrace & "", _
                                "Timelock Experiment Data to QUARORIX Log File", _
                                MessageBoxButtons.OKCancel, MessageBoxIcon.Error)

            Me.ShowCursor()
            If filPSLFile2 IsNot Nothing Then filPSLFile2.Close()
            If file IsNot Nothing Then file.Close()
            'Revert back to pre 'loading PSL log file' states
            Me.lblStatusUpdate.Text = "Ready"
            Me.lblStatusUpdate.Invalidate()

            ' Reset to 0 so a failed run does not show as complete.
            prgProgressBar.Value = 0
            prgProgressBar.Invalidate()

            'Start process of hiding progress bar
            tmrHideProgressBar.Enabled = True

        End Try

    End Sub

    Private Sub cmdDebug_Click(sender As System.Object, e As System.EventArgs) Handles cmdDebug.Click

    End Sub
End Class
