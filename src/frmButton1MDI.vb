''' <summary>
''' Shows a button-force trace on a graph (nicButton1) above a timing spreadsheet (fpTimingDataB1),
''' and lets the user zoom, pan, place a cursor and mark rows. Key presses and menu items call the
''' same graph operations, and each mouse release returns the graph to X-only zooming. The cursor's
''' X position is used directly as a sheet row index, so plot X units and sheet rows are treated as
''' the same numbering. A highlight is a column 0 cell filled with the trace's line colour, and the
''' double-click handler recognises highlights by that colour. Long tasks report progress through
''' the status label, progress bar and timer on frmPSLAnalysisMDI.
''' </summary>
Public Class frmButton1MDI

    ''' <summary>
    ''' Sets column widths in pixels and fills the single header row. The header text written here
    ''' becomes the first line of the tab-delimited export.
    ''' </summary>
    Private Sub frmButton1MDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Timing data.
        fpTimingDataB1.Sheets(0).Columns(0).Width = 75
        fpTimingDataB1.Sheets(0).Columns(1).Width = 180
        fpTimingDataB1.Sheets(0).Columns(2).Width = 180
        fpTimingDataB1.Sheets(0).Columns(3).Width = 50
        fpTimingDataB1.Sheets(0).Columns(4).Width = 50
        ' Column 0 holds the force values that the double-click handler reads as the cursor's Y
        ' position, and it is the only column that carries highlights.
        fpTimingDataB1.Sheets(0).ColumnHeader.Cells(0, 0).Text = "B1 Force"
        fpTimingDataB1.Sheets(0).ColumnHeader.Cells(0, 0).ForeColor = Color.Green
        fpTimingDataB1.Sheets(0).ColumnHeader.Cells(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        fpTimingDataB1.Sheets(0).ColumnHeader.Cells(0, 1).Text = "PC RTC"
        fpTimingDataB1.Sheets(0).ColumnHeader.Cells(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        fpTimingDataB1.Sheets(0).ColumnHeader.Cells(0, 2).Text = "Elapsed Windows HPC (mS)"
        fpTimingDataB1.Sheets(0).ColumnHeader.Cells(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        fpTimingDataB1.Sheets(0).ColumnHeader.Cells(0, 3).Text = "TTL in 1"
        fpTimingDataB1.Sheets(0).ColumnHeader.Cells(0, 3).ForeColor = Color.Red
        fpTimingDataB1.Sheets(0).ColumnHeader.Cells(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        fpTimingDataB1.Sheets(0).ColumnHeader.Cells(0, 4).Text = "TTL in 2"
        fpTimingDataB1.Sheets(0).ColumnHeader.Cells(0, 4).ForeColor = Color.Red
        fpTimingDataB1.Sheets(0).ColumnHeader.Cells(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom

    End Sub
    ''' <summary>
    ''' Gives the graph about two thirds of the form height and puts the sheet directly below it in
    ''' the remaining third. For example, with a height of 600, the graph gets 600 / 3 * 2 - 10 =
    ''' 390 and the sheet gets 200 - 30 = 170, with its top at the graph's top plus 390.
    ''' </summary>
    Private Sub frmButton1MDI_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        nicButton1.Width = Me.Width - 16
        ' VB's "/" is floating-point division, so the result is rounded when it is assigned to the
        ' Integer Height.
        nicButton1.Height = ((Me.Height / 3) * 2) - 10
        fpTimingDataB1.Top = nicButton1.Top + nicButton1.Height
        fpTimingDataB1.Height = (Me.Height / 3) - 30
        fpTimingDataB1.Width = nicButton1.Width

    End Sub

    ''' <summary>
    ''' Single-key shortcuts that mirror the context-menu items. "=" and "p" only change the
    ''' interaction mode for the next mouse action, because the MouseUp handler puts ZoomX back
    ''' afterwards.
    ''' </summary>
    Private Sub nicButton1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nicButton1.KeyPress

        ' Determine which key has been pressed
        Dim chrKeyPressed As Char
        Dim lngMaximum As Long
        Dim lngMinimum As Long
        Dim lngCursorMidPoint As Long

        chrKeyPressed = e.KeyChar

        ' The string literals are compared as single characters and the comparison is case
        ' sensitive, so "P" or "C" does nothing.
        Select Case chrKeyPressed

            ' Zoom in
            Case "="
                nicButton1.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.ZoomAroundPoint

                ' Zoom out
            Case "-"
                ' Steps back one entry in the graph's zoom and pan history. The "0" key clears the
                ' whole history instead.
                nicButton1.UndoZoomPan()

                ' Pan
            Case "p"
                nicButton1.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.PanXY

                '' Zoom All
            Case "0"
                nicButton1.ResetZoomPan()

                ' Re-set interaction mode to normal (zoom/pan becomes default) and turn off
                ' tips
            Case "d"
                ' Sets the same mode that the MouseUp handler restores, so any pending
                ' zoom-around-point or pan is cancelled.
                nicButton1.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.ZoomX

                ' Show Cursor
            Case "c"
                ' Unlike the menu Click handler, this path flips the menu tick itself, which keeps
                ' the menu item in step with the cursor's visibility.
                If ShowCursorToolStripMenuItem.Checked Then
                    curButton1.Visible = False
                    ShowCursorToolStripMenuItem.Checked = False
                Else
                    lngMaximum = XAxis1.Range.Maximum
                    lngMinimum = XAxis1.Range.Minimum
                    ' Places the cursor at the centre of the visible X range. "/" gives a Double
                    ' and the store into a Long rounds it. For example, with a minimum of 0 and a
                    ' maximum of 1001, 0 + 500.5 rounds to even and gives 500.
                    lngCursorMidPoint = lngMinimum + ((lngMaximum - lngMinimum) / 2)
                    curButton1.XPosition = lngCursorMidPoint
                    curButton1.Visible = True
                    ShowCursorToolStripMenuItem.Checked = True
                End If

                ' Highlight data
            Case "h"
                ' Set global variable to data sample number
                lngHighlightDataSample = curButton1.XPosition

                ' Get current trace colour
                colHighlightedLineColor = ScatterPlot1.LineColor

                'Fill cell background with selected colour indicating highlighted sample.
                fpTimingDataB1.Sheets.Item(0).Cells(lngHighlightDataSample, 0).BackColor = colHighlightedLineColor

                ' Make current row visible
                fpTimingDataB1.Sheets.Item(0).SetActiveCell(lngHighlightDataSample, 0)
                ' Rounding the cursor's X value gives the row to mark. The fill colour must equal
                ' ScatterPlot1.LineColor, because the double-click handler treats a column 0 cell
                ' with that colour as highlighted and clears it on the next double-click.
                fpTimingDataB1.ShowActiveCell(lngHighlightDataSample, 0)

        End Select

    End Sub
    ''' <summary>
    ''' Puts the graph's image on the clipboard.
    ''' </summary>
    Private Sub CopyLogicAnalyserToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyLogicAnalyserToClipboardToolStripMenuItem.Click

        nicButton1.ToClipboard()

    End Sub

    ''' <summary>
    ''' Despite its name, this handler copies the whole spreadsheet to the clipboard rather than the
    ''' plot. The temporary selection covers every row and column so the copy takes everything, and
    ''' it is cleared afterwards so that no selection is left on screen.
    ''' </summary>
    Private Sub ExportLogicAnalyserPlotToImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportLogicAnalyserPlotToImageToolStripMenuItem.Click

        ' Copy spreadsheet
        fpTimingDataB1.Sheets.Item(0).AddSelection(-1, 0, fpTimingDataB1.Sheets.Item(0).RowCount, fpTimingDataB1.Sheets.Item(0).ColumnCount)
        fpTimingDataB1.Sheets.Item(0).ClipboardCopy(FarPoint.Win.Spread.ClipboardCopyOptions.None)
        fpTimingDataB1.Sheets.Item(0).ClipboardCopy()
        fpTimingDataB1.Sheets.Item(0).ClearSelection()

    End Sub
    ''' <summary>
    ''' Menu counterpart of the "=" key.
    ''' </summary>
    Private Sub ZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomIn.Click

        nicButton1.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.ZoomAroundPoint

    End Sub
    ''' <summary>
    ''' Zoom out and un-pan both undo the last step of the one shared zoom/pan history, so either
    ''' item reverses whichever action came last.
    ''' </summary>
    Private Sub ZoomOutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomOutToolStripMenuItem.Click

        nicButton1.UndoZoomPan()

    End Sub
    Private Sub PanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanToolStripMenuItem.Click

        nicButton1.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.PanXY

    End Sub
    Private Sub UnPanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnPanToolStripMenuItem.Click

        nicButton1.UndoZoomPan()

    End Sub
    ''' <summary>
    ''' Menu counterpart of the "0" key, restoring the full plot range.
    ''' </summary>
    Private Sub ZoomAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomAllToolStripMenuItem.Click

        nicButton1.ResetZoomPan()

    End Sub
    ''' <summary>
    ''' Does the same as the Copy Logic Analyser item: a graph image goes to the clipboard.
    ''' </summary>
    Private Sub ToolStripMenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem33.Click

        nicButton1.ToClipboard()

    End Sub
    ''' <summary>
    ''' Does the same as the export-image item: the whole sheet goes to the clipboard.
    ''' </summary>
    Private Sub ToolStripMenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem34.Click

        ' Copy spreadsheet
        fpTimingDataB1.Sheets.Item(0).AddSelection(-1, 0, fpTimingDataB1.Sheets.Item(0).RowCount, fpTimingDataB1.Sheets.Item(0).ColumnCount)
        fpTimingDataB1.Sheets.Item(0).ClipboardCopy(FarPoint.Win.Spread.ClipboardCopyOptions.None)
        fpTimingDataB1.Sheets.Item(0).ClipboardCopy()
        fpTimingDataB1.Sheets.Item(0).ClearSelection()

    End Sub
    ''' <summary>
    ''' Checked is only read here, never changed. When it is ticked, the cursor is recentred in the
    ''' visible X range, using the same rounding as the "c" key.
    ''' </summary>
    Private Sub ShowCursorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowCursorToolStripMenuItem.Click

        Dim lngMaximum As Long
        Dim lngMinimum As Long
        Dim lngCursorMidPoint As Long

        If ShowCursorToolStripMenuItem.Checked Then
            lngMaximum = XAxis1.Range.Maximum
            lngMinimum = XAxis1.Range.Minimum
            lngCursorMidPoint = lngMinimum + ((lngMaximum - lngMinimum) / 2)
            curButton1.XPosition = lngCursorMidPoint
            curButton1.Visible = True
        Else
            curButton1.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Shows or hides only the trace; the cursor and the sheet are unaffected.
    ''' </summary>
    Private Sub ShowButtonPlotToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButtonPlotToolStripMenuItem.Click

        If ShowButtonPlotToolStripMenuItem.CheckState = CheckState.Checked Then
            ScatterPlot1.Visible = True
        Else
            ScatterPlot1.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Runs after every click or drag on the graph. It makes each zoom-around-point or pan a
    ''' one-shot action and returns the graph to X-axis zooming.
    ''' </summary>
    Private Sub nicButton1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nicButton1.MouseUp

        nicButton1.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.ZoomX

    End Sub
    ''' <summary>
    ''' Menu counterpart of the "h" key. It marks the row under the cursor with the trace colour and
    ''' scrolls it into view.
    ''' </summary>
    Private Sub HighlightDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighlightDataToolStripMenuItem.Click

        ' Set global variable to data sample number
        lngHighlightDataSample = curButton1.XPosition

        ' Get current trace colour
        colHighlightedLineColor = ScatterPlot1.LineColor

        'Fill cell background with selected colour indicating highlighted sample.
        fpTimingDataB1.Sheets.Item(0).Cells(lngHighlightDataSample, 0).BackColor = colHighlightedLineColor

        ' Make current row visible
        fpTimingDataB1.Sheets.Item(0).SetActiveCell(lngHighlightDataSample, 0)
        fpTimingDataB1.ShowActiveCell(lngHighlightDataSample, 0)

    End Sub
    ''' <summary>
    ''' Menu entry point; the Delete key in the sheet reaches the same routine.
    ''' </summary>
    Private Sub ClearAllHighlightsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAllHighlightsToolStripMenuItem.Click

        ClearAllHighLights()

    End Sub
    ''' <summary>
    ''' Resets column 0 of every row to white and reports progress while it does so. DoEvents lets
    ''' the status label repaint before the loop holds the UI thread.
    ''' </summary>
    Private Sub ClearAllHighLights()

        Dim lngTimingRowPointer As Long
        Dim lngNumberOfTimingRows As Long

        frmPSLAnalysisMDI.ShowWaitCursor()
        frmPSLAnalysisMDI.lblStatusUpdate.Text = "Clearing highlights..."
        frmPSLAnalysisMDI.lblStatusUpdate.Invalidate()
        Application.DoEvents()

        ' On an empty sheet this gives -1, so the loop body never runs, but the bar is still set
        ' to 100 and the hide timer still starts.
        lngNumberOfTimingRows = fpTimingDataB1.Sheets.Item(0).RowCount - 1

        'Reset all highlights if any exist.
        For lngTimingRowPointer = 0 To lngNumberOfTimingRows

            ' Update the progress bar.
            frmPSLAnalysisMDI.MainProgressBar(lngTimingRowPointer, lngNumberOfTimingRows)

            'Clear background colour to white.
            ' Only column 0 carries highlights, so only that column is reset.
            fpTimingDataB1.Sheets.Item(0).Cells(lngTimingRowPointer, 0).BackColor = System.Drawing.Color.White

        Next

        ' Update the progress bar.
        frmPSLAnalysisMDI.prgProgressBar.Value = 100
        frmPSLAnalysisMDI.prgProgressBar.Invalidate()
        Application.DoEvents()

        ' The timer is left to hide the finished progress bar later, so the full bar stays visible
        ' for a moment.
        frmPSLAnalysisMDI.tmrHideProgressBar.Enabled = True

        frmPSLAnalysisMDI.ShowCursor()

    End Sub
    ''' <summary>
    ''' Single clicks do nothing; all cell interaction happens on double-click.
    ''' </summary>
    Private Sub fpTimingDataB1_CellClick(sender As System.Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fpTimingDataB1.CellClick

    End Sub
    ''' <summary>
    ''' Toggles a highlight on a column 0 cell. A cell already filled with the trace colour is
    ''' cleared and the cursor is hidden; any other cell gets the cursor at (row, cell value) and is
    ''' filled with the trace colour. The active cell is read because the double-click has just made
    ''' it current.
    ''' </summary>
    Private Sub fpTimingDataB1_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fpTimingDataB1.CellDoubleClick

        Dim lngRowNumber As Long
        Dim intColumnNumber As Integer
        Dim intCursorYPosition As Integer

        lngRowNumber = fpTimingDataB1.Sheets.Item(0).ActiveRowIndex
        intColumnNumber = fpTimingDataB1.Sheets.Item(0).ActiveColumnIndex

        If intColumnNumber = 0 Then

            ' If user double-clicks within the data area, then add a label cursor to that data value.
            If fpTimingDataB1.Sheets.Item(0).Cells(lngRowNumber, intColumnNumber).BackColor = ScatterPlot1.LineColor Then
                fpTimingDataB1.Sheets.Item(0).Cells(lngRowNumber, intColumnNumber).BackColor = Color.White
                curButton1.Visible = False
                ShowCursorToolStripMenuItem.Checked = False
            Else
                ' The cell value is converted to Integer, so 12.6 becomes 13 and an empty cell
                ' becomes 0.
                intCursorYPosition = fpTimingDataB1.Sheets.Item(0).Cells(lngRowNumber, intColumnNumber).Value
                curButton1.YPosition = intCursorYPosition
                ' The row number is used as the plot X position, following the same
                ' row-equals-sample rule as the "h" key.
                curButton1.XPosition = lngRowNumber
                curButton1.Visible = True
                ShowCursorToolStripMenuItem.Checked = True
                fpTimingDataB1.Sheets.Item(0).Cells(lngRowNumber, intColumnNumber).BackColor = ScatterPlot1.LineColor
            End If

        End If

    End Sub
    ''' <summary>
    ''' No action is taken when the plot's data changes.
    ''' </summary>
    Private Sub nicButton1_PlotDataChanged(ByVal sender As Object, ByVal e As NationalInstruments.UI.XYPlotDataChangedEventArgs) Handles nicButton1.PlotDataChanged

    End Sub
    ''' <summary>
    ''' Delete clears every highlight in the sheet at once, with no confirmation.
    ''' </summary>
    Private Sub fpTimingDataB1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fpTimingDataB1.KeyDown
        Select Case e.KeyCode
            ' Delete - clear all highlights
            Case Keys.Delete
                ClearAllHighLights()
        End Select

    End Sub
    ''' <summary>
    ''' Asks for a file name, then writes one tab-separated header line followed by one line per
    ''' sheet row. Fields are separated by tabs, with no tab after the last column. Any exception
    ''' closes the writer, shows the message and stack trace, and resets the status label and
    ''' progress bar.
    ''' </summary>
    Public Sub ExportSpreadsheetToTabFile()

        Dim lngNumberOfTimingRows As Long
        Dim intNumberOfTimingColumns As Integer
        Dim lngTimingRowPointer As Integer
        Dim intTimingColumnPointer As Integer
        Dim strTabDelimitedLine As String
        Dim strFileName As String
        Dim dlgTabDelimitedFileSave As SaveFileDialog
        Dim strCellContent As String
        Dim streamwriterTabFile As System.IO.StreamWriter = Nothing

        ' Export screen to tab delimited format.
        Try
            'Open file dialog.
            dlgTabDelimitedFileSave = New SaveFileDialog
            dlgTabDelimitedFileSave.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            dlgTabDelimitedFileSave.Filter = "Tab Delimited Files (*.txt)|*.txt|All Files (*.*)|*.*"

            If dlgTabDelimitedFileSave.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                strFileName = dlgTabDelimitedFileSave.FileName
                ' A dialog that returns OK normally supplies a name, but an empty name skips the
                ' export without touching the main form.
                If Len(strFileName) > 0 Then

                    frmPSLAnalysisMDI.ShowWaitCursor()
                    frmPSLAnalysisMDI.lblStatusUpdate.Text = "Exporting..."
                    frmPSLAnalysisMDI.lblStatusUpdate.Invalidate()
                    Application.DoEvents()

                    ' FileMode.Create overwrites an existing file with the same name.
                    Dim streamPSLFile As New System.IO.FileStream(strFileName, IO.FileMode.Create, IO.FileAccess.Write)
                    streamwriterTabFile = New System.IO.StreamWriter(streamPSLFile)

                    ' Both counts are last indexes, not sizes, so the loops below run up to and
                    ' including them.
                    lngNumberOfTimingRows = fpTimingDataB1.Sheets.Item(0).RowCount - 1
                    intNumberOfTimingColumns = fpTimingDataB1.Sheets.Item(0).ColumnCount - 1

                    ' First record column headings
                    strTabDelimitedLine = ""
                    For intTimingColumnPointer = 0 To intNumberOfTimingColumns
                        strCellContent = fpTimingDataB1.Sheets.Item(0).ColumnHeader.Cells(0, intTimingColumnPointer).Text
                        strTabDelimitedLine = strTabDelimitedLine & strCellContent
                        If intTimingColumnPointer < intNumberOfTimingColumns Then
                            strTabDelimitedLine = strTabDelimitedLine & vbTab
                        End If
                    Next
                    ' A header cell containing a line break would otherwise split the header
                    ' across two lines of the file.
                    strTabDelimitedLine = Replace(strTabDelimitedLine, vbCrLf, " ")
                    streamwriterTabFile.WriteLine(strTabDelimitedLine)

                    ' Now export the data values for each sensor for every log file.
                    For lngTimingRowPointer = 0 To lngNumberOfTimingRows

                        frmPSLAnalysisMDI.MainProgressBar(lngTimingRowPointer, lngNumberOfTimingRows)
                        strTabDelimitedLine = ""
                        For intTimingColumnPointer = 0 To intNumberOfTimingColumns
                            ' Each value is assigned to a String and then trimmed. An empty cell
                            ' ends up as an empty field, which keeps the column alignment of the
                            ' row.
                            strCellContent = fpTimingDataB1.Sheets.Item(0).Cells(lngTimingRowPointer, intTimingColumnPointer).Value
                            strTabDelimitedLine = strTabDelimitedLine & Trim(strCellContent)
                            If intTimingColumnPointer < intNumberOfTimingColumns Then
                                strTabDelimitedLine = strTabDelimitedLine & vbTab
                            End If
                        Next
                        streamwriterTabFile.WriteLine(strTabDelimitedLine)
                    Next

                    ' Closing the writer flushes its buffered text to the file. Closing the stream
                    ' afterwards has no further effect.
                    streamwriterTabFile.Close()
                    streamPSLFile.Close()

                    ' Update the progress bar.
                    frmPSLAnalysisMDI.prgProgressBar.Value = 100
                    frmPSLAnalysisMDI.prgProgressBar.Invalidate()
                    Application.DoEvents()

                    ' On success the bar is left at 100 for the timer to hide.
                    frmPSLAnalysisMDI.tmrHideProgressBar.Enabled = True
                    frmPSLAnalysisMDI.ShowCursor()

                End If
            End If
        Catch ErrorMessage As Exception
            ' Closing the writer closes the file stream too.
            If streamwriterTabFile IsNot Nothing Then streamwriterTabFile.Close()
            ' Closing the writer before the message box releases the file while the user reads the
            ' error.
            MessageBox.Show _
                ("Cannot export. File may be be locked, corrupt or not the correct version for this software. Please try another file." & vbCrLf & vbCrLf & "Error message:" & vbCrLf & vbCrLf & ErrorMessage.Message & vbCrLf & vbCrLf & ErrorMessage.StackTrace & "", _
                "Pressure Sensitive Log Analysis", _
                MessageBoxButtons.OKCancel, MessageBoxIcon.Stop)
            frmPSLAnalysisMDI.ShowCursor()
            frmPSLAnalysisMDI.lblStatusUpdate.Text = "Ready"
            frmPSLAnalysisMDI.lblStatusUpdate.Invalidate()
            ' Update the progress bar.
            frmPSLAnalysisMDI.prgProgressBar.Value = 0
            frmPSLAnalysisMDI.prgProgressBar.Invalidate()
            frmPSLAnalysisMDI.tmrHideProgressBar.Enabled = True
        End Try

    End Sub

End Class
