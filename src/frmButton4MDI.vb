' Drives a window that pairs a graph (nicButton4, with ScatterPlot4, cursor curButton4 and axis
' XAxis4) with a five-column spreadsheet of timing data (fpTimingDataB4), linking the two by
' treating a sheet row number as the graph's X position. Keys and context menu items switch the
' graph between zoom, pan and default modes, move or hide the cursor, and copy either control to
' the clipboard. Highlighting paints a row's force cell in column 0 with the plot's line colour.
' Double-clicking that cell toggles the highlight and the cursor, and Delete or a menu item clears
' every highlight. The export routine writes the sheet to a tab-delimited file, reporting progress
' through the status label, progress bar and cursor helpers of the parent frmPSLAnalysisMDI.
Imports System.IO
Imports NationalInstruments.UI
Public Class frmButton4MDI

    Private Sub frmButton4MDI_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Because global events are not firing, I have to initialize here everytime.
        fpTimingDataB4.Sheets(0).Columns(0).Width = 75
        fpTimingDataB4.Sheets(0).Columns(1).Width = 180
        fpTimingDataB4.Sheets(0).Columns(2).Width = 180
        fpTimingDataB4.Sheets(0).Columns(3).Width = 50
        fpTimingDataB4.Sheets(0).Columns(4).Width = 50

        fpTimingDataB4.Sheets(0).ColumnHeader.Cells(0, 0).Text = "B4 Force"
        fpTimingDataB4.Sheets(0).ColumnHeader.Cells(0, 0).ForeColor = Color.Green
        fpTimingDataB4.Sheets(0).ColumnHeader.Cells(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        fpTimingDataB4.Sheets(0).ColumnHeader.Cells(0, 1).Text = "PC RTC"
        fpTimingDataB4.Sheets(0).ColumnHeader.Cells(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        fpTimingDataB4.Sheets(0).ColumnHeader.Cells(0, 2).Text = "Elapsed Windows HPC (mS)"
        fpTimingDataB4.Sheets(0).ColumnHeader.Cells(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        fpTimingDataB4.Sheets(0).ColumnHeader.Cells(0, 3).Text = "TTL in 1"
        fpTimingDataB4.Sheets(0).ColumnHeader.Cells(0, 3).ForeColor = Color.Red
        fpTimingDataB4.Sheets(0).ColumnHeader.Cells(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        fpTimingDataB4.Sheets(0).ColumnHeader.Cells(0, 4).Text = "TTL in 2"
        fpTimingDataB4.Sheets(0).ColumnHeader.Cells(0, 4).ForeColor = Color.Red
        fpTimingDataB4.Sheets(0).ColumnHeader.Cells(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
    End Sub

    Private Sub frmButton4MDI_Resize(sender As System.Object, e As System.EventArgs) Handles MyBase.Resize
        ' Force resize to shrink.
        nicButton4.Width = Me.Width - 16
        nicButton4.Height = Me.Height / 3 * 2 - 10
        fpTimingDataB4.Top = nicButton4.Top + nicButton4.Height
        fpTimingDataB4.Height = Me.Height / 3 - 30                ' so we can drop to conform.
        fpTimingDataB4.Width = nicButton4.Width
    End Sub

    Private Sub ToolStripMenuItem33_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem33.Click
        ' Copies the graph itself; ToolStripMenuItem17_Click does exactly the same from another
        ' menu.
        Me.nicButton4.ToClipboard()
    End Sub

    ''' <summary>
    ''' Copies the whole sheet to the clipboard for pasting elsewhere. The selection is made first
    ''' because ClipboardCopy works on the selected range, and it is cleared afterwards so the sheet
    ''' is not left selected. ToolStripMenuItem18_Click repeats this code, so a change here belongs
    ''' in both.
    ''' </summary>
    Private Sub ToolStripMenuItem34_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem34.Click
        ' Select all cells.
        fpTimingDataB4.Sheets(0).AddSelection(-1, 0, fpTimingDataB4.Sheets(0).RowCount, fpTimingDataB4.Sheets(0).ColumnCount)
        ' Copy all cell data for spreadsheet.
        fpTimingDataB4.Sheets(0).ClipboardCopy(FarPoint.Win.Spread.ClipboardCopyOptions.All)
        ' Copy to windows clipbarod.
        fpTimingDataB4.Sheets(0).ClipboardCopy()
        ' Deselect all cells.
        fpTimingDataB4.Sheets(0).ClearSelection()
    End Sub

    Private Sub ToolStripMenuItem17_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem17.Click
        Me.nicButton4.ToClipboard()
    End Sub

    ''' <summary>
    ''' Same steps as ToolStripMenuItem34_Click.
    ''' </summary>
    Private Sub ToolStripMenuItem18_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem18.Click
        ' Select all cells.
        fpTimingDataB4.Sheets(0).AddSelection(-1, 0, fpTimingDataB4.Sheets(0).RowCount, fpTimingDataB4.Sheets(0).ColumnCount)
        ' Copy all cell data for spreadsheet.
        fpTimingDataB4.Sheets(0).ClipboardCopy(FarPoint.Win.Spread.ClipboardCopyOptions.All)
        ' Copy to windows clipbarod.
        fpTimingDataB4.Sheets(0).ClipboardCopy()
        ' Deselect all cells.
        fpTimingDataB4.Sheets(0).ClearSelection()
    End Sub

    Private Sub ToolStripMenuItem19_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem19.Click
        ' This is the mode the '=' key sets; nicButton4_MouseUp returns the graph to None after
        ' the next mouse release.
        Me.nicButton4.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.ZoomXY
    End Sub

    Private Sub ToolStripMenuItem20_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem20.Click
        ' Undoes one step of the zoom/pan history, as the '-' key does.
        Me.nicButton4.UndoZoomPan()
    End Sub

    Private Sub ToolStripMenuItem21_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem21.Click
        ' PanY moves the view along the Y axis only; the 'p' key sets the same mode.
        Me.nicButton4.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.PanY
    End Sub

    Private Sub ToolStripMenuItem22_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem22.Click
        Me.nicButton4.UndoZoomPan()
    End Sub

    Private Sub ToolStripMenuItem23_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem23.Click
        ' Discards all zoom and pan steps, as the '0' key does.
        Me.nicButton4.ResetZoomPan()
    End Sub

    Private Sub nicButton4_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles nicButton4.KeyPress
        ' This handles key strokes for all graph functions
        Dim lngMaxSample As Long
        Dim lngMinSample As Long
        Dim lngStartSample As Long

        Select Case e.KeyChar
            Case "="c
                ' Set to zoom mode
                Me.nicButton4.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.ZoomXY
            Case "-"c
                ' Undo last zoom
                Me.nicButton4.UndoZoomPan()
            Case "p"c
                ' Set to pan mode
                Me.nicButton4.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.PanY
            Case "0"c
                ' Zoom to all
                Me.nicButton4.ResetZoomPan()
            Case "d"c
                ' Set to default mouse mode
                Me.nicButton4.InteractionModeDefault = GraphDefaultInteractionMode.None
            Case "c"c
                ' Show or hide cursor
                If Me.ShowCursorToolStripMenuItem.Checked Then
                    Me.curButton4.Visible = False
                    Me.ShowCursorToolStripMenuItem.Checked = False
                Else
                    ' Puts the cursor midway across the visible X range, the same calculation as
                    ' in ShowCursorToolStripMenuItem_Click. With a range of 0 to 999 the
                    ' half-width 499.5 is a Double, and storing 0 + 499.5 in a Long rounds it to
                    ' 500.
                    lngMaxSample = XAxis4.Range.Maximum
                    lngMinSample = XAxis4.Range.Minimum
                    lngStartSample = lngMinSample + (lngMaxSample - lngMinSample) / 2
                    Me.curButton4.XPosition = lngStartSample
                    Me.curButton4.Visible = True
                    Me.ShowCursorToolStripMenuItem.Checked = True
                End If

            Case "h"c
                ' Highlight data sample on spreadsheet
                lngHighlightDataSample = Me.curButton4.XPosition
                colHighlightedLineColor = Me.ScatterPlot4.LineColor
                Me.fpTimingDataB4.Sheets(0).Cells(lngHighlightDataSample, 0).BackColor = colHighlightedLineColor
                ' Select row in spreadsheet and show it
                Me.fpTimingDataB4.Sheets(0).SetActiveCell(CInt(lngHighlightDataSample), 0)
                Me.fpTimingDataB4.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Center, FarPoint.Win.Spread.HorizontalPosition.Left)
        End Select
    End Sub

    Private Sub fpTimingDataB4_CellDoubleClick(sender As System.Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fpTimingDataB4.CellDoubleClick
        Dim lngRowIndex As Long
        Dim intColumnIndex As Integer
        Dim intYPosition As Integer

        ' The row and column come from the sheet's active cell, not from e, and the row number is
        ' used below as the cursor's X position.
        lngRowIndex = fpTimingDataB4.Sheets(0).ActiveRowIndex
        intColumnIndex = fpTimingDataB4.Sheets(0).ActiveColumnIndex

        ' Is it force column?
        If intColumnIndex = 0 Then
            ' If cell background is already this graph color, then erase it.
            If Me.fpTimingDataB4.Sheets(0).Cells(lngRowIndex, intColumnIndex).BackColor = ScatterPlot4.LineColor Then
                fpTimingDataB4.Sheets(0).Cells(lngRowIndex, intColumnIndex).BackColor = Color.White
                ' Hide cursor.
                Me.curButton4.Visible = False
                Me.ShowCursorToolStripMenuItem.Checked = False
            Else
                ' Show cursor.
                intYPosition = fpTimingDataB4.Sheets(0).Cells(lngRowIndex, intColumnIndex).Value
                Me.curButton4.YPosition = intYPosition
                Me.curButton4.XPosition = lngRowIndex
                Me.curButton4.Visible = True
                Me.ShowCursorToolStripMenuItem.Checked = True
                Me.fpTimingDataB4.Sheets(0).Cells(lngRowIndex, intColumnIndex).BackColor = ScatterPlot4.LineColor
            End If
        End If

    End Sub

    Private Sub ShowCursorToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ShowCursorToolStripMenuItem.Click
        ' Checked is read as it stands when the handler runs, and unlike the 'c' key this handler
        ' never sets it. Showing the cursor repeats the midpoint placement used in
        ' nicButton4_KeyPress.
        If Me.ShowCursorToolStripMenuItem.Checked Then
            ' Put cusror at 50% of graph.
            Dim lngMaxSample As Long
            Dim lngMinSample As Long
            Dim lngStartSample As Long
            lngMaxSample = XAxis4.Range.Maximum
            lngMinSample = XAxis4.Range.Minimum
            lngStartSample = lngMinSample + (lngMaxSample - lngMinSample) / 2
            Me.curButton4.XPosition = lngStartSample
            Me.curButton4.Visible = True
        Else
            Me.curButton4.Visible = False
        End If
    End Sub

    Private Sub ShowButtonPlotToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ShowButtonPlotToolStripMenuItem.Click
        ' The plot's visibility follows the menu item's Checked state.
        Me.ScatterPlot4.Visible = Me.ShowButtonPlotToolStripMenuItem.Checked
    End Sub

    Private Sub HighlightDataToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HighlightDataToolStripMenuItem.Click
        ' Highlight data sample on spreadsheet
        lngHighlightDataSample = Me.curButton4.XPosition
        colHighlightedLineColor = Me.ScatterPlot4.LineColor
        Me.fpTimingDataB4.Sheets(0).Cells(lngHighlightDataSample, 0).BackColor = colHighlightedLineColor
        ' Select row in spreadsheet and show it
        Me.fpTimingDataB4.Sheets(0).SetActiveCell(CInt(lngHighlightDataSample), 0)
        Me.fpTimingDataB4.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Center, FarPoint.Win.Spread.HorizontalPosition.Left)
    End Sub

    ' 11/06/2008
    Private Sub nicButton4_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles nicButton4.MouseUp
        ' Set to default mouse mode so we can use keyboard commands immediately
        Me.nicButton4.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.None
    End Sub

    ' 11/06/2008
    Private Sub nicButton4_PlotDataChanged(sender As System.Object, e As NationalInstruments.UI.XYPlotDataChangedEventArgs) Handles nicButton4.PlotDataChanged

    End Sub

    Private Sub ClearAllHighlightsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ClearAllHighlightsToolStripMenuItem.Click
        ClearAllHighLights()
    End Sub
    ''' <summary>
    ''' Resets column 0 of every row to white. This removes all highlights at once, but also any
    ''' other back colour in that column; other columns are left alone because highlights are only
    ''' painted in column 0.
    ''' </summary>
    Private Sub ClearAllHighLights()
        Dim lngRowCounter As Long
        Dim lngTotalRows As Long

        ' The status label, wait cursor and progress bar belong to the parent frmPSLAnalysisMDI.
        ' DoEvents lets the label repaint before the loop holds the UI thread.
        frmPSLAnalysisMDI.ShowWaitCursor()
        frmPSLAnalysisMDI.lblStatusUpdate.Text = "Clearing highlights..."
        frmPSLAnalysisMDI.lblStatusUpdate.Invalidate()

        ' Do events to update screen
        Application.DoEvents()

        ' Get row count to pass to spreadsheet
        lngTotalRows = Me.fpTimingDataB4.Sheets(0).RowCount - 1
        ' On an empty sheet the last index is -1, so the loop does not run and the bar is still
        ' set to 100.
        For lngRowCounter = 0 To lngTotalRows
            ' Update progressbar control
            frmPSLAnalysisMDI.MainProgressBar(lngRowCounter, lngTotalRows)
            Me.fpTimingDataB4.Sheets(0).Cells(lngRowCounter, 0).BackColor = Color.White
        Next

        ' Done with progress bar
        frmPSLAnalysisMDI.prgProgressBar.Value = 100
        frmPSLAnalysisMDI.prgProgressBar.Invalidate()

        Application.DoEvents() ' Update screen
        ' Enabling the parent's timer leaves hiding the bar to it, so the full bar stays visible
        ' for a moment.
        frmPSLAnalysisMDI.tmrHideProgressBar.Enabled = True ' off after a delay
        frmPSLAnalysisMDI.ShowCursor()
    End Sub

    Private Sub fpTimingDataB4_CellClick(sender As System.Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fpTimingDataB4.CellClick

    End Sub

    Private Sub fpTimingDataB4_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles fpTimingDataB4.KeyDown
        ' Delete clears the highlights of all rows, not only the selected cell; other keys are
        ' ignored here.
        Select Case e.KeyCode
            Case Keys.Delete
                ClearAllHighLights()
        End Select
    End Sub

    ''' <summary>
    ''' Writes sheet 0 to a file the user chooses: one line of column headers, then one line per
    ''' data row, with a tab between cells and none after the last. Nothing is written if the dialog
    ''' is cancelled or returns an empty name.
    ''' </summary>
    Public Sub ExportSpreadsheetToTabFile()
        Dim intRowCounter As Integer
        Dim intColumnCounter As Integer
        Dim intTotalRows As Long
        Dim intTotalColumns As Integer
        Dim strCellContents As String
        Dim strRowContents As String
        Dim objSaveFileDialog As SaveFileDialog
        Dim strExportFile As String
        Dim srtFile As StreamWriter
        Dim fileFile As FileStream

        ' Export sheet to tab delimited file.
        Try
            objSaveFileDialog = New SaveFileDialog
            objSaveFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            objSaveFileDialog.Filter = "Tab Delimited Files (*.txt)|*.txt|All Files (*.*)|*.*"
            ' Passing Me makes this form the owner of the dialog.
            If objSaveFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                strExportFile = objSaveFileDialog.FileName()
                If Len(strExportFile) > 0 Then
                    ' A file name was selected. begin export
                    frmPSLAnalysisMDI.ShowWaitCursor()
                    frmPSLAnalysisMDI.lblStatusUpdate.Text = "Exporting..."
                    frmPSLAnalysisMDI.lblStatusUpdate.Invalidate()

                    ' Do events to update screen
                    Application.DoEvents()

                    ' Get stream
                    fileFile = New FileStream(strExportFile, FileMode.Create, FileAccess.Write)
                    ' FileMode.Create overwrites any existing file with that name.
                    srtFile = New StreamWriter(fileFile)

                    ' Get row count to pass to spreadsheet
                    intTotalRows = Me.fpTimingDataB4.Sheets(0).RowCount - 1
                    ' Both counts are last indices, so with the five columns set up in the Load
                    ' handler intTotalColumns is 4 and tabs follow columns 0 to 3 only.
                    intTotalColumns = Me.fpTimingDataB4.Sheets(0).ColumnCount - 1

                    ' Write header row to file
                    strRowContents = ""
                    For intColumnCounter = 0 To intTotalColumns
                        strCellContents = Me.fpTimingDataB4.Sheets(0).ColumnHeader.Cells(0, intColumnCounter).Text
                        ' Add column contents to row contents
                        strRowContents &= strCellContents
                        ' Add delimiter to row
                        If intColumnCounter < intTotalColumns Then strRowContents &= vbTab
                    Next
                    ' Contains vbcrlf's in the midde of a line which gives somehwat bad resuts when loading and
                    ' troubleshooting in Excel. Just repace them with spaces.
                    strRowContents = Replace(strRowContents, vbCrLf, " ")
                    ' Only the header line goes through the CR LF replacement; cell values are
                    ' written as they are.
                    srtFile.WriteLine(strRowContents)

                    ' Export each row
                    For intRowCounter = 0 To intTotalRows
                        ' Update progressbar control
                        frmPSLAnalysisMDI.MainProgressBar(intRowCounter, intTotalRows)

                        ' Get row contents
                        strRowContents = ""
                        For intColumnCounter = 0 To intTotalColumns
                            ' Value is converted to String. An empty cell gives Nothing, which
                            ' Trim turns into an empty string, so the tabs still keep later cells
                            ' in their columns: the values 12, " 5 " and an empty cell give 12,
                            ' tab, 5, tab.
                            strCellContents = Me.fpTimingDataB4.Sheets(0).Cells(intRowCounter, intColumnCounter).Value
                            ' Add trim column contents to row contents
                            strRowContents &= Trim(strCellContents)
                            ' Add delimiter to row
                            If intColumnCounter < intTotalColumns Then strRowContents &= vbTab
                        Next

                        ' Export row to file
                        srtFile.WriteLine(strRowContents)
                    Next

                    ' The writer is closed first so its buffered lines reach the file.
                    srtFile.Close()
                    fileFile.Close()

                    ' Done with progress bar
                    frmPSLAnalysisMDI.prgProgressBar.Value = 100
                    frmPSLAnalysisMDI.prgProgressBar.Invalidate()

                    Application.DoEvents() ' Update screen
                    frmPSLAnalysisMDI.tmrHideProgressBar.Enabled = True ' off after a delay
                    frmPSLAnalysisMDI.ShowCursor()

                End If
            End If
        Catch ex As Exception
            ' Closing the writer closes the file stream too.
            If srtFile IsNot Nothing Then srtFile.Close()
            ' Tell the user.
            MessageBox.Show("Cannot export. File may be be locked, corrupt or not the correct version for this software. Please try another file." & vbCrLf & vbCrLf & "Error message:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & ex.StackTrace & "", "Pressure Sensitive Log Analysis", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            ' Journals or waveform file may not be available
            frmPSLAnalysisMDI.ShowCursor()
            ' After a failure the status goes back to Ready and the bar to 0. The OK/Cancel answer
            ' from the message box is not used, so either button just returns.
            frmPSLAnalysisMDI.lblStatusUpdate.Text = "Ready"
            frmPSLAnalysisMDI.lblStatusUpdate.Invalidate()
            frmPSLAnalysisMDI.prgProgressBar.Value = 0
            frmPSLAnalysisMDI.prgProgressBar.Invalidate()
            frmPSLAnalysisMDI.tmrHideProgressBar.Enabled = True ' off after a delay
        End Try
    End Sub
End Class
