' Pairs a graph (nicButton3) that plots the B3 force trace as ScatterPlot3 with a spreadsheet
' (fpTimingDataB3) whose sheet 0 holds one row per sample, and links the two through the graph
' cursor curButton3. The link assumes a sample's row index equals its X value on the graph: the
' cursor's XPosition picks the row to highlight, and double-clicking a row moves the cursor to
' that row and its column-0 value. A highlighted row is one whose column-0 back colour equals
' ScatterPlot3.LineColor. Clearing and exporting report through frmPSLAnalysisMDI: a wait cursor
' and status text first, per-row progress, then a full or empty bar and its hide timer.
Imports FarPoint.Win
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms


Public Class frmButton3MDI
    ''' <summary>
    ''' Sets the header texts that ExportSpreadsheetToTabFile later reads back as the first line of
    ''' the export file. Column 0 holds the force values that double-clicking and highlighting act
    ''' on.
    ''' </summary>
    Private Sub frmButton3MDI_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        'set up column headers
        Me.fpTimingDataB3.Sheets(0).Columns.Get(0).Width = 75
        Me.fpTimingDataB3.Sheets(0).Columns.Get(1).Width = 180
        Me.fpTimingDataB3.Sheets(0).Columns.Get(2).Width = 180
        Me.fpTimingDataB3.Sheets(0).Columns.Get(3).Width = 50
        Me.fpTimingDataB3.Sheets(0).Columns.Get(4).Width = 50

        ' Green marks the force column, the only column that highlighting colours or
        ' double-clicking reacts to.
        fpTimingDataB3.Sheets(0).ColumnHeader.Cells(0, 0).Text = "B3 Force"
        fpTimingDataB3.Sheets(0).ColumnHeader.Cells(0, 0).ForeColor = Color.Green
        fpTimingDataB3.Sheets(0).ColumnHeader.Cells(0, 0).VerticalAlignment = Spread.CellVerticalAlignment.Bottom
        fpTimingDataB3.Sheets(0).ColumnHeader.Cells(0, 1).Text = "PC RTC"
        fpTimingDataB3.Sheets(0).ColumnHeader.Cells(0, 1).VerticalAlignment = Spread.CellVerticalAlignment.Bottom
        fpTimingDataB3.Sheets(0).ColumnHeader.Cells(0, 2).Text = "Elapsed Windows HPC (mS)"
        fpTimingDataB3.Sheets(0).ColumnHeader.Cells(0, 2).VerticalAlignment = Spread.CellVerticalAlignment.Bottom

        ' Red marks the two TTL input columns.
        fpTimingDataB3.Sheets(0).ColumnHeader.Cells(0, 3).Text = "TTL in 1"
        fpTimingDataB3.Sheets(0).ColumnHeader.Cells(0, 3).ForeColor = Color.Red
        fpTimingDataB3.Sheets(0).ColumnHeader.Cells(0, 3).VerticalAlignment = Spread.CellVerticalAlignment.Bottom
        fpTimingDataB3.Sheets(0).ColumnHeader.Cells(0, 4).Text = "TTL in 2"
        fpTimingDataB3.Sheets(0).ColumnHeader.Cells(0, 4).ForeColor = Color.Red
        fpTimingDataB3.Sheets(0).ColumnHeader.Cells(0, 4).VerticalAlignment = Spread.CellVerticalAlignment.Bottom
    End Sub

    ''' <summary>
    ''' Stacks the graph over the grid: the graph takes two-thirds of the form height and the grid
    ''' fills the rest. For a 800 x 600 form the graph is 784 wide and 600 / 3 * 2 - 10 = 390 high,
    ''' and the grid starts directly below it, 600 / 3 - 30 = 170 high and 784 wide.
    ''' </summary>
    Private Sub frmButton3MDI_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.nicButton3.Width = Me.Width - 16 'take into account borders and scroll bar
        ' The division gives a Double, which is rounded when assigned to the Integer Height.
        Me.nicButton3.Height = (Me.Height / 3 * 2) - 10 'two thirds of height
        Me.fpTimingDataB3.Top = Me.nicButton3.Top + Me.nicButton3.Height
        Me.fpTimingDataB3.Height = (Me.Height / 3) - 30
        Me.fpTimingDataB3.Width = Me.nicButton3.Width
    End Sub

    Private Sub ToolStripMenuItem33_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem33.Click
        Me.nicButton3.ToClipboard()
    End Sub

    Private Sub ToolStripMenuItem34_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem34.Click
        ' Selects the sheet so that ClipboardCopy has a range to copy, and clears the selection
        ' afterwards so no highlight is left on the grid.
        Me.fpTimingDataB3.Sheets.Item(0).AddSelection(-1, 0, fpTimingDataB3.Sheets.Item(0).RowCount, fpTimingDataB3.Sheets.Item(0).ColumnCount)
        Me.fpTimingDataB3.Sheets.Item(0).ClipboardCopy(Spread.ClipboardCopyOptions.None)
        Me.fpTimingDataB3.Sheets.Item(0).ClipboardCopy()
        Me.fpTimingDataB3.Sheets.Item(0).ClearSelection()
    End Sub

    Private Sub ToolStripMenuItem9_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem9.Click
        Me.nicButton3.ToClipboard()
    End Sub

    Private Sub ToolStripMenuItem10_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem10.Click
        Me.fpTimingDataB3.Sheets.Item(0).AddSelection(-1, 0, fpTimingDataB3.Sheets.Item(0).RowCount, fpTimingDataB3.Sheets.Item(0).ColumnCount)
        Me.fpTimingDataB3.Sheets.Item(0).ClipboardCopy(Spread.ClipboardCopyOptions.None)
        Me.fpTimingDataB3.Sheets.Item(0).ClipboardCopy()
        Me.fpTimingDataB3.Sheets.Item(0).ClearSelection()
    End Sub

    Private Sub ToolStripMenuItem11_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem11.Click
        ' In ZoomXY and PanXY the graph uses the mode for drags, but nicButton3_MouseUp puts it
        ' back to None after every mouse release, so each choice lasts for a single drag.
        Me.nicButton3.InteractionModeDefault = GraphDefaultInteractionMode.ZoomXY
    End Sub

    Private Sub ToolStripMenuItem12_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem12.Click
        Me.nicButton3.UndoZoomPan()
    End Sub

    Private Sub ToolStripMenuItem13_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem13.Click
        Me.nicButton3.InteractionModeDefault = GraphDefaultInteractionMode.PanXY
    End Sub

    Private Sub ToolStripMenuItem14_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem14.Click
        Me.nicButton3.UndoZoomPan()
    End Sub

    Private Sub ToolStripMenuItem15_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem15.Click
        Me.nicButton3.ResetZoomPan()
    End Sub

    Private Sub ShowButtonPlotToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ShowButtonPlotToolStripMenuItem.Click
        ' Hides or shows only the trace; the cursor and grid highlights stay as they are.
        Me.ScatterPlot3.Visible = Me.ShowButtonPlotToolStripMenuItem.Checked
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts for the graph that match the context-menu items: = zoom, - undo, p pan, 0
    ''' reset, d no interaction, c toggle cursor, h highlight the cursor's row.
    ''' </summary>
    Private Sub nicButton3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nicButton3.KeyPress
        Select Case e.KeyChar
            Case "="c
                Me.nicButton3.InteractionModeDefault = GraphDefaultInteractionMode.ZoomXY
            Case "-"c
                Me.nicButton3.UndoZoomPan()
            Case "p"c
                Me.nicButton3.InteractionModeDefault = GraphDefaultInteractionMode.PanXY
            Case "0"c
                Me.nicButton3.ResetZoomPan()
            Case "d"c
                Me.nicButton3.InteractionModeDefault = GraphDefaultInteractionMode.None
            Case "c"c
                ' This handler flips the menu item's Checked state itself, so the menu and the
                ' cursor stay in step whether the cursor is toggled by key or by menu.
                If ShowCursorToolStripMenuItem.Checked = True Then
                    Me.curButton3.Visible = False
                    Me.ShowCursorToolStripMenuItem.Checked = False
                Else
                    Dim lngXAxisMaximumValue As Long
                    Dim lngXAxisMinimumValue As Long
                    Dim lngXStartPosition As Long
                    lngXAxisMaximumValue = Me.XAxis3.Range.Maximum
                    lngXAxisMinimumValue = Me.XAxis3.Range.Minimum
                    ' Puts the cursor at the middle of the visible X range. With min 0 and max 999
                    ' the sum is 499.5, a Double, which rounds to 500 when stored in the Long.
                    lngXStartPosition = lngXAxisMinimumValue + ((lngXAxisMaximumValue - lngXAxisMinimumValue) / 2)
                    Me.curButton3.XPosition = lngXStartPosition
                    Me.curButton3.Visible = True
                    Me.ShowCursorToolStripMenuItem.Checked = True
                End If
            Case "h"c
                ' The cursor's X value is used directly as a row index; a fractional X such as
                ' 12.6 rounds to row 13 when stored in the Long.
                lngHighlightDataSample = Me.curButton3.XPosition
                colHighlightedLineColor = Me.ScatterPlot3.LineColor
                ' Painting column 0 in the plot's line colour is what marks a row as highlighted.
                ' fpTimingDataB3_CellDoubleClick later compares against that same colour.
                Me.fpTimingDataB3.Sheets.Item(0).Cells(lngHighlightDataSample, 0).BackColor = colHighlightedLineColor
                Me.fpTimingDataB3.Sheets.Item(0).SetActiveCell(lngHighlightDataSample, 0)
                ' Scrolls the grid so the highlighted row is in view.
                Me.fpTimingDataB3.ShowActiveCell(lngHighlightDataSample, 0)
        End Select
    End Sub

    ''' <summary>
    ''' Toggles the highlight on a column-0 cell. If the cell already has the line colour it turns
    ''' white and the cursor is hidden. Otherwise the cursor moves to X = row index and Y = the cell
    ''' value, and the cell takes the line colour. For row 40 holding 250, the cursor goes to (40,
    ''' 250).
    ''' </summary>
    Private Sub fpTimingDataB3_CellDoubleClick(sender As Object, e As Spread.CellClickEventArgs) Handles fpTimingDataB3.CellDoubleClick
        Dim lngYValue As Integer
        Dim lngDataRowNumber As Long
        Dim intColumnNumber As Integer
        lngDataRowNumber = Me.fpTimingDataB3.Sheets(0).ActiveRowIndex
        intColumnNumber = Me.fpTimingDataB3.Sheets(0).ActiveColumnIndex
        ' Double-clicks on other columns do nothing.
        If intColumnNumber = 0 Then
            If Me.fpTimingDataB3.Sheets.Item(0).Cells(lngDataRowNumber, intColumnNumber).BackColor = Me.ScatterPlot3.LineColor Then
                Me.fpTimingDataB3.Sheets.Item(0).Cells(lngDataRowNumber, intColumnNumber).BackColor = Color.White
                Me.curButton3.Visible = False
                Me.ShowCursorToolStripMenuItem.Checked = False
            Else
                ' The cell value is converted implicitly to an Integer for the cursor's Y
                ' position.
                lngYValue = Me.fpTimingDataB3.Sheets(0).Cells(lngDataRowNumber, intColumnNumber).Value
                Me.curButton3.YPosition = lngYValue
                Me.curButton3.XPosition = lngDataRowNumber
                Me.curButton3.Visible = True
                Me.ShowCursorToolStripMenuItem.Checked = True
                Me.fpTimingDataB3.Sheets.Item(0).Cells(lngDataRowNumber, intColumnNumber).BackColor = Me.ScatterPlot3.LineColor
            End If
        End If
    End Sub

    Private Sub ShowCursorToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ShowCursorToolStripMenuItem.Click
        ' Reads Checked as it stands when the click arrives and centres the cursor the same way as
        ' the c key.
        If Me.ShowCursorToolStripMenuItem.Checked = True Then
            Dim lngXAxisMaximumValue As Long
            Dim lngXAxisMinimumValue As Long
            Dim lngXStartPosition As Long
            lngXAxisMaximumValue = Me.XAxis3.Range.Maximum
            lngXAxisMinimumValue = Me.XAxis3.Range.Minimum
            lngXStartPosition = lngXAxisMinimumValue + ((lngXAxisMaximumValue - lngXAxisMinimumValue) / 2)
            Me.curButton3.XPosition = lngXStartPosition
            Me.curButton3.Visible = True
        Else
            Me.curButton3.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the h key: the row at the cursor's rounded X position gets the line colour and
    ''' is scrolled into view.
    ''' </summary>
    Private Sub HighlightDataToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HighlightDataToolStripMenuItem.Click
        lngHighlightDataSample = Me.curButton3.XPosition
        colHighlightedLineColor = Me.ScatterPlot3.LineColor
        Me.fpTimingDataB3.Sheets.Item(0).Cells(lngHighlightDataSample, 0).BackColor = colHighlightedLineColor
        Me.fpTimingDataB3.Sheets.Item(0).SetActiveCell(lngHighlightDataSample, 0)
        Me.fpTimingDataB3.ShowActiveCell(lngHighlightDataSample, 0)
    End Sub

    ''' <summary>
    ''' Ends any zoom or pan mode after one mouse release, so a later drag does nothing until a mode
    ''' is chosen again.
    ''' </summary>
    Private Sub nicButton3_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles nicButton3.MouseUp
        Me.nicButton3.InteractionModeDefault = GraphDefaultInteractionMode.None
    End Sub

    Private Sub nicButton3_PlotDataChanged(sender As Object, e As XYPlotDataChangedEventArgs) Handles nicButton3.PlotDataChanged

    End Sub

    Private Sub ClearAllHighlightsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ClearAllHighlightsToolStripMenuItem.Click
        ClearAllHighLights()
    End Sub

    ''' <summary>
    ''' Resets the column-0 back colour of every row to white. This removes every highlight,
    ''' whichever colour the cell had. On an empty sheet the maximum row is -1, so the loop does not
    ''' run but the bar is still set full.
    ''' </summary>
    Private Sub ClearAllHighLights()
        Dim lngMaximumDataRow As Long
        Dim lngCurrentDataRow As Long
        frmPSLAnalysisMDI.ShowWaitCursor()
        frmPSLAnalysisMDI.lblStatusUpdate.Text = "Clearing highlights..."
        frmPSLAnalysisMDI.lblStatusUpdate.Invalidate()
        ' Lets the wait cursor and status text repaint before the loop holds the UI thread.
        System.Windows.Forms.Application.DoEvents()

        'work out the highest data row to process
        lngMaximumDataRow = Me.fpTimingDataB3.Sheets(0).RowCount - 1
        'now step through each row
        For lngCurrentDataRow = 0 To lngMaximumDataRow
            ' Passes the current and last row so frmPSLAnalysisMDI can scale the bar.
            frmPSLAnalysisMDI.MainProgressBar(lngCurrentDataRow, lngMaximumDataRow)
            Me.fpTimingDataB3.Sheets.Item(0).Cells(lngCurrentDataRow, 0).BackColor = Color.White
        Next
        'fill the progress bar, then let the timer hide it
        frmPSLAnalysisMDI.prgProgressBar.Value = 100
        frmPSLAnalysisMDI.prgProgressBar.Invalidate()
        System.Windows.Forms.Application.DoEvents()
        ' Setting the value to 100 fills the bar; the main form's timer then hides it after a
        ' pause.
        frmPSLAnalysisMDI.tmrHideProgressBar.Enabled = True 'lingers on the full progress bar
        frmPSLAnalysisMDI.ShowCursor()
    End Sub

    ''' <summary>
    ''' The Delete key in the grid clears every highlight rather than deleting cell contents.
    ''' </summary>
    Private Sub fpTimingDataB3_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles fpTimingDataB3.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                ClearAllHighLights()
        End Select
    End Sub

    ''' <summary>
    ''' Writes sheet 0 to a tab-delimited text file. The first line holds the header texts and each
    ''' following line holds one row's trimmed cell values, with a tab between columns but none
    ''' after the last. For headers A, B and C the first line is A, tab, B, tab, C. The writer and
    ''' file stream are closed before the progress bar is filled.
    ''' </summary>
    Public Sub ExportSpreadsheetToTabFile()
        Dim intDataColumnCounter As Integer
        Dim intMaximumDataColumn As Integer
        Dim lngDataRowCounter As Integer

        Dim strExportFileHeaderString As String
        Dim strExportFileDataString As String
        Dim lngMaximumDataRow As Long
        Dim strTempValue As String

        Dim objSaveFileDialog As SaveFileDialog
        Dim strFilename As String
        Dim Transcript As System.IO.StreamWriter
        Dim FS As System.IO.FileStream

        Try
            objSaveFileDialog = New SaveFileDialog
            objSaveFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            objSaveFileDialog.Filter = "Tab Delimited Files (*.txt)|*.txt|All Files (*.*)|*.*"
            ' Nothing is written unless the dialog returns OK and gives a non-empty file name.
            If (objSaveFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
                strFilename = objSaveFileDialog.FileName
                If Len(strFilename) > 0 Then
                    frmPSLAnalysisMDI.ShowWaitCursor()

                    frmPSLAnalysisMDI.lblStatusUpdate.Text = "Exporting..."
                    frmPSLAnalysisMDI.lblStatusUpdate.Invalidate()
                    System.Windows.Forms.Application.DoEvents()

                    ' FileMode.Create replaces any existing file with the same name.
                    FS = New System.IO.FileStream(strFilename, IO.FileMode.Create, IO.FileAccess.Write)
                    Transcript = New System.IO.StreamWriter(FS)

                    'now step through each data row and write a line into the export file
                    'first work out the highest data row to process. The data grid is zero based, therefore must subtract 1 to get correct highest data row
                    lngMaximumDataRow = Me.fpTimingDataB3.Sheets(0).RowCount - 1
                    intMaximumDataColumn = Me.fpTimingDataB3.Sheets(0).ColumnCount - 1

                    'first load up the header values from the column header rows
                    strExportFileHeaderString = ""
                    For intDataColumnCounter = 0 To intMaximumDataColumn
                        strTempValue = Me.fpTimingDataB3.Sheets(0).ColumnHeader.Cells(0, intDataColumnCounter).Text
                        strExportFileHeaderString = strExportFileHeaderString & strTempValue
                        If intDataColumnCounter < intMaximumDataColumn Then strExportFileHeaderString = strExportFileHeaderString & Chr(9)
                    Next intDataColumnCounter
                    ' Line breaks inside a header are turned into spaces, so the header stays on
                    ' one line of the file.
                    strExportFileHeaderString = Replace(strExportFileHeaderString, vbNewLine, " ")
                    Transcript.WriteLine(strExportFileHeaderString)

                    For lngDataRowCounter = 0 To lngMaximumDataRow
                        'show progress bar
                        frmPSLAnalysisMDI.MainProgressBar(lngDataRowCounter, lngMaximumDataRow)
                        'get the complete line up front
                        strExportFileDataString = ""
                        For intDataColumnCounter = 0 To intMaximumDataColumn
                            ' Each cell's Value is converted to String. Trim of an empty cell
                            ' gives an empty string, so the tabs still keep the columns aligned.
                            strTempValue = Me.fpTimingDataB3.Sheets(0).Cells(lngDataRowCounter, intDataColumnCounter).Value
                            strExportFileDataString = strExportFileDataString & Trim(strTempValue)
                            If intDataColumnCounter < intMaximumDataColumn Then strExportFileDataString = strExportFileDataString & Chr(9)
                        Next intDataColumnCounter
                        Transcript.WriteLine(strExportFileDataString)
                    Next lngDataRowCounter
                    ' Closing the writer flushes its buffered lines to the file.
                    Transcript.Close()
                    FS.Close()
                    'fill the progress bar, then let the timer hide it
                    frmPSLAnalysisMDI.prgProgressBar.Value = 100
                    frmPSLAnalysisMDI.prgProgressBar.Invalidate()
                    System.Windows.Forms.Application.DoEvents()
                    frmPSLAnalysisMDI.tmrHideProgressBar.Enabled = True 'lingers on the full progress bar
                    frmPSLAnalysisMDI.ShowCursor()
                End If
            End If
        Catch ex As Exception
            ' Closing the writer closes the file stream too.
            If Transcript IsNot Nothing Then Transcript.Close()
            ' Shows the exception message and stack trace. The dialog result is not used, so OK
            ' and Cancel have the same effect.
            MessageBox.Show("Cannot export. File may be be locked, corrupt or not the correct version for this software. Please try another file." & vbNewLine & vbNewLine & "Error message:" & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & ex.StackTrace & "", "Pressure Sensitive Log Analysis", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            frmPSLAnalysisMDI.ShowCursor()
            frmPSLAnalysisMDI.lblStatusUpdate.Text = "Ready"
            frmPSLAnalysisMDI.lblStatusUpdate.Invalidate()
            'empty the progress bar because it errored
            frmPSLAnalysisMDI.prgProgressBar.Value = 0
            ' A value of 0 shows an empty bar after a failed export, before the timer hides it.
            frmPSLAnalysisMDI.prgProgressBar.Invalidate()
            frmPSLAnalysisMDI.tmrHideProgressBar.Enabled = True
        End Try
    End Sub
End Class
