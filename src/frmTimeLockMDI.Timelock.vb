' Loads an event CSV into the event grid, then places each event onto the nearest row of the
' raw-data grid in two passes. Load_Exp_Gen_Data fills the event sheet, sets the shared event
' count intCSVFileLineCounter and finds the columns headed "First Key Down" and "All Keys Up", so
' it has to run before TimelockData. TimelockData runs NEW_Timelock, which writes each event's
' number and First Key Down text into raw-data columns 10 and 11. It then runs NEW_Timelock_Pass2,
' which does the same with All Keys Up into columns 12 and 13. Both passes walk the raw rows with
' a two-row window and read timestamps from the same fixed character positions, while the resize
' handlers keep the three child windows tiled inside this form.
Imports System
Imports System.Data.OleDb
Imports System.IO
Imports System.Diagnostics
Imports System.Math
Imports System.Windows.Forms
Imports System.Environment
Imports System.Globalization.CultureInfo
Imports System.Reflection.BindingFlags
Imports System.IO.StringReader
Imports FarPoint.Excel
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Windows.Forms.DataVisualization.Charting.Chart
Partial Public Class frmTimeLockMDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the CSV whose path is in txtCSVFilename through the shared reader filCSVFile. The
    ''' first line becomes the column headers and each later line becomes one sheet row. Fields are
    ''' split on every comma with no quote handling, so a quoted field that holds a comma spreads
    ''' over two cells. If opening or reading throws, the method leaves before Close, Dispose and
    ''' ShowCursor run.
    ''' </summary>
    Sub Load_Exp_Gen_Data()
        ShowWaitCursor()
        ' Only rows are cleared. The loop below inserts new columns at the front, so columns left
        ' from an earlier load end up to the right of the new ones.
        frmTimeLockExpGenMDI.fpExpGen.Sheets(0).Rows.Clear()
        ' Counts data lines only, not the header. Both timelock passes use it as the number of
        ' events and as the progress total.
        intCSVFileLineCounter = 0
        filCSVFile = My.Computer.FileSystem.OpenTextFileReader(frmTimeLockExpGenMDI.txtCSVFilename.Text)
        strCSVTemp = filCSVFile.ReadLine
        Dim vntArray() As String
        vntArray = Split(strCSVTemp, ",")
        Dim intCounter, intNumElements As Integer
        ' UBound - LBound - 1 is the field count minus two, so the loops stop one short of the
        ' last field. For the header "Time,First Key Down,All Keys Up," Split gives four fields
        ' and UBound 3. Columns 0 to 2 are made, and the empty piece after the trailing comma is
        ' dropped.
        intNumElements = UBound(vntArray) - LBound(vntArray) - 1
        For intCounter = 0 To intNumElements
            frmTimeLockExpGenMDI.fpExpGen.Sheets(0).AddColumns(intCounter, 1)
            frmTimeLockExpGenMDI.fpExpGen.Sheets(0).Columns(intCounter).Width = 125
        Next
        For intCounter = 0 To intNumElements
            frmTimeLockExpGenMDI.fpExpGen.Sheets(0).ColumnHeader.Cells(0, intCounter).Text = "" & vntArray(intCounter)
            ' Whole-field comparison with no trimming, so a space around the header text prevents
            ' a match. If a header is absent, its column field keeps whatever value it held
            ' before, and the passes read from that column.
            If vntArray(intCounter) = "First Key Down" Then
                intFirstKeyDownExpGenCol = intCounter
            End If
            If vntArray(intCounter) = "All Keys Up" Then
                intAllKeysUpExpGenCol = intCounter
            End If
        Next
        strCSVTemp = filCSVFile.ReadLine()
        Dim vntData() As String
        ' ReadLine returns Nothing only at end of file. An empty line still adds a row: Split
        ' gives one empty field, so intNumElements is -1 and no cell is filled.
        While strCSVTemp IsNot Nothing
            vntData = Split(strCSVTemp, ",")
            ' Recomputed for each line, so a short line fills only its own fields and leaves the
            ' rest of that row empty.
            intNumElements = UBound(vntData) - LBound(vntData) - 1

            ' Each row is inserted at the count reached so far, which keeps file order.
            frmTimeLockExpGenMDI.fpExpGen.Sheets(0).AddRows(intCSVFileLineCounter, 1)
            For intCounter = 0 To intNumElements
                frmTimeLockExpGenMDI.fpExpGen.Sheets(0).Cells(intCSVFileLineCounter, intCounter).Value = vntData(intCounter)
            Next
            intCSVFileLineCounter = intCSVFileLineCounter + 1
            strCSVTemp = filCSVFile.ReadLine()
        End While
        filCSVFile.Close()
        filCSVFile.Dispose()
        ShowCursor()
    End Sub
    ''' <summary>
    ''' First pass: for each event's First Key Down time, finds the raw-data row it belongs to and
    ''' writes the event number to column 10 and the event text to column 11. The raw rows are
    ''' walked once from the top, and events are taken one at a time in sheet order, advancing only
    ''' after a placement. An event later than every raw row is therefore never placed, and neither
    ''' is any event after it.
    ''' </summary>
    Private Sub NEW_Timelock()
        lblStatusUpdate.Text = "Timelocking (pass 1)..."
        lblStatusUpdate.Invalidate()
        Application.DoEvents()

        Dim bInPSLLive As Boolean = False
        Dim bInPSL1Before As Boolean = False
        Dim bInPSL1After As Boolean = False
        Dim bInPSLNTP As Boolean = False
        Dim bPSLNTP As Boolean = False
        Dim dblAvg As Double
        Dim intSeconds, intMilliseconds As Integer
        Dim lngHours, lngMinutes As Long
        Dim longKeyDownTotalTime As Long
        Dim longPSLData() As Long
        Dim longColumns As Long
        Dim strPSLData() As String
        Dim strPSLLiveData() As String
        ReDim strPSLLiveData(2)
        ReDim strPSLData(2)
        ReDim longPSLData(2)
        bPSLNTP = False

        'Assume data is in real units of time

        strPSLData(2) = frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(0, 0).Value
        ' strPSLData is a two-row window over raw column 0, with index 2 the earlier row and index
        ' 1 the next. At loop step longCounter they hold rows longCounter - 2 and longCounter - 1,
        ' which is why the writes below use those offsets.
        strPSLData(1) = frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(1, 0).Value

        longColumns = 2
        Dim intRowCounter As Integer = 0
        ' Reading starts at event sheet row intExpGenRowCounter - 1 = 0. The number written to
        ' column 10 is that row index plus one.
        Dim intExpGenRowCounter As Integer = 1

        Dim strRawData As String
        strRawData = frmTimeLockExpGenMDI.fpExpGen.Sheets(0).Cells(intExpGenRowCounter - 1, intFirstKeyDownExpGenCol).Value
        ' Each time field is read from fixed character positions and scaled. For example, fields
        ' "01", "02", "03", "456" at characters 12, 15, 18 and 21 give 3600000 + 120000 + 3000 +
        ' 456 = 3723456. A text too short makes Mid$ return an empty string, CDbl then throws, and
        ' TimelockData reports the error.
        lngHours = CDbl(Mid$(strRawData, 12, 2)) * 3600000
        lngMinutes = CDbl(Mid$(strRawData, 15, 2)) * 60000
        intSeconds = CDbl(Mid$(strRawData, 18, 2)) * 1000
        intMilliseconds = CInt(Mid$(strRawData, 21, 3))
        ' The event time is in milliseconds since midnight. Characters before position 12 are
        ' never read, so any date part plays no part in the comparisons.
        longKeyDownTotalTime = lngHours + lngMinutes + intSeconds + intMilliseconds

        ' Called once, before the loop, with the first event number and the event count. The bar
        ' is not updated inside the loop and is set to 100 afterwards.
        MainProgressBar(intExpGenRowCounter, intCSVFileLineCounter)

        longPSLData(1) = 0
        longPSLData(2) = 0
        Dim longTotalNumRows As Long
        longTotalNumRows = frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).RowCount
        ' Starts at 2 because rows 0 and 1 were loaded above. Each step compares the window,
        ' places at most one event, then shifts the window down one row.
        For longCounter As Long = 2 To longTotalNumRows
            ' intRowCounter starts at 0 and rises once per match, so at most intCSVFileLineCounter
            ' events are placed. After that the loop only shifts the window.
            If intRowCounter >= intCSVFileLineCounter Then
            Else

                Dim vntArray() As String
                Dim strTempraw As String
                vntArray = Split(strPSLData(2), ",")
                ' Each raw row is comma-separated with the timestamp in the second field. A row
                ' with no comma makes vntArray(1) throw, which aborts both passes through
                ' TimelockData's handler.
                strTempraw = Trim(vntArray(1))
                lngHours = CDbl(Mid$(strTempraw, 12, 2)) * 3600000
                lngMinutes = CDbl(Mid$(strTempraw, 15, 2)) * 60000
                intSeconds = CDbl(Mid$(strTempraw, 18, 2)) * 1000
                intMilliseconds = CInt(Mid$(strTempraw, 21, 3))
                longPSLData(2) = lngHours + lngMinutes + intSeconds + intMilliseconds

                vntArray = Split(strPSLData(1), ",")
                strTempraw = Trim(vntArray(1))
                lngHours = CDbl(Mid$(strTempraw, 12, 2)) * 3600000
                lngMinutes = CDbl(Mid$(strTempraw, 15, 2)) * 60000
                intSeconds = CDbl(Mid$(strTempraw, 18, 2)) * 1000
                intMilliseconds = CInt(Mid$(strTempraw, 21, 3))
                longPSLData(1) = lngHours + lngMinutes + intSeconds + intMilliseconds

                ' An exact millisecond match with the earlier row places the event there and
                ' blocks the midpoint test below.
                If longKeyDownTotalTime = longPSLData(2) Then
                    bInPSLLive = True
                End If

                ' Otherwise the event is placed once the later row has passed it, and the midpoint
                ' of the two rows picks the nearer one. For rows at 1000 and 1010 ms the midpoint
                ' is 1005, so an event at 1005 or 1007 is After (later row) and one at 1003 is
                ' Before (earlier row). An event below both rows is also Before, since the
                ' midpoint exceeds it.
                If longPSLData(1) > longKeyDownTotalTime And bInPSLLive = False Then
                    ' The / operator yields a Double, so an odd gap keeps its half. For rows 1000
                    ' and 1011 the midpoint is 1005.5, and an event at 1005 is Before.
                    dblAvg = (longPSLData(1) - longPSLData(2)) / 2

                    dblAvg = longPSLData(2) + dblAvg

                    If dblAvg <= longKeyDownTotalTime Then
                        bInPSL1After = True
                    Else
                        bInPSL1Before = True
                    End If

                End If
            End If
            If bPSLNTP = True Then
                bPSLNTP = False
            End If
            If intRowCounter < intCSVFileLineCounter Then
                If bInPSLLive = True Then
                    ' Live and Before write to row longCounter - 2, the earlier window row. The
                    ' value written is the 1-based event number.
                    frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(longCounter - 2, 10).Value = intExpGenRowCounter
                    frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(longCounter - 2, 11).Value = strRawData
                    bInPSLLive = False
                    intRowCounter = intRowCounter + 1
                    ' The event advances only while more remain. After the last event,
                    ' intExpGenRowCounter stays at the count, and intRowCounter reaching the count
                    ' stops further placement.
                    If intExpGenRowCounter < intCSVFileLineCounter Then
                        intExpGenRowCounter = intExpGenRowCounter + 1
                        strRawData = frmTimeLockExpGenMDI.fpExpGen.Sheets(0).Cells(intExpGenRowCounter - 1, intFirstKeyDownExpGenCol).Value
                        lngHours = CDbl(Mid$(strRawData, 12, 2)) * 3600000
                        lngMinutes = CDbl(Mid$(strRawData, 15, 2)) * 60000
                        intSeconds = CDbl(Mid$(strRawData, 18, 2)) * 1000
                        intMilliseconds = CInt(Mid$(strRawData, 21, 3))
                        longKeyDownTotalTime = lngHours + lngMinutes + intSeconds + intMilliseconds
                    End If
                End If
                If bInPSL1Before = True Then
                    frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(longCounter - 2, 10).Value = intExpGenRowCounter
                    frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(longCounter - 2, 11).Value = strRawData
                    bInPSL1Before = False
                    intRowCounter = intRowCounter + 1
                    If intExpGenRowCounter < intCSVFileLineCounter Then
                        intExpGenRowCounter = intExpGenRowCounter + 1
                        strRawData = frmTimeLockExpGenMDI.fpExpGen.Sheets(0).Cells(intExpGenRowCounter - 1, intFirstKeyDownExpGenCol).Value
                        lngHours = CDbl(Mid$(strRawData, 12, 2)) * 3600000
                        lngMinutes = CDbl(Mid$(strRawData, 15, 2)) * 60000
                        intSeconds = CDbl(Mid$(strRawData, 18, 2)) * 1000
                        intMilliseconds = CInt(Mid$(strRawData, 21, 3))
                        longKeyDownTotalTime = lngHours + lngMinutes + intSeconds + intMilliseconds
                    End If
                End If
                If bInPSL1After = True Then
                    ' After writes to row longCounter - 1, the later window row, which becomes the
                    ' earlier row on the next step. A following event can then land on the same
                    ' row, and the last write wins.
                    frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(longCounter - 1, 10).Value = intExpGenRowCounter
                    frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(longCounter - 1, 11).Value = strRawData
                    bInPSL1After = False
                    bPSLNTP = True
                    intRowCounter = intRowCounter + 1
                    If intExpGenRowCounter < intCSVFileLineCounter Then
                        intExpGenRowCounter = intExpGenRowCounter + 1
                        strRawData = frmTimeLockExpGenMDI.fpExpGen.Sheets(0).Cells(intExpGenRowCounter - 1, intFirstKeyDownExpGenCol).Value
                        lngHours = CDbl(Mid$(strRawData, 12, 2)) * 3600000
                        lngMinutes = CDbl(Mid$(strRawData, 15, 2)) * 60000
                        intSeconds = CDbl(Mid$(strRawData, 18, 2)) * 1000
                        intMilliseconds = CInt(Mid$(strRawData, 21, 3))
                        longKeyDownTotalTime = lngHours + lngMinutes + intSeconds + intMilliseconds
                    End If
                End If
            End If

            ' Shifts the window: the later row becomes the earlier one, and row longCounter is
            ' read in as the new later row.
            strPSLData(2) = strPSLData(1)
            strPSLData(1) = frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(longCounter, 0).Value

            longColumns = longColumns + 1
        Next
        ' Pass 1 does not restore the cursor. TimelockData goes straight on to pass 2, which does.
        prgProgressBar.Value = 100
        prgProgressBar.Invalidate()
        Application.DoEvents()
        tmrHideProgressBar.Enabled = True
        Wait(2000)
    End Sub
    ''' <summary>
    ''' Second pass with the same window walk and placement rules as NEW_Timelock. It reads each
    ''' event's All Keys Up text and writes to columns 12 and 13, leaving pass 1's columns 10 and 11
    ''' untouched. Its placement is independent of pass 1: the raw rows are walked again from the
    ''' top and events restart at the first one.
    ''' </summary>
    Private Sub NEW_Timelock_Pass2()
        lblStatusUpdate.Text = "Timelocking (pass 2)..."
        lblStatusUpdate.Invalidate()
        Application.DoEvents()

        Dim bInPSLLive As Boolean = False
        Dim bInPSLAllKeysUpBefore As Boolean = False
        Dim bInPSLAllKeysUpAfter As Boolean = False
        Dim bInPSLNTP As Boolean = False
        Dim bPSLNTP As Boolean = False
        Dim dblAvg As Double
        Dim intSeconds, intMilliseconds As Integer
        Dim lngHours, lngMinutes As Long
        Dim longKeyDownTotalTime As Long
        Dim longPSLData() As Long
        Dim longColumns As Long
        Dim strPSLData() As String
        Dim strPSLLiveData() As String
        ReDim strPSLLiveData(2)
        ReDim strPSLData(2)
        ReDim longPSLData(2)
        bPSLNTP = False

        'Assume data is in real units of time

        strPSLData(2) = frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(0, 0).Value
        strPSLData(1) = frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(1, 0).Value

        longColumns = 2
        Dim intRowCounter As Integer = 0
        ' Events are numbered from 1 and read from sheet row intExpGenRowCounter - 1, as in pass
        ' 1.
        Dim intExpGenRowCounter As Integer = 1

        Dim strRawData As String
        strRawData = frmTimeLockExpGenMDI.fpExpGen.Sheets(0).Cells(intExpGenRowCounter - 1, intAllKeysUpExpGenCol).Value
        lngHours = CDbl(Mid$(strRawData, 12, 2)) * 3600000
        lngMinutes = CDbl(Mid$(strRawData, 15, 2)) * 60000
        intSeconds = CDbl(Mid$(strRawData, 18, 2)) * 1000
        intMilliseconds = CInt(Mid$(strRawData, 21, 3))
        ' In this pass longKeyDownTotalTime holds the All Keys Up time in milliseconds.
        longKeyDownTotalTime = lngHours + lngMinutes + intSeconds + intMilliseconds

        MainProgressBar(intExpGenRowCounter, intCSVFileLineCounter)

        longPSLData(1) = 0
        longPSLData(2) = 0
        Dim longTotalNumRows As Long
        longTotalNumRows = frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).RowCount
        ' Uses the same window as pass 1: rows longCounter - 2 and longCounter - 1 are compared on
        ' each step.
        For longCounter As Long = 2 To longTotalNumRows
            ' Once every event is placed, the remaining steps only shift the window.
            If intRowCounter >= intCSVFileLineCounter Then
            Else

                Dim vntArray() As String
                Dim strTempraw As String
                vntArray = Split(strPSLData(2), ",")
                strTempraw = Trim(vntArray(1))
                lngHours = CDbl(Mid$(strTempraw, 12, 2)) * 3600000
                lngMinutes = CDbl(Mid$(strTempraw, 15, 2)) * 60000
                intSeconds = CDbl(Mid$(strTempraw, 18, 2)) * 1000
                intMilliseconds = CInt(Mid$(strTempraw, 21, 3))
                longPSLData(2) = lngHours + lngMinutes + intSeconds + intMilliseconds

                vntArray = Split(strPSLData(1), ",")
                strTempraw = Trim(vntArray(1))
                lngHours = CDbl(Mid$(strTempraw, 12, 2)) * 3600000
                lngMinutes = CDbl(Mid$(strTempraw, 15, 2)) * 60000
                intSeconds = CDbl(Mid$(strTempraw, 18, 2)) * 1000
                intMilliseconds = CInt(Mid$(strTempraw, 21, 3))
                longPSLData(1) = lngHours + lngMinutes + intSeconds + intMilliseconds

                ' An exact match with the earlier row takes priority over the midpoint rule, as in
                ' pass 1.
                If longKeyDownTotalTime = longPSLData(2) Then
                    bInPSLLive = True
                End If

                ' For rows at 2000 and 2007 ms the midpoint is 2003.5. An event at 2004 is After
                ' and goes to the later row, and one at 2003 is Before and goes to the earlier
                ' row.
                If longPSLData(1) > longKeyDownTotalTime And bInPSLLive = False Then
                    dblAvg = (longPSLData(1) - longPSLData(2)) / 2

                    dblAvg = longPSLData(2) + dblAvg

                    If dblAvg <= longKeyDownTotalTime Then
                        bInPSLAllKeysUpAfter = True
                    Else
                        bInPSLAllKeysUpBefore = True
                    End If

                End If
            End If
            If bPSLNTP = True Then
                bPSLNTP = False
            End If
            If intRowCounter < intCSVFileLineCounter Then
                If bInPSLLive = True Then
                    ' Live and Before write to the earlier window row, while After (below) writes
                    ' to the later one.
                    frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(longCounter - 2, 12).Value = intExpGenRowCounter
                    frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(longCounter - 2, 13).Value = strRawData
                    bInPSLLive = False
                    intRowCounter = intRowCounter + 1
                    If intExpGenRowCounter < intCSVFileLineCounter Then
                        intExpGenRowCounter = intExpGenRowCounter + 1
                        strRawData = frmTimeLockExpGenMDI.fpExpGen.Sheets(0).Cells(intExpGenRowCounter - 1, intAllKeysUpExpGenCol).Value
                        lngHours = CDbl(Mid$(strRawData, 12, 2)) * 3600000
                        lngMinutes = CDbl(Mid$(strRawData, 15, 2)) * 60000
                        intSeconds = CDbl(Mid$(strRawData, 18, 2)) * 1000
                        intMilliseconds = CInt(Mid$(strRawData, 21, 3))
                        longKeyDownTotalTime = lngHours + lngMinutes + intSeconds + intMilliseconds
                    End If
                End If
                If bInPSLAllKeysUpBefore = True Then
                    frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(longCounter - 2, 12).Value = intExpGenRowCounter
                    frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(longCounter - 2, 13).Value = strRawData
                    bInPSLAllKeysUpBefore = False
                    intRowCounter = intRowCounter + 1
                    If intExpGenRowCounter < intCSVFileLineCounter Then
                        intExpGenRowCounter = intExpGenRowCounter + 1
                        strRawData = frmTimeLockExpGenMDI.fpExpGen.Sheets(0).Cells(intExpGenRowCounter - 1, intAllKeysUpExpGenCol).Value
                        lngHours = CDbl(Mid$(strRawData, 12, 2)) * 3600000
                        lngMinutes = CDbl(Mid$(strRawData, 15, 2)) * 60000
                        intSeconds = CDbl(Mid$(strRawData, 18, 2)) * 1000
                        intMilliseconds = CInt(Mid$(strRawData, 21, 3))
                        longKeyDownTotalTime = lngHours + lngMinutes + intSeconds + intMilliseconds
                    End If
                End If
                If bInPSLAllKeysUpAfter = True Then
                    ' Writes to the later window row, so the next step's earlier row may receive
                    ' another event and overwrite these two cells.
                    frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(longCounter - 1, 12).Value = intExpGenRowCounter
                    frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(longCounter - 1, 13).Value = strRawData
                    bInPSLAllKeysUpAfter = False
                    bPSLNTP = True
                    intRowCounter = intRowCounter + 1
                    If intExpGenRowCounter < intCSVFileLineCounter Then
                        intExpGenRowCounter = intExpGenRowCounter + 1
                        strRawData = frmTimeLockExpGenMDI.fpExpGen.Sheets(0).Cells(intExpGenRowCounter - 1, intAllKeysUpExpGenCol).Value
                        lngHours = CDbl(Mid$(strRawData, 12, 2)) * 3600000
                        lngMinutes = CDbl(Mid$(strRawData, 15, 2)) * 60000
                        intSeconds = CDbl(Mid$(strRawData, 18, 2)) * 1000
                        intMilliseconds = CInt(Mid$(strRawData, 21, 3))
                        longKeyDownTotalTime = lngHours + lngMinutes + intSeconds + intMilliseconds
                    End If
                End If
            End If

            ' Shifts the window down one row, as in pass 1.
            strPSLData(2) = strPSLData(1)
            strPSLData(1) = frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(longCounter, 0).Value

            longColumns = longColumns + 1
        Next
        prgProgressBar.Value = 100
        prgProgressBar.Invalidate()
        Application.DoEvents()
        tmrHideProgressBar.Enabled = True
        ' Unlike pass 1, this pass restores the cursor itself. TimelockData calls ShowCursor again
        ' after it returns.
        ShowCursor()
        Wait(2000)
    End Sub
    ''' <summary>
    ''' Makes the three forms children of this MDI form, shows them and tiles them top to bottom.
    ''' Each child is set back to Normal first, so a child the user had minimized or maximized is
    ''' restored and tiled with the others. Both resize handlers call this, so it runs often and
    ''' repeats the MdiParent assignments each time.
    ''' </summary>
    Sub ReArrangeWindows()
        frmTimeLockQUARORIXDataMDI.MdiParent = Me
        frmTimeLockExpGenMDI.MdiParent = Me
        frmTimeLockGraphMDI.MdiParent = Me

        frmTimeLockGraphMDI.WindowState = FormWindowState.Normal
        frmTimeLockQUARORIXDataMDI.WindowState = FormWindowState.Normal
        frmTimeLockExpGenMDI.WindowState = FormWindowState.Normal

        frmTimeLockGraphMDI.Show()
        frmTimeLockQUARORIXDataMDI.Show()
        frmTimeLockExpGenMDI.Show()
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub
    Private Sub frmTimeLockMDI_MaximizedBoundsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MaximizedBoundsChanged

    End Sub

    ''' <summary>
    ''' Resize fires on every size change, but only maximizing re-tiles here. Drag resizing is
    ''' handled by ResizeEnd once the drag finishes.
    ''' </summary>
    Private Sub frmTimeLockMDI_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState = System.Windows.Forms.FormWindowState.Maximized Then

            ReArrangeWindows()

        End If
    End Sub
    ''' <summary>
    ''' Raised when a resize or move drag ends, so a plain move of this form also re-tiles the
    ''' children.
    ''' </summary>
    Private Sub frmTimeLockMDI_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        ReArrangeWindows()
    End Sub
    ''' <summary>
    ''' Runs both passes in order under one handler. Any exception from either pass, such as a
    ''' timestamp too short to parse or a raw row without a comma, shows the message with its stack
    ''' trace. It also resets the cursor, the status label and the progress bar. A failure in pass 1
    ''' skips pass 2, and cells already written stay in the raw-data sheet.
    ''' </summary>
    Private Sub TimelockData()
        Try
            Free_RAM()

            ShowWaitCursor()

            NEW_Timelock()
            NEW_Timelock_Pass2()

            ShowCursor()

        Catch ex As Exception
            ' The box offers OK and Cancel but its result is not read, so either button just
            ' closes it.
            MessageBox.Show("Cannot load PSL file. File may be be corrupt, not the correct version for this software or locked. Please try another file." & vbCrLf & vbCrLf & "Error message:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & ex.StackTrace & "", "Timelock Experiment Data to QUARORIX Log File", MessageBoxButtons.OKCancel, MessageBoxIcon.Hand)

            ShowCursor()

            ' Only this error path sets the status back to "Ready". A successful run leaves the
            ' pass 2 text in place.
            lblStatusUpdate.Text = "Ready"
            lblStatusUpdate.Invalidate()

            ' The bar returns to 0 here, whereas a successful run leaves it at 100.
            prgProgressBar.Value = 0
            prgProgressBar.Invalidate()
            tmrHideProgressBar.Enabled = True

        End Try
    End Sub

End Class
