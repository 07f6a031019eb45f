' An MDI child window that pairs a graph (nicButton2) above a five-column timing spreadsheet
' (fpTimingDataB2) and links the two through a cursor. The cursor's X position is used directly as
' a spreadsheet row index, and a row's column-0 value becomes the cursor's Y. Highlighting paints
' a column-0 cell in the plot's line color, and a double-click tests for that same color to decide
' whether to unhighlight. Menu items and single keys on the graph choose a zoom or pan mode, while
' long jobs report through frmPSLAnalysisMDI's status label, progress bar and cursor methods.
' Option Strict Off lets Double axis values and cell Values be assigned to Long, Integer and
' String without casts, rounding as they go.
Option Strict Off
Option Explicit On
Public Class frmButton2MDI

    Private Sub frmButton2MDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The two timestamp columns get 180 each, the force column 75, and the two TTL columns
        ' only 50.
        fpTimingDataB2.Sheets(0).Columns(0).Width = 75
        fpTimingDataB2.Sheets(0).Columns(1).Width = 180
        fpTimingDataB2.Sheets(0).Columns(2).Width = 180
        fpTimingDataB2.Sheets(0).Columns(3).Width = 50
        fpTimingDataB2.Sheets(0).Columns(4).Width = 50

        ' Only header row 0 is labelled, with text aligned to the bottom of the header cell. The
        ' tab export later writes these same texts as its first line.
        fpTimingDataB2.Sheets(0).ColumnHeader.Cells(0, 0).Text = "B2 Force"
        fpTimingDataB2.Sheets(0).ColumnHeader.Cells(0, 0).ForeColor = System.Drawing.Color.Green
        fpTimingDataB2.Sheets(0).ColumnHeader.Cells(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        fpTimingDataB2.Sheets(0).ColumnHeader.Cells(0, 1).Text = "PC RTC"
        fpTimingDataB2.Sheets(0).ColumnHeader.Cells(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        fpTimingDataB2.Sheets(0).ColumnHeader.Cells(0, 2).Text = "Elapsed Windows HPC (mS)"
        fpTimingDataB2.Sheets(0).ColumnHeader.Cells(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        fpTimingDataB2.Sheets(0).ColumnHeader.Cells(0, 3).Text = "TTL in 1"
        fpTimingDataB2.Sheets(0).ColumnHeader.Cells(0, 3).ForeColor = System.Drawing.Color.Red
        fpTimingDataB2.Sheets(0).ColumnHeader.Cells(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
        fpTimingDataB2.Sheets(0).ColumnHeader.Cells(0, 4).Text = "TTL in 2"
        fpTimingDataB2.Sheets(0).ColumnHeader.Cells(0, 4).ForeColor = System.Drawing.Color.Red
        fpTimingDataB2.Sheets(0).ColumnHeader.Cells(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom

    End Sub

    Private Sub frmButton2MDI_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The graph takes two thirds of the form's height less 10, and the grid takes one third
        ' less 30. For a 600-high form that gives a graph of 390 and a grid of 170. For 601,
        ' 601/3*2-10 = 390.67 is rounded to 391 on assignment.
        nicButton2.Width = Me.Width - 16
        nicButton2.Height = Me.Height / 3 * 2 - 10
        ' The grid's top is taken from the graph's new height, so the graph has to be resized
        ' first.
        fpTimingDataB2.Top = nicButton2.Top + nicButton2.Height
        fpTimingDataB2.Height = Me.Height / 3 - 30
        fpTimingDataB2.Width = nicButton2.Width
    End Sub


    ''' <summary>
    ''' This item and the logic-analyser copy item both call the graph's ToClipboard.
    ''' </summary>
    Private Sub ToolStripMenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem33.Click
        nicButton2.ToClipboard()
    End Sub

    Private Sub ToolStripMenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem34.Click
        ' Selects the sheet's cell area, copies it, then clears the selection so the grid isn't
        ' left showing a whole-sheet selection.
        fpTimingDataB2.Sheets(0).AddSelection(-1, 0, fpTimingDataB2.Sheets(0).RowCount, fpTimingDataB2.Sheets(0).ColumnCount)
        fpTimingDataB2.Sheets(0).ClipboardCopy(FarPoint.Win.Spread.ClipboardCopyOptions.None)
        fpTimingDataB2.Sheets(0).ClipboardCopy()
        fpTimingDataB2.Sheets(0).ClearSelection()
    End Sub

    Private Sub CopyLogicAnalyserToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyLogicAnalyserToClipboardToolStripMenuItem.Click
        nicButton2.ToClipboard()
    End Sub

    Private Sub ExportLogicAnalyserPlotToImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportLogicAnalyserPlotToImageToolStripMenuItem.Click
        fpTimingDataB2.Sheets(0).AddSelection(-1, 0, fpTimingDataB2.Sheets(0).RowCount, fpTimingDataB2.Sheets(0).ColumnCount)
        fpTimingDataB2.Sheets(0).ClipboardCopy(FarPoint.Win.Spread.ClipboardCopyOptions.None)
        fpTimingDataB2.Sheets(0).ClipboardCopy()
        fpTimingDataB2.Sheets(0).ClearSelection()
    End Sub

    Private Sub ZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomIn.Click
        ' ZoomAroundPoint is the mode the Zoom In item and the "=" key set. The MouseUp handler puts
        ' ZoomX back, so this applies to one drag only.
        nicButton2.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.ZoomAroundPoint
    End Sub

    ''' <summary>
    ''' Zoom Out and Un-Pan both call UndoZoomPan, while Zoom All calls ResetZoomPan instead.
    ''' </summary>
    Private Sub ZoomOutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomOutToolStripMenuItem.Click
        nicButton2.UndoZoomPan()
    End Sub

    Private Sub PanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanToolStripMenuItem.Click
        nicButton2.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.PanXY
    End Sub

    Private Sub UnPanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnPanToolStripMenuItem.Click
        nicButton2.UndoZoomPan()
    End Sub

    Private Sub ZoomAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomAllToolStripMenuItem.Click
        nicButton2.ResetZoomPan()
    End Sub

    ''' <summary>
    ''' Keys repeat the menu commands: "=" zoom around point, "-" undo, "p" pan, "0" reset, "d"
    ''' X-zoom, "c" cursor toggle, "h" highlight. Matching is on the exact character, so "P" or "C"
    ''' does nothing.
    ''' </summary>
    Private Sub nicButton2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nicButton2.KeyPress
        Dim key As Char
        Dim lngOldCenter As Long
        Dim lngOldXMax As Long
        Dim lngOldXMin As Long


        key = e.KeyChar
        Select Case key
            Case "="c
                nicButton2.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.ZoomAroundPoint
            Case "-"c
                nicButton2.UndoZoomPan()
            Case "p"c
                nicButton2.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.PanXY
            Case "0"c
                nicButton2.ResetZoomPan()
            Case "d"c
                ' ZoomX is the same mode the mouse-up handler restores.
                nicButton2.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.ZoomX
            Case "c"c
                ' Toggles the cursor and keeps the menu tick in step with it, since the menu
                ' handler decides from Checked alone.
                If ShowCursorToolStripMenuItem.Checked = True Then
                    curButton2.Visible = False
                    ShowCursorToolStripMenuItem.Checked = False
                Else
                    ' The axis limits are stored as Long, so they are rounded before the centre is
                    ' found. With min 0 and max 101, 101/2 = 50.5 and assigning to Long rounds
                    ' half to even, giving 50.
                    lngOldXMax = XAxis2.Range.Maximum
                    lngOldXMin = XAxis2.Range.Minimum
                    lngOldCenter = lngOldXMin + (lngOldXMax - lngOldXMin) / 2
                    curButton2.XPosition = lngOldCenter
                    curButton2.Visible = True
                    ShowCursorToolStripMenuItem.Checked = True
                End If
            ' Does the same as the Highlight Data menu item.
            Case "h"c
                lngHighlightDataSample = curButton2.XPosition
                colHighlightedLineColor = ScatterPlot2.LineColor
                ' The cursor's X is used as the row number, so rows must line up one-to-one with
                ' plotted samples and that row must exist. The line color is reused so a later
                ' double-click can recognise the cell as highlighted.
                fpTimingDataB2.Sheets(0).Cells(lngHighlightDataSample, 0).BackColor = colHighlightedLineColor
                fpTimingDataB2.Sheets(0).SetActiveCell(lngHighlightDataSample, 0)
                fpTimingDataB2.ShowActiveCell(lngHighlightDataSample, 0)
        End Select

    End Sub

    Private Sub ShowCursorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowCursorToolStripMenuItem.Click
        Dim lngOldCenter As Long
        Dim lngOldXMax As Long
        Dim lngOldXMin As Long

        ' Checked is read as it stands when the handler runs. The cursor is re-centred on the
        ' visible X range each time it is shown, not left where it was.
        If ShowCursorToolStripMenuItem.Checked = True Then
            lngOldXMax = XAxis2.Range.Maximum
            lngOldXMin = XAxis2.Range.Minimum
            lngOldCenter = lngOldXMin + (lngOldXMax - lngOldXMin) / 2
            curButton2.XPosition = lngOldCenter

            curButton2.Visible = True
        Else
            curButton2.Visible = False
        End If
    End Sub

    Private Sub ShowButtonPlotToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButtonPlotToolStripMenuItem.Click
        ' Plot visibility simply follows the menu tick, whichever way it now stands.
        ScatterPlot2.Visible = ShowButtonPlotToolStripMenuItem.Checked
    End Sub

    Private Sub HighlightDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighlightDataToolStripMenuItem.Click
        ' Same steps as the "h" key. lngHighlightDataSample and colHighlightedLineColor are not
        ' locals, so the last highlighted row and color outlive this call.
        lngHighlightDataSample = curButton2.XPosition
        colHighlightedLineColor = ScatterPlot2.LineColor
        fpTimingDataB2.Sheets(0).Cells(lngHighlightDataSample, 0).BackColor = colHighlightedLineColor
        fpTimingDataB2.Sheets(0).SetActiveCell(lngHighlightDataSample, 0)
        fpTimingDataB2.ShowActiveCell(lngHighlightDataSample, 0)
    End Sub

    Private Sub fpTimingDataB2_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fpTimingDataB2.CellDoubleClick
        Dim lngYPos As Integer
        Dim lngXPos As Long
        Dim lngColumn As Integer

        ' The active cell is used rather than the event arguments; a double-click has already made
        ' the clicked cell active.
        lngXPos = fpTimingDataB2.Sheets(0).ActiveRowIndex
        lngColumn = fpTimingDataB2.Sheets(0).ActiveColumnIndex
        ' Only force cells in column 0 toggle the cursor; double-clicks on other columns do
        ' nothing.
        If lngColumn = 0 Then
            ' A cell already painted in the plot's line color counts as highlighted, so the
            ' double-click clears it to white and hides the cursor. If the plot color changes,
            ' older highlights are no longer recognised.
            If fpTimingDataB2.Sheets(0).Cells(lngXPos, lngColumn).BackColor = ScatterPlot2.LineColor Then
                fpTimingDataB2.Sheets(0).Cells(lngXPos, lngColumn).BackColor = System.Drawing.Color.White
                curButton2.Visible = False
                ShowCursorToolStripMenuItem.Checked = False
            Else
                ' Value is converted to Integer on assignment, so a force of 12.5 becomes 12
                ' (round half to even). The row index becomes the cursor's X, the reverse of the
                ' "h" mapping.
                lngYPos = fpTimingDataB2.Sheets(0).Cells(lngXPos, lngColumn).Value
                curButton2.YPosition = lngYPos
                curButton2.XPosition = lngXPos
                curButton2.Visible = True
                ShowCursorToolStripMenuItem.Checked = True
                fpTimingDataB2.Sheets(0).Cells(lngXPos, lngColumn).BackColor = ScatterPlot2.LineColor
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every mouse release returns the graph to ZoomX, so a chosen zoom or pan mode covers a
    ''' single gesture.
    ''' </summary>
    Private Sub nicButton2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nicButton2.MouseUp
        nicButton2.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.ZoomX
    End Sub

    Private Sub nicButton2_PlotDataChanged(ByVal sender As Object, ByVal e As NationalInstruments.UI.XYPlotDataChangedEventArgs) Handles nicButton2.PlotDataChanged

    End Sub

    Private Sub ClearAllHighlightsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAllHighlightsToolStripMenuItem.Click
        ClearAllHighLights()
    End Sub

    ''' <summary>
    ''' Resets every column-0 cell to white, highlighted or not, giving progress per row. White is
    ''' the same color the double-click uses to unhighlight.
    ''' </summary>
    Private Sub ClearAllHighLights()
        Dim lngCNT As Long
        Dim lngHighlightSamplesTotal As Long

        frmPSLAnalysisMDI.ShowWaitCursor()
        frmPSLAnalysisMDI.lblStatusUpdate.Text = "Clearing highlights..."
        frmPSLAnalysisMDI.lblStatusUpdate.Invalidate()
        ' DoEvents lets the status label and wait cursor paint before the loop holds the UI
        ' thread.
        Application.DoEvents()

        ' For an empty sheet, RowCount 0 gives -1 and the loop is skipped, but the bar still jumps
        ' to 100 and the hide timer still starts.
        lngHighlightSamplesTotal = fpTimingDataB2.Sheets(0).RowCount - 1
        For lngCNT = 0 To lngHighlightSamplesTotal
            ' Passes the current row and the last index, e.g. row 49 of 0..99 is (49, 99).
            frmPSLAnalysisMDI.MainProgressBar(lngCNT, lngHighlightSamplesTotal)
            fpTimingDataB2.Sheets(0).Cells(lngCNT, 0).BackColor = Color.White
        Next lngCNT

        ' The bar is forced to 100 and repainted, and tmrHideProgressBar removes it later rather
        ' than straight away.
        frmPSLAnalysisMDI.prgProgressBar.Value = 100
        frmPSLAnalysisMDI.prgProgressBar.Invalidate()
        Application.DoEvents()
        frmPSLAnalysisMDI.tmrHideProgressBar.Enabled = True
        frmPSLAnalysisMDI.ShowCursor()
    End Sub

    Private Sub fpTimingDataB2_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fpTimingDataB2.CellClick

    End Sub

    Private Sub fpTimingDataB2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fpTimingDataB2.KeyDown
        Select Case e.KeyCode
            ' Delete clears all highlights at once, not just the selected cell.
            Case Keys.Delete
                ClearAllHighLights()
        End Select


    End Sub

    ''' <summary>
    ''' Writes the grid as tab-separated text: one header line, then one line per row. A cancelled
    ''' dialog writes nothing and changes no status.
    ''' </summary>
    Public Sub ExportSpreadsheetToTabFile()
        Dim lngCNTRow As Integer
        Dim lngCNTColumn As Integer
        Dim lngRowTotal As Long
        Dim lngColumnTotal As Integer
        Dim fdgSaveFileDialog As SaveFileDialog
        Dim strFileName As String
        Dim strOutputLine As String
        Dim strCellContents As String
        Dim txtTextFileStream As System.IO.StreamWriter
        Dim fleFileToExport As System.IO.FileStream


        Try
            ' export data to Tab Delimited File (excel readable)
            ' Create a reference to a SaveFileDialog
            fdgSaveFileDialog = New SaveFileDialog()
            ' Initially show files in the My Documents directory
            fdgSaveFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            ' Assign a filter so that only text files are shown
            fdgSaveFileDialog.Filter = "Tab Delimited Files (*.txt)|*.txt|All Files (*.*)|*.*"
            If fdgSaveFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                strFileName = fdgSaveFileDialog.FileName
                ' An empty file name after OK skips the export silently.
                If Len(strFileName) > 0 Then
                    frmPSLAnalysisMDI.ShowWaitCursor()
                    frmPSLAnalysisMDI.lblStatusUpdate.Text = "Exporting..."
                    frmPSLAnalysisMDI.lblStatusUpdate.Invalidate()
                    Application.DoEvents()
                    ' create the file stream
                    fleFileToExport = New IO.FileStream(strFileName, IO.FileMode.Create, IO.FileAccess.Write)
                    ' create the file stream writer
                    txtTextFileStream = New System.IO.StreamWriter(fleFileToExport)
                    ' Both totals are last indices, not counts, so the loops run 0 to total
                    ' inclusive.
                    lngRowTotal = fpTimingDataB2.Sheets.Item(0).RowCount - 1
                    lngColumnTotal = fpTimingDataB2.Sheets.Item(0).ColumnCount - 1
                    ' export headers
                    strOutputLine = ""
                    ' Header texts are written untrimmed, unlike cell values below.
                    For lngCNTColumn = 0 To lngColumnTotal
                        strCellContents = fpTimingDataB2.Sheets.Item(0).ColumnHeader.Cells(0, lngCNTColumn).Text
                        strOutputLine += strCellContents
                        ' Tabs go only between columns, so five columns give four tabs and no
                        ' trailing tab.
                        If lngCNTColumn < lngColumnTotal Then
                            strOutputLine += vbTab
                        End If
                    Next lngCNTColumn
                    ' A header containing a line break would split the header line, so CRLF pairs
                    ' become spaces.
                    strOutputLine = Replace(strOutputLine, vbCrLf, " ")
                    txtTextFileStream.WriteLine(strOutputLine)
                    For lngCNTRow = 0 To lngRowTotal
                        frmPSLAnalysisMDI.MainProgressBar(lngCNTRow, lngRowTotal)
                        strOutputLine = ""
                        For lngCNTColumn = 0 To lngColumnTotal
                            ' Cell Value is converted to String on assignment. Trim returns "" for
                            ' Nothing, so an empty cell still keeps its column position between
                            ' tabs.
                            strCellContents = fpTimingDataB2.Sheets.Item(0).Cells(lngCNTRow, lngCNTColumn).Value
                            strOutputLine += Trim(strCellContents)
                            If lngCNTColumn < lngColumnTotal Then
                                strOutputLine += vbTab
                            End If
                        Next lngCNTColumn
                        txtTextFileStream.WriteLine(strOutputLine)
                    Next lngCNTRow
                    ' The writer is closed first so its buffered text reaches the file before the
                    ' stream closes.
                    txtTextFileStream.Close()
                    fleFileToExport.Close()
                    ' Same finish as ClearAllHighLights: full bar, repaint, then the hide timer.
                    frmPSLAnalysisMDI.prgProgressBar.Value = 100
                    frmPSLAnalysisMDI.prgProgressBar.Invalidate()
                    Application.DoEvents()
                    frmPSLAnalysisMDI.tmrHideProgressBar.Enabled = True
                    frmPSLAnalysisMDI.ShowCursor()
                End If
            End If
        Catch ex As Exception
            ' Closing the writer closes the file stream too.
            If txtTextFileStream IsNot Nothing Then txtTextFileStream.Close()
            ' The message shows both the exception text and stack trace; the button the user
            ' clicks is not checked.
            MessageBox.Show("Cannot export. File may be be locked, corrupt or not the correct version for this software. Please try another file." & vbCrLf & vbCrLf & _
                            "Error message:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & _
                            ex.StackTrace & _
                            "", _
                                 "Pressure Sensitive Log Analysis", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            ' Puts the main form back into its idle state: normal cursor, "Ready", an empty bar
            ' and the hide timer running.
            frmPSLAnalysisMDI.ShowCursor()
            frmPSLAnalysisMDI.lblStatusUpdate.Text = "Ready"
            frmPSLAnalysisMDI.lblStatusUpdate.Invalidate()
            frmPSLAnalysisMDI.prgProgressBar.Value = 0
            frmPSLAnalysisMDI.prgProgressBar.Invalidate()
            frmPSLAnalysisMDI.tmrHideProgressBar.Enabled = True
        End Try
    End Sub

End Class
