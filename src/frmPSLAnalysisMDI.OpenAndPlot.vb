' Main MDI window of a log analysis tool. It hosts five per-button child forms and a metadata
' form, opens a .psl file, loads it into the child sheets, plots each button's force trace, and
' exports all five sheets side by side to a CSV file. Opening runs in a fixed order: clear every
' sheet, record the path and file size, load the raw data, then plot from the sheets. Plotting and
' export read the same cells (column 0 is force, column 2 is elapsed time). Both treat a button
' whose graph menu item is unchecked as having no data: zeros on the plot, empty fields in the
' CSV.
Imports System.IO
Imports System.IO.File
Imports Microsoft.VisualBasic.ControlChars
Imports NationalInstruments
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports FarPoint.Win.Spread
Partial Public Class frmPSLAnalysisMDI
    Inherits System.Windows.Forms.Form

    Dim proc As Process = Process.GetCurrentProcess()


    ''' <summary>
    ''' Arrays declared with an upper bound of 5 hold six elements, indices 0 to 5.
    ''' </summary>
    Dim intPSLDownThresholds(5) As Integer
    Dim intPSLUpThresholds(5) As Integer
    Dim booButtonsInstalled(5) As Boolean
    Dim strPSLHIDCharsToOutput(5) As String
    Dim strPSLHIDEventMarkCharsToOutput(2) As String
    Dim intPSLTAREValues(5) As Integer
    Dim intPSLCalibrationValues(5) As Integer
    ''' <summary>
    ''' Both plot buffers start with 500,001 elements, but Plot_Button_Graphs replaces them with
    ''' arrays sized to the loaded row count.
    ''' </summary>
    Dim dblXData(500000) As Double
    Dim dblYData(500000) As Double


    Public Sub New()
        InitializeComponent()
        ' The "_Total" instance sums processor time over all CPUs. A PerformanceCounter's first
        ' NextValue call returns 0, so the CPU figure becomes meaningful only from the second
        ' UpdateRAMCPUUsage call.
        cpuCounter = New System.Diagnostics.PerformanceCounter()
        cpuCounter.CategoryName = "Processor"
        cpuCounter.CounterName = "% Processor Time"
        cpuCounter.InstanceName = "_Total"
    End Sub

    Private Sub frmPSLAnalysisMDI_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Free_RAM runs before the child forms are disposed, while they still exist.
        Free_RAM()
        frmButton1MDI.Dispose()
        frmButton2MDI.Dispose()
        frmButton3MDI.Dispose()
        frmButton4MDI.Dispose()
        frmButton5MDI.Dispose()
        frmPSLMetaDataMDI.Dispose()
        Me.Dispose()
    End Sub

    Private Sub frmPSLAnalysisMDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' MdiParent must be set before each Show so that the child opens inside this window rather
        ' than as a separate top-level form.
        frmPSLMetaDataMDI.MdiParent = Me
        frmButton1MDI.MdiParent = Me
        frmButton2MDI.MdiParent = Me
        frmButton3MDI.MdiParent = Me
        frmButton4MDI.MdiParent = Me
        frmButton5MDI.MdiParent = Me
        ' The children are shown from button 5 down to the metadata form, and then tiled
        ' horizontally so that they all share the client area.
        frmButton5MDI.Show()
        frmButton4MDI.Show()
        frmButton3MDI.Show()
        frmButton2MDI.Show()
        frmButton1MDI.Show()
        frmPSLMetaDataMDI.Show()
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Public Sub ShowWaitCursor()
        Me.UseWaitCursor = True                           '/ Show a wait cursor.
        Me.Cursor = Cursors.WaitCursor                   '/ Show User a wait cursor.
        ' DoEvents lets the cursor change paint before the long work that follows blocks the UI
        ' thread.
        Application.DoEvents()
    End Sub

    Public Sub ShowCursor()
        Me.UseWaitCursor = False                           '/ Restore mouse.
        Me.Cursor = Cursors.Default
        Application.DoEvents()                           '/ Restore default cursor.

    End Sub

    Private Sub GlobalDebugWindowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'DEBUG WINDOW************
        If GlobalDebugWindowlToolStripMenuItem.Checked Then
            ' The Checked state is flipped by hand here, and the two tests below act on the new
            ' state.
            GlobalDebugWindowlToolStripMenuItem.Checked = False
        Else
            GlobalDebugWindowlToolStripMenuItem.Checked = True
        End If

        If GlobalDebugWindowlToolStripMenuItem.Checked Then
            ' booGlobalDebug is the shared switch that other code reads to decide whether to write
            ' debug output.
            booGlobalDebug = True
            frmDebugWindow.Show()
            frmDebugWindow.BringToFront()
            frmDebugWindow.SetDesktopLocation(2185, 1140)
        End If

        If GlobalDebugWindowlToolStripMenuItem.Checked = False Then
            booGlobalDebug = False
            frmDebugWindow.Close()
        End If
    End Sub

    Private Sub Clear_All()
        ' Each sheet is emptied and then given one blank row at index 0, so no grid is ever left
        ' with zero rows.
        frmButton1MDI.fpTimingDataB1.Sheets(0).Rows.Clear()
        frmButton1MDI.fpTimingDataB1.Sheets(0).AddRows(0, 1)
        frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Rows.Clear()
        frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).AddRows(0, 1)
        frmButton2MDI.fpTimingDataB2.Sheets(0).Rows.Clear()
        frmButton2MDI.fpTimingDataB2.Sheets(0).AddRows(0, 1)
        frmButton3MDI.fpTimingDataB3.Sheets(0).Rows.Clear()
        frmButton3MDI.fpTimingDataB3.Sheets(0).AddRows(0, 1)
        frmButton4MDI.fpTimingDataB4.Sheets(0).Rows.Clear()
        frmButton4MDI.fpTimingDataB4.Sheets(0).AddRows(0, 1)
        frmButton5MDI.fpTimingDataB5.Sheets(0).Rows.Clear()
        frmButton5MDI.fpTimingDataB5.Sheets(0).AddRows(0, 1)
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Open_PSL_File()
    End Sub

    Private Sub Plot_Button_Graphs()
        Dim i As Long

        ShowWaitCursor()
        lblStatusUpdate.Text = "Plotting button forces..."
        lblStatusUpdate.Invalidate()
        Application.DoEvents()
        frmButton1MDI.nicButton1.ClearData()
        frmButton2MDI.nicButton2.ClearData()
        frmButton3MDI.nicButton3.ClearData()
        frmButton4MDI.nicButton4.ClearData()
        frmButton5MDI.nicButton5.ClearData()
        'For array dimension:  I have chosen 0 to Max lines, NOT lines -1
        ReDim dblXData(lngDataRows)
        ReDim dblYData(lngDataRows)

        ' Each button is plotted either from column 0 of its sheet or, when unchecked, as a flat
        ' zero line of the same length. The same two buffers are reused, so each graph must be
        ' plotted before the next button overwrites them.
        If Button1GraphDataToolStripMenuItem.Checked Then
            For i = 0 To lngDataRows - 1
                dblXData(i + 1) = i
                dblYData(i + 1) = frmButton1MDI.fpTimingDataB1.Sheets(0).Cells(i, 0).Value
            Next
            frmButton1MDI.nicButton1.PlotXY(dblXData, dblYData)
            ' The progress bar moves 20 points per button, reaching 100 after button 5.
            MainProgressBar(20, 100)
        Else
            For i = 0 To lngDataRows - 1
                dblXData(i + 1) = i
                dblYData(i + 1) = 0
            Next
            frmButton1MDI.nicButton1.PlotXY(dblXData, dblYData)
            MainProgressBar(20, 100)
        End If
        If Button2GraphDataToolStripMenuItem.Checked Then
            For i = 0 To lngDataRows - 1
                dblXData(i + 1) = i
                dblYData(i + 1) = frmButton2MDI.fpTimingDataB2.Sheets(0).Cells(i, 0).Value
            Next
            frmButton2MDI.nicButton2.PlotXY(dblXData, dblYData)
            MainProgressBar(40, 100)
        Else
            For i = 0 To lngDataRows - 1
                dblXData(i + 1) = i
                dblYData(i + 1) = 0
            Next
            frmButton2MDI.nicButton2.PlotXY(dblXData, dblYData)
            MainProgressBar(40, 100)
        End If
        If Button3GraphDataToolStripMenuItem.Checked Then
            For i = 0 To lngDataRows - 1
                dblXData(i + 1) = i
                dblYData(i + 1) = frmButton3MDI.fpTimingDataB3.Sheets(0).Cells(i, 0).Value
            Next
            frmButton3MDI.nicButton3.PlotXY(dblXData, dblYData)
            MainProgressBar(60, 100)
        Else
            For i = 0 To lngDataRows - 1
                dblXData(i + 1) = i
                dblYData(i + 1) = 0
            Next
            frmButton3MDI.nicButton3.PlotXY(dblXData, dblYData)
            MainProgressBar(60, 100)
        End If
        If Button4GraphDataToolStripMenuItem.Checked Then
            For i = 0 To lngDataRows - 1
                dblXData(i + 1) = i
                dblYData(i + 1) = frmButton4MDI.fpTimingDataB4.Sheets(0).Cells(i, 0).Value
            Next
            frmButton4MDI.nicButton4.PlotXY(dblXData, dblYData)
            MainProgressBar(80, 100)
        Else
            For i = 0 To lngDataRows - 1
                dblXData(i + 1) = i
                dblYData(i + 1) = 0
            Next
            frmButton4MDI.nicButton4.PlotXY(dblXData, dblYData)
            MainProgressBar(80, 100)
        End If
        If Button5GraphDataToolStripMenuItem.Checked Then
            For i = 0 To lngDataRows - 1
                dblXData(i + 1) = i
                dblYData(i + 1) = frmButton5MDI.fpTimingDataB5.Sheets(0).Cells(i, 0).Value
            Next
            frmButton5MDI.nicButton5.PlotXY(dblXData, dblYData)
            MainProgressBar(100, 100)
        Else
            For i = 0 To lngDataRows - 1
                dblXData(i + 1) = i
                dblYData(i + 1) = 0
            Next
            frmButton5MDI.nicButton5.PlotXY(dblXData, dblYData)
            MainProgressBar(100, 100)
        End If

        ' All five graphs get the same Y range, from 0 to the highest force on any button plus 10,
        ' so their traces can be compared by eye. For example, a peak of 850 gives a range of 0 to
        ' 860.
        frmButton1MDI.nicButton1.YAxes(0).Range = New Range(0, intHighestButtonForceOnAllButtons + 10)
        frmButton2MDI.nicButton2.YAxes(0).Range = New Range(0, intHighestButtonForceOnAllButtons + 10)
        frmButton3MDI.nicButton3.YAxes(0).Range = New Range(0, intHighestButtonForceOnAllButtons + 10)
        frmButton4MDI.nicButton4.YAxes(0).Range = New Range(0, intHighestButtonForceOnAllButtons + 10)
        frmButton5MDI.nicButton5.YAxes(0).Range = New Range(0, intHighestButtonForceOnAllButtons + 10)

        prgProgressBar.Value = 100
        prgProgressBar.Invalidate()
        Application.DoEvents()
        ' The timer hides the progress bar later, so the completed bar stays visible briefly.
        tmrHideProgressBar.Enabled = True
        ShowCursor()
        If booMaxLineCountReached = True Then
            MessageBox.Show(
                "File truncated to first 500,000 samples." & CrLf & CrLf &
                "Consider splitting the PSL file into multiple parts.",
                "PSL File Truncated", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
            ' The flag is cleared so that the truncation notice appears only once per loaded file.
            booMaxLineCountReached = False
        End If
    End Sub

    Private Sub ExportToCSVFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ExportToCSVFile()
    End Sub

    Private Sub ExportToCSVFile()

        Dim booSkipSaveToCSV As Boolean
        Dim dblB1ElapsedExportTime As Double
        Dim dblB2ElapsedExportTime As Double
        Dim dblB3ElapsedExportTime As Double
        Dim dblB4ElapsedExportTime As Double
        Dim dblB5ElapsedExportTime As Double

        Dim intB1ExportRowStatusValue As Integer
        Dim intB2ExportRowStatusValue As Integer
        Dim intB3ExportRowStatusValue As Integer
        Dim intB4ExportRowStatusValue As Integer
        Dim intB5ExportRowStatusValue As Integer
        Dim i As Integer
        Dim intFilenameCharacterLength As Integer
        Dim intNumberOfRowsToExport As Integer
        Dim intRowB1ExportForceValue As Integer
        Dim intRowB2ExportForceValue As Integer
        Dim intRowB3ExportForceValue As Integer
        Dim intRowB4ExportForceValue As Integer
        Dim intRowB5ExportForceValue As Integer
        Dim strB1ExportDataToFile As String
        Dim strB2ExportDataToFile As String
        Dim strB3ExportDataToFile As String
        Dim strB4ExportDataToFile As String
        Dim strB5ExportDataToFile As String
        Dim strRowB1ExportForceValue As String
        Dim strRowB2ExportForceValue As String
        Dim strRowB3ExportForceValue As String
        Dim strRowB4ExportForceValue As String
        Dim strRowB5ExportForceValue As String



        Dim saveFileDialog1 As New SaveFileDialog()

        'Initialise Boolean logic for when the check box functions are enabled
        booSkipSaveToCSV = False

        '  'FILE SAVE SECTION
        strRecordPSLCSVFilename = ""
        ' An empty stored path opens the dialog in My Documents. Otherwise the folder is the full
        ' path minus its short file name.
        If Len(strRecordPSLCSVFilename) < 1 Then
            saveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Else
            saveFileDialog1.InitialDirectory = Strings.Left(strRecordPSLCSVFilename, (Len(strRecordPSLCSVFilename) - Len(strShortPSLCSVFilename)))
        End If
        saveFileDialog1.Filter = "Comma Separated Value File (*.csv)|*.csv|All files (*.*)|*.*"

        If (saveFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
            strRecordPSLCSVFilename = saveFileDialog1.FileName
            ' InStrRev gives the position of the last backslash, or 0 if there is none. For
            ' "C:\Data\run.csv" that is 8, and Right(15 - 8) leaves "run.csv".
            intFilenameCharacterLength = InStrRev(strRecordPSLCSVFilename, "\")
            If intFilenameCharacterLength <> 0 Then
                strShortPSLCSVFilename = Strings.Right(strRecordPSLCSVFilename, (Len(strRecordPSLCSVFilename) - intFilenameCharacterLength))
            End If

            booPSLCSVFileChoosen = True
            Application.DoEvents()
            ' The second argument False overwrites any existing file instead of appending to it.
            file = My.Computer.FileSystem.OpenTextFileWriter(strRecordPSLCSVFilename, False)
            ' Three header lines come first: the firmware version, the calibration weight, and the
            ' column names. Each data row then lists sample number, elapsed time and force for
            ' buttons 1 to 5 in that order.
            file.WriteLine(strPSLFirmwareVersion)
            file.WriteLine("" & intPSLCalibrationWeight)
            file.WriteLine("Sample No, B1 Elasped, B1 Force, B2 Elapsed, B2 Force, B3 Elapsed, B3 Force, B4 Elapsed, B4 Force, B5 Elapsed, B5 Force")
            file.Flush()
            ' Each loaded button exports its sheet's rows. A button whose data was not loaded keeps
            ' a count of 0, so its fields stay empty.
            If Button1GraphDataToolStripMenuItem.Checked Then intB1ExportRowStatusValue = frmButton1MDI.fpTimingDataB1.Sheets(0).RowCount
            If Button2GraphDataToolStripMenuItem.Checked Then intB2ExportRowStatusValue = frmButton2MDI.fpTimingDataB2.Sheets(0).RowCount
            If Button3GraphDataToolStripMenuItem.Checked Then intB3ExportRowStatusValue = frmButton3MDI.fpTimingDataB3.Sheets(0).RowCount
            If Button4GraphDataToolStripMenuItem.Checked Then intB4ExportRowStatusValue = frmButton4MDI.fpTimingDataB4.Sheets(0).RowCount
            If Button5GraphDataToolStripMenuItem.Checked Then intB5ExportRowStatusValue = frmButton5MDI.fpTimingDataB5.Sheets(0).RowCount
            ' The export length is the longest row count among the loaded buttons. For example, if
            ' B1 has 100 rows and B3 has 200, 200 rows are written, and B1's fields are empty from
            ' sample 101 on.
            intNumberOfRowsToExport = intB1ExportRowStatusValue
            If intB2ExportRowStatusValue > intNumberOfRowsToExport Then intNumberOfRowsToExport = intB2ExportRowStatusValue
            If intB3ExportRowStatusValue > intNumberOfRowsToExport Then intNumberOfRowsToExport = intB3ExportRowStatusValue
            If intB4ExportRowStatusValue > intNumberOfRowsToExport Then intNumberOfRowsToExport = intB4ExportRowStatusValue
            If intB5ExportRowStatusValue > intNumberOfRowsToExport Then intNumberOfRowsToExport = intB5ExportRowStatusValue

            '  'main loop
            For i = 0 To intNumberOfRowsToExport - 1
                ' Check if RowCount goes out of range of data on the 4 other buttons, a write empty element...
                If i < intB1ExportRowStatusValue Then
                    dblB1ElapsedExportTime = frmButton1MDI.fpTimingDataB1.Sheets(0).Cells(i, 2).Value
                    intRowB1ExportForceValue = frmButton1MDI.fpTimingDataB1.Sheets(0).Cells(i, 0).Value
                    ' Numbers are turned into strings by implicit conversion, so the CSV holds
                    ' their default text form.
                    strB1ExportDataToFile = dblB1ElapsedExportTime
                    strRowB1ExportForceValue = intRowB1ExportForceValue
                Else
                    strB1ExportDataToFile = ""
                    strRowB1ExportForceValue = ""
                End If
                If i < intB2ExportRowStatusValue Then
                    dblB2ElapsedExportTime = frmButton2MDI.fpTimingDataB2.Sheets(0).Cells(i, 2).Value
                    intRowB2ExportForceValue = frmButton2MDI.fpTimingDataB2.Sheets(0).Cells(i, 0).Value
                    strB2ExportDataToFile = dblB2ElapsedExportTime
                    strRowB2ExportForceValue = intRowB2ExportForceValue
                Else
                    strB2ExportDataToFile = ""
                    strRowB2ExportForceValue = ""
                End If
                If i < intB3ExportRowStatusValue Then
                    dblB3ElapsedExportTime = frmButton3MDI.fpTimingDataB3.Sheets(0).Cells(i, 2).Value
                    intRowB3ExportForceValue = frmButton3MDI.fpTimingDataB3.Sheets(0).Cells(i, 0).Value
                    strB3ExportDataToFile = dblB3ElapsedExportTime
                    strRowB3ExportForceValue = intRowB3ExportForceValue
                Else
                    strB3ExportDataToFile = ""
                    strRowB3ExportForceValue = ""
                End If
                If i < intB4ExportRowStatusValue Then
                    dblB4ElapsedExportTime = frmButton4MDI.fpTimingDataB4.Sheets(0).Cells(i, 2).Value
                    intRowB4ExportForceValue = frmButton4MDI.fpTimingDataB4.Sheets(0).Cells(i, 0).Value
                    strB4ExportDataToFile = dblB4ElapsedExportTime
                    strRowB4ExportForceValue = intRowB4ExportForceValue
                Else
                    strB4ExportDataToFile = ""
                    strRowB4ExportForceValue = ""
                End If
                If i < intB5ExportRowStatusValue Then
                    dblB5ElapsedExportTime = frmButton5MDI.fpTimingDataB5.Sheets(0).Cells(i, 2).Value
                    intRowB5ExportForceValue = frmButton5MDI.fpTimingDataB5.Sheets(0).Cells(i, 0).Value
                    strB5ExportDataToFile = dblB5ElapsedExportTime
                    strRowB5ExportForceValue = intRowB5ExportForceValue
                Else
                    strB5ExportDataToFile = ""
                    strRowB5ExportForceValue = ""
                End If

                ' Sample numbers start at 1 because sheet row i is written as sample i + 1.
                file.WriteLine("" & i + 1 & ", " & strB1ExportDataToFile & ", " & strRowB1ExportForceValue & ", " & strB2ExportDataToFile & ", " & strRowB2ExportForceValue & ", " & strB3ExportDataToFile & ", " & strRowB3ExportForceValue & ", " & strB4ExportDataToFile & ", " & strRowB4ExportForceValue & ", " & strB5ExportDataToFile & ", " & strRowB5ExportForceValue)
                ' Flushing after every row pushes each line to disk as soon as it is written.
                file.Flush()

            Next

            file.Flush()
            ' Closing releases the file handle, so the CSV can be opened elsewhere once the export
            ' ends.
            file.Close()
            Application.DoEvents()

        End If
    End Sub

    Private Sub OpenToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Free_RAM()
        Open_PSL_File()
    End Sub

    Private Sub Open_PSL_File()
        ' The line counter and truncation flag are reset before each load so that no state carries
        ' over from the previous file.
        lngLineCounter = 0
        booMaxLineCountReached = False

        OpenFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        If Len(strShortPSLFilename) < 1 Then
            OpenFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Else
            ' The previous file's folder is kept with its trailing backslash. For "C:\Logs\a.psl",
            ' Left(13 - 5) gives "C:\Logs\".
            OpenFileDialog.InitialDirectory = Strings.Left(strRecordPSLFilename, (Len(strRecordPSLFilename) - Len(strShortPSLFilename)))
        End If
        OpenFileDialog.FileName = ""
        OpenFileDialog.Filter = "Pressure Sensitive Logs (*.psl)|*.psl|All files (*.*)|*.*"
        If (OpenFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
            ' Sheets are cleared only after the user confirms a file, so cancelling the dialog
            ' leaves the current data in place.
            Clear_All()
            lblStatusUpdate.Text = "Loading..."
            lblStatusUpdate.Invalidate()
            strRecordPSLFilename = OpenFileDialog.FileName
            Dim intFilenameCharacterLength As Integer
            intFilenameCharacterLength = InStrRev(strRecordPSLFilename, "\")
            If intFilenameCharacterLength <> 0 Then
                strShortPSLFilename = Strings.Right(strRecordPSLFilename, (Len(strRecordPSLFilename) - intFilenameCharacterLength))
            End If
            Me.Text = "Pressure Sensitive Log Analysis - " + strShortPSLFilename
            Dim TextFileLength As System.IO.FileInfo
            TextFileLength = My.Computer.FileSystem.GetFileInfo(strRecordPSLFilename)
            ' The file size is stored in lngFileLengthInBytes before Load_Raw_Data_From_File runs.
            lngFileLengthInBytes = TextFileLength.Length
            Load_Raw_Data_From_File()
            ' Plotting must follow loading, because it reads lngDataRows and the sheet cells that
            ' the load fills.
            Plot_Button_Graphs()
            Application.DoEvents()
        End If
    End Sub
    Private Sub UpdateRAMCPUUsage()
        ' A fresh Process object is taken on each call, because a Process instance caches its
        ' property values until it is refreshed.
        Dim proc As Process = Process.GetCurrentProcess()
        Dim str_CPU_Label As String
        Dim memory As Int64

        ' Same as Task Manager on Vista and up
        memory = proc.WorkingSet64

        ' Show it:
        memory = memory \ 1024 \ 1024
        Dim str_RAM_Label As String
        ' With the "###" format, a value of 0 prints as an empty string instead of "0".
        str_RAM_Label = "RAM: " & memory.ToString("###") & " Mb"
        str_CPU_Label = "CPU: " & cpuCounter.NextValue.ToString("#0") & "%"
        lblRAMCPU.Text = str_RAM_Label & " / " & str_CPU_Label
    End Sub

End Class
