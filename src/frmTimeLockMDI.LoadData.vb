' Loads a PSL log file into the raw-data grid on frmTimeLockQUARORIXDataMDI and shows progress
' while it does. Load_Data clears the grid and the graph, then skips the header lines. It
' estimates the row count from the file size and reads samples until [END] or end of file. For
' each sample it splits the line, decodes five force values and two TTL bits, and writes them to
' one grid row, then trims the unused rows. During the load it calls MainProgressBar, which
' updates the bar and, through UpdateRAMCPUUsage, the RAM/CPU label only when the whole percentage
' changes. Relabel_Raw_Data sets the header row and column widths for that grid.
Partial Public Class frmTimeLockMDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Touches only the header row and column widths of sheet 0 of fpRawData and writes no data
    ''' cells, so its result does not depend on whether Load_Data has run.
    ''' </summary>
    Private Sub Relabel_Raw_Data()
        Dim strPostCode(21) As String

        ' The same TextCellType object and the same BevelBorder object are assigned to every
        ' header cell below, rather than a new one per cell.
        Dim Cell11Type2 As New FarPoint.Win.Spread.CellType.TextCellType
        Dim border2 As New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.FromArgb(230, 230, 230), _
        Color.FromArgb(230, 230, 230), 1, 0, 0, 1, 1)
        ' Columns 3 to 9 are only 40 or 20 wide, so their labels are rotated to run vertically;
        ' the 70-high header row set below gives the rotated text room.
        Cell11Type2.TextOrientation = FarPoint.Win.TextOrientation.RotatedUp
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 3).CellType = Cell11Type2
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 4).CellType = Cell11Type2
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 5).CellType = Cell11Type2
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 6).CellType = Cell11Type2
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 7).CellType = Cell11Type2
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 8).CellType = Cell11Type2
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 9).CellType = Cell11Type2
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 0).Border = border2
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 1).Border = border2
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 2).Border = border2
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 3).Border = border2
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 4).Border = border2
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 5).Border = border2
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 6).Border = border2
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 7).Border = border2
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 8).Border = border2
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 9).Border = border2
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 10).Border = border2
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 11).Border = border2
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 12).Border = border2
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 13).Border = border2

        ' Column 0 is the widest because Load_Data writes the whole raw line into it, while
        ' columns 8 and 9 only ever receive a 0 or 1.
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Columns(0).Width = 280
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Columns(1).Width = 140
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Columns(2).Width = 100
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Columns(3).Width = 40
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Columns(4).Width = 40
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Columns(5).Width = 40
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Columns(6).Width = 40
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Columns(7).Width = 40
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Columns(8).Width = 20
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Columns(9).Width = 20

        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Columns(10).Width = 75
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Columns(11).Width = 140
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Columns(12).Width = 75
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Columns(13).Width = 140

        ' The height must fit both the rotated labels and the two-line labels built with vbCrLf.
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Rows(0).Height = 70

        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 0).Text = "JALROTEC QUARORIX" & vbCrLf & "Raw Data"
        ' Every label is bottom-aligned, so the one-line, two-line and rotated labels all sit on
        ' the same baseline.
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 1).Text = "PC RTC"
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 2).Text = "Elapsed Windows" & vbCrLf & "HPC (mS)"
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom

        ' Colours group the columns: green for the five force columns 3 to 7, red for the TTL
        ' columns 8 and 9, and blue for columns 10 to 13. Load_Data fills only columns 0 to 9, so
        ' the blue columns get headers here but no values from that method.
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 3).Text = "B1 Force"
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 3).ForeColor = Color.Green
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 4).Text = "B2 Force"
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 4).ForeColor = Color.Green
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 5).Text = "B3 Force"
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 5).ForeColor = Color.Green
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 6).Text = "B4 Force"
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 6).ForeColor = Color.Green
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 7).Text = "B5 Force"
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 7).ForeColor = Color.Green
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 8).Text = "TTL in 1"
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 8).ForeColor = Color.Red
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 9).Text = "TTL in 2"
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 9).ForeColor = Color.Red
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 10).Text = "Exp Gen Row"
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 10).ForeColor = Color.Blue
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 11).Text = "First Key Down RTC" & vbCrLf & "(Exp Gen)"
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 11).ForeColor = Color.Blue
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 12).Text = "Exp Gen Row"
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 12).ForeColor = Color.Blue
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 13).Text = "All Keys Up RTC" & vbCrLf & "(Exp Gen)"
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 13).ForeColor = Color.Blue
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnHeader.Cells(0, 13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom

    End Sub

    ''' <summary>
    ''' Builds the status text "RAM: n Mb / CPU: n%" from the current process's working set and
    ''' cpuCounter; MainProgressBar calls it only when the bar moves, so the label refreshes at most
    ''' once per percentage step.
    ''' </summary>
    Private Sub UpdateRAMCPUUsage()
        Dim cpuUsage As String
        Dim memSize As Long
        Dim memUsage As String
        Dim thisProc As System.Diagnostics.Process = System.Diagnostics.Process.GetCurrentProcess()
        memSize = thisProc.WorkingSet64
        ' Two integer divisions by 1024 turn bytes into whole megabytes, truncating: 157,286,400
        ' bytes becomes 153,600 and then 150.
        memSize = memSize \ 1024 \ 1024
        ' The custom format "###" prints nothing for zero, so a working set under 1 MB reads "RAM:
        ' Mb".
        memUsage = "RAM: " & memSize.ToString("###") & " Mb"
        ' The "#0" format rounds the counter's value to a whole number and always shows at least
        ' one digit, so zero prints as "0".
        cpuUsage = "CPU: " & cpuCounter.NextValue().ToString("#0") & "%"
        lblRAMCPU.Text = memUsage & " / " & cpuUsage
    End Sub

    ''' <summary>
    ''' The parameters have no As clause, so they are Object and the arithmetic below is late-bound;
    ''' Load_Data passes the sample counter and the estimated row count.
    ''' </summary>
    Sub MainProgressBar(ByVal lngProgressValue, ByVal lngProgressOutOf)
        Try
            ' A zero value or a zero total does nothing, which also prevents division by zero. The
            ' estimate is zero for files of 788 to 840 bytes, because (size - 814) / 53 rounds to
            ' 0 there, so such loads never move the bar until Load_Data sets it to 100.
            If lngProgressValue <> 0 And lngProgressOutOf <> 0 Then
                ' Int floors the ratio: 37 of 200 gives 18.5, which becomes 18.
                intProgressPercentage = Int(lngProgressValue / lngProgressOutOf * 100)
                ' The work below runs only when the percentage has changed and is not over 100. A
                ' file with more samples than the estimate therefore stops updating once it passes
                ' 100%. A negative estimate from a file under 788 bytes gives negative
                ' percentages, which pass this test but match no Case.
                If intProgressPercentageLastVal <> intProgressPercentage And _
                          intProgressPercentage <= 100 Then
                    ' Each Case rounds the percentage up to the next multiple of 5, so 18 shows as
                    ' 20, 0 shows as 5, and any value from 96 fills the bar.
                    Select Case intProgressPercentage
                        Case 0 To 5
                            prgProgressBar.Value = 5
                            Call UpdateRAMCPUUsage()
                        Case 6 To 10
                            prgProgressBar.Value = 10
                            Call UpdateRAMCPUUsage()
                        Case 11 To 15
                            prgProgressBar.Value = 15
                            Call UpdateRAMCPUUsage()
                        Case 16 To 20
                            prgProgressBar.Value = 20
                            Call UpdateRAMCPUUsage()
                        Case 21 To 25
                            prgProgressBar.Value = 25
                            Call UpdateRAMCPUUsage()
                        Case 26 To 30
                            prgProgressBar.Value = 30
                            Call UpdateRAMCPUUsage()
                        Case 31 To 35
                            prgProgressBar.Value = 35
                            Call UpdateRAMCPUUsage()
                        Case 36 To 40
                            prgProgressBar.Value = 40
                            Call UpdateRAMCPUUsage()
                        Case 41 To 45
                            prgProgressBar.Value = 45
                            Call UpdateRAMCPUUsage()
                        Case 46 To 50
                            prgProgressBar.Value = 50
                            Call UpdateRAMCPUUsage()
                        Case 51 To 55
                            prgProgressBar.Value = 55
                            Call UpdateRAMCPUUsage()
                        Case 56 To 60
                            prgProgressBar.Value = 60
                            Call UpdateRAMCPUUsage()
                        Case 61 To 65
                            prgProgressBar.Value = 65
                            Call UpdateRAMCPUUsage()
                        Case 66 To 70
                            prgProgressBar.Value = 70
                            Call UpdateRAMCPUUsage()
                        Case 71 To 75
                            prgProgressBar.Value = 75
                            Call UpdateRAMCPUUsage()
                        Case 76 To 80
                            prgProgressBar.Value = 80
                            Call UpdateRAMCPUUsage()
                        Case 81 To 85
                            prgProgressBar.Value = 85
                            Call UpdateRAMCPUUsage()
                        Case 86 To 90
                            prgProgressBar.Value = 90
                            Call UpdateRAMCPUUsage()
                        Case 91 To 95
                            prgProgressBar.Value = 95
                            Call UpdateRAMCPUUsage()
                        Case 96 To 100
                            prgProgressBar.Value = 100
                            Call UpdateRAMCPUUsage()
                    End Select
                    ' The last value is stored even when no Case matched, so a repeated negative
                    ' percentage is also skipped.
                    intProgressPercentageLastVal = intProgressPercentage
                    prgProgressBar.Invalidate()
                    ' Load_Data's read loop runs on the UI thread, so without DoEvents the bar and
                    ' labels would not repaint until the whole file was loaded.
                    Application.DoEvents()
                End If
            End If
        Catch ex As Exception
            ' The error dialog offers OK and Cancel, but the choice is not used; either button
            ' leads to the same reset of the cursor, status text and bar.
            MessageBox.Show("An error has occured." & vbCrLf & vbCrLf _
               & "Error message:" & vbCrLf & vbCrLf _
               & ex.Message & vbCrLf & vbCrLf _
               & ex.StackTrace _
               & vbNullString, "Timelock Experiment Data to QUARORIX Log File", _
            MessageBoxButtons.OKCancel, _
            MessageBoxIcon.Error)
            ShowCursor()
            lblStatusUpdate.Text = "Ready"
            lblStatusUpdate.Invalidate()
            prgProgressBar.Value = 0
            prgProgressBar.Invalidate()
            ' Enables tmrHideProgressBar, as the end of Load_Data also does.
            tmrHideProgressBar.Enabled = True
        End Try
    End Sub


    ''' <summary>
    ''' Fills sheet 0 of fpRawData from the file named in txtPSLFilename. It uses the class-level
    ''' counter lngPSLFileLineCounter and the reader filPSLFile. When the loop ends, the counter
    ''' holds the number of samples shown.
    ''' </summary>
    Public Sub Load_Data()
        Dim lngEstimatedRowCount As Long
        Dim fi As System.IO.FileInfo
        ' All rows are removed first; the row count is rebuilt from the size estimate once the
        ' header has been skipped.
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Rows.Clear()
        Call ShowWaitCursor()
        ' The graph's data is only cleared here; nothing in this method refills it.
        frmTimeLockGraphMDI.nicButtonGraph.ClearData()
        lblStatusUpdate.Text = "Loading..."
        lngPSLFileLineCounter = 0
        ' The same path is opened again as a text reader below, so the size and the content both
        ' come from one file.
        fi = My.Computer.FileSystem.GetFileInfo(frmTimeLockQUARORIXDataMDI.txtPSLFilename.Text)
        Dim intForce As Integer
        Dim TTL1 As Integer
        Dim TTL2 As Integer

        Dim fileSize As Long
        Dim strIntTemp As String

        ' The estimate assumes an 814-byte header and 53-byte lines, and CLng rounds the result: a
        ' 54,814-byte file gives 54,000 / 53 = 1,018.87, so 1,019 rows. The grid is then sized to
        ' the estimate plus 1,000.
        fileSize = fi.Length

        ' Estimate size of final PSL file
        lngEstimatedRowCount = CLng(((fileSize - 814) / 53))

        ' The non logged part of the PSL file is 814 bytes
        '   need to minus this value from file size
        ' Each log data line is 53 bytes

        filPSLFile = My.Computer.FileSystem.OpenTextFileReader(frmTimeLockQUARORIXDataMDI.txtPSLFilename.Text)
        'Get PSL
        strPSLTemp = filPSLFile.ReadLine() 'Start of standard PSL data file
        ' The header is skipped by position, with 37 ReadLine calls and no check of their content.
        ' A header with a different number of lines would shift which line the loop starts from.
        strPSLTemp = filPSLFile.ReadLine() 'End of standard PSL data file
        strPSLTemp = filPSLFile.ReadLine() 'PSLV
        strPSLTemp = filPSLFile.ReadLine() 'date
        strPSLTemp = filPSLFile.ReadLine() '1 row col
        strPSLTemp = filPSLFile.ReadLine() 'Usertext1:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext2:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext3:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext4:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext5:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext6:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext7:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext8:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext9:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext10:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext11:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext12:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext13:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext14:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext15:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext16:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext17:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext18:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext19:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext20:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext21:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext22:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext23:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext24:
        strPSLTemp = filPSLFile.ReadLine() 'Usertext25:
        strPSLTemp = filPSLFile.ReadLine() 'header_end
        strPSLTemp = filPSLFile.ReadLine() 'Start of standard PSL data file
        strPSLTemp = filPSLFile.ReadLine() 'End of standard PSL data file
        strPSLTemp = filPSLFile.ReadLine() 'none
        strPSLTemp = filPSLFile.ReadLine() 'data
        strPSLTemp = filPSLFile.ReadLine()
        strPSLTemp = filPSLFile.ReadLine()
        lngPSLFileLineCounter = 0

        'Import PSL
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Rows.Count = lngEstimatedRowCount + 1000


        ' The first test sees the last header line read above. After that, each pass reads one
        ' line and writes it only if it is not [END] or blank. Sample n of the file goes to grid
        ' row n - 1. A file that ends without [END] stops at its end.
        Do While strPSLTemp <> "[END]" And strPSLTemp IsNot Nothing
            ' The counter rises before each read, including the pass that reads [END] or reaches
            ' the end of the file.
            lngPSLFileLineCounter = lngPSLFileLineCounter + 1
            ' The limit is tested before the read, so at most 1,500,000 samples are written;
            ' either dialog button leaves the loop.
            If lngPSLFileLineCounter > 1500000 Then
                MessageBox.Show("File truncated to first 1,500,000 samples." & vbCrLf & vbCrLf & "Consider splitting the PSL file into multiple parts using the Pressure Sensitive Log Analysis module, Tools | Split.", "PSL File Truncated", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
                Exit Do
            End If
            ' The percentage is measured against the estimate, not the real sample count, so it
            ' can pass 100 or stop short of it.
            MainProgressBar(lngPSLFileLineCounter, lngEstimatedRowCount)
            ' ReadLine returns Nothing once the file has no more lines, which ends the loop at the
            ' next test.
            strPSLTemp = filPSLFile.ReadLine()

            ' VB compares Nothing as equal to "", so at end of file this test fails and no row is
            ' written; the IsNot Nothing check on the ElseIf stops that case from being counted as
            ' a blank line. Column 0 receives the whole raw line, not just field 0. A line with
            ' fewer than four comma-separated fields raises an index exception that this method
            ' does not catch.
            If strPSLTemp <> "[END]" And strPSLTemp <> "" Then
                ' strPSLTemp = 8228,2016-10-18 23:2:22,729567,05FFC,08,50,
                Dim strPSLTemParts() As String = Split(strPSLTemp, ",")
                ' A file with lines shorter than the estimate assumes holds more samples, so the
                ' grid grows by another 1,000 rows whenever it is full.
                If lngPSLFileLineCounter > frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Rows.Count Then frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Rows.Count = lngPSLFileLineCounter + 1000

                ' strPSLTemParts(0) = 8228
                frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(lngPSLFileLineCounter - 1, 0).Value = strPSLTemp

                ' strPSLTemParts(1) = 2016-10-18 23:2:22
                frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(lngPSLFileLineCounter - 1, 1).Value = strPSLTemParts(1)

                ' strPSLTemParts(2) = 729567
                frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(lngPSLFileLineCounter - 1, 2).Value = strPSLTemParts(2)


                ' strPSLTemParts(3) = 05FFC
                strBase71B1 = Mid(strPSLTemParts(3), 1, 2)
                ' Field 3 is read as five 2-character slices starting at positions 1, 3, 5, 7 and
                ' 9, each passed to ToWeight; the five results fill columns 3 to 7 in order.
                intBase10B1 = ToWeight(strBase71B1)
                intForce = intBase10B1
                ' strBase71B1 to B5 and intBase10B1 to B5 are not local, so after the load they
                ' still hold the last sample's values; intForce is only a copy for the cell.
                frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(lngPSLFileLineCounter - 1, 3).Value = intForce

                strBase71B2 = Mid(strPSLTemParts(3), 3, 2)
                intBase10B2 = ToWeight(strBase71B2)
                intForce = intBase10B2
                frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(lngPSLFileLineCounter - 1, 4).Value = intForce

                strBase71B3 = Mid(strPSLTemParts(3), 5, 2)
                intBase10B3 = ToWeight(strBase71B3)
                intForce = intBase10B3
                frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(lngPSLFileLineCounter - 1, 5).Value = intForce

                strBase71B4 = Mid(strPSLTemParts(3), 7, 2)
                intBase10B4 = ToWeight(strBase71B4)
                intForce = intBase10B4
                frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(lngPSLFileLineCounter - 1, 6).Value = intForce

                strBase71B5 = Mid(strPSLTemParts(3), 9, 2)
                intBase10B5 = ToWeight(strBase71B5)
                intForce = intBase10B5
                frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(lngPSLFileLineCounter - 1, 7).Value = intForce

                ' Character 11 of field 3 holds both TTL inputs as a 2-bit number: bit 0 is TTL in
                ' 1 and bit 1 is TTL in 2, so "2" gives TTL1 = 0 and TTL2 = 1.
                strIntTemp = Mid(strPSLTemParts(3), 11, 1)
                If strIntTemp = "0" Then
                    TTL1 = 0
                    TTL2 = 0
                End If
                If strIntTemp = "1" Then
                    TTL1 = 1
                    TTL2 = 0
                End If
                If strIntTemp = "2" Then
                    TTL1 = 0
                    TTL2 = 1
                End If
                If strIntTemp = "3" Then
                    TTL1 = 1
                    TTL2 = 1
                End If
                ' TTL1 and TTL2 are declared outside the loop, so a character other than 0 to 3
                ' leaves them at the previous sample's values (0 before the first sample).
                frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(lngPSLFileLineCounter - 1, 8).Value = TTL1
                frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(lngPSLFileLineCounter - 1, 9).Value = TTL2
                ' The counter has not changed since the call at the top of the loop, so this call
                ' normally finds the same percentage and does nothing.
                MainProgressBar(lngPSLFileLineCounter, lngEstimatedRowCount)
            ElseIf strPSLTemp = "" And strPSLTemp IsNot Nothing Then
                ' A blank line holds no sample, so it takes no row.
                lngPSLFileLineCounter = lngPSLFileLineCounter - 1
            End If
        Loop
        ' Both ways out of the loop leave the counter one past the last written row. A normal end
        ' counts the [END] line or the file's end, neither written, and truncation stops at 1,500,001
        ' before writing that sample. After this decrement the counter equals the number of samples
        ' shown.
        lngPSLFileLineCounter = lngPSLFileLineCounter - 1
        ' The reader is closed and disposed only on this normal path.
        filPSLFile.Close()
        filPSLFile.Dispose()
        ' Drops the unused padding rows. With an estimate of 1,000 and 990 samples, rows 990
        ' onward go: 2,000 grid rows - 990 = 1,010 rows.
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).RemoveRows(lngPSLFileLineCounter, frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Rows.Count - lngPSLFileLineCounter)
        ' The count reported is the decremented counter, which matches the rows kept after
        ' RemoveRows.
        lblStatusUpdate.Text = "Loaded " & lngPSLFileLineCounter & " samples"
        ' The bar is set straight to 100 because the bucket logic stops where the estimate leaves
        ' it: 900 samples against an estimate of 1,000 last showed 90.
        prgProgressBar.Value = 100
        prgProgressBar.Invalidate()
        Application.DoEvents()
        tmrHideProgressBar.Enabled = True
        ' Restores the cursor set by ShowWaitCursor at the start of the load.
        Call ShowCursor()
    End Sub

End Class
