''' <summary>
''' Pairs a graph of the B5 force plot with a five-column grid holding one row per sample, and keeps
''' the two in step by treating the graph cursor's X position and a grid row index as the same
''' number. A highlight is a column-0 cell whose back colour equals ScatterPlot5's line colour; the
''' 'h' key and the Highlight menu add one at the cursor, a double-click toggles one, and Delete or
''' the Clear menu whites out the whole column. Menu items and key presses set the graph's default
''' interaction mode, which every mouse-up on the graph resets to None, so a chosen zoom or pan
''' lasts for one drag. Clearing highlights and exporting to tab-delimited text both report progress
''' through frmPSLAnalysisMDI's wait cursor, status label and progress bar, and finish by enabling
''' its hide-progress timer.
''' </summary>
Public Class frmButton5MDI

    ''' <summary>
    ''' Sets up the column layout the other handlers rely on: column 0 holds the force value that a
    ''' double-click reads back and that highlighting colours, and the header texts set here become
    ''' the first line of an exported file.
    ''' </summary>
    Private Sub frmButton5MDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With fpTimingDataB5.Sheets(0)

            .Columns(0).Width = 75
            .Columns(1).Width = 180
            .Columns(2).Width = 180
            .Columns(3).Width = 50
            .Columns(4).Width = 50

            .ColumnHeader.Cells(0, 0).Text = "B5 Force"
            .ColumnHeader.Cells(0, 0).ForeColor = System.Drawing.Color.Green
            .ColumnHeader.Cells(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
            .ColumnHeader.Cells(0, 1).Text = "PC RTC"
            .ColumnHeader.Cells(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
            .ColumnHeader.Cells(0, 2).Text = "Elapsed Windows HPC (mS)"
            .ColumnHeader.Cells(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
            .ColumnHeader.Cells(0, 3).Text = "TTL in 1"
            .ColumnHeader.Cells(0, 3).ForeColor = System.Drawing.Color.Red
            .ColumnHeader.Cells(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
            .ColumnHeader.Cells(0, 4).Text = "TTL in 2"
            .ColumnHeader.Cells(0, 4).ForeColor = System.Drawing.Color.Red
            .ColumnHeader.Cells(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom

        End With

    End Sub

    Private Sub frmButton5MDI_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The graph takes the top two-thirds of the form and the grid the remaining third, placed
        ' directly below it. For a form 600 high, the graph gets 600 / 3 * 2 - 10 = 390 and the
        ' grid gets 600 / 3 - 30 = 170. The division is floating point, so fractional results are
        ' rounded when they are assigned to the integer size properties.
        nicButton5.Width = Me.Width - 16
        nicButton5.Height = Me.Height / 3 * 2 - 10
        fpTimingDataB5.Top = nicButton5.Top + nicButton5.Height
        fpTimingDataB5.Height = Me.Height / 3 - 30
        fpTimingDataB5.Width = nicButton5.Width

    End Sub

    ''' <summary>
    ''' Copies the graph to the clipboard; ToolStripMenuItem25 does the same from another menu
    ''' entry.
    ''' </summary>
    Private Sub ToolStripMenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem33.Click

        nicButton5.ToClipboard()

    End Sub

    Private Sub ToolStripMenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem34.Click

        ' Selects RowCount rows across every column, passing -1 as the starting row, so that the
        ' copies below take the whole sheet; the selection is cleared afterwards so the grid is
        ' not left fully selected.
        fpTimingDataB5.Sheets(0).AddSelection(-1, 0, fpTimingDataB5.Sheets(0).RowCount, fpTimingDataB5.Sheets(0).ColumnCount)
        fpTimingDataB5.Sheets(0).ClipboardCopy(FarPoint.Win.Spread.ClipboardCopyOptions.All)
        fpTimingDataB5.Sheets(0).ClipboardCopy()
        fpTimingDataB5.Sheets(0).ClearSelection()

    End Sub

    Private Sub ToolStripMenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem25.Click

        nicButton5.ToClipboard()

    End Sub

    Private Sub ToolStripMenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem26.Click

        fpTimingDataB5.Sheets(0).AddSelection(-1, 0, fpTimingDataB5.Sheets(0).RowCount, fpTimingDataB5.Sheets(0).ColumnCount)
        fpTimingDataB5.Sheets(0).ClipboardCopy(FarPoint.Win.Spread.ClipboardCopyOptions.All)
        fpTimingDataB5.Sheets(0).ClipboardCopy()
        fpTimingDataB5.Sheets(0).ClearSelection()

    End Sub

    Private Sub ToolStripMenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem27.Click
        ' Zoom is limited to the X axis. nicButton5_MouseUp sets the mode back to None, so this
        ' applies to the next drag only.
        nicButton5.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.ZoomX

    End Sub

    Private Sub ToolStripMenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem28.Click
        ' Steps back one zoom or pan, whereas ResetZoomPan (ToolStripMenuItem31) returns straight
        ' to the original view.
        nicButton5.UndoZoomPan()
    End Sub

    Private Sub ToolStripMenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem29.Click
        nicButton5.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.PanXY
    End Sub

    Private Sub ToolStripMenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem30.Click
        nicButton5.UndoZoomPan()
    End Sub

    Private Sub ToolStripMenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem31.Click
        nicButton5.ResetZoomPan()
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts for the graph. Note that '=' zooms on both axes, while the zoom menu item
    ''' zooms on X only.
    ''' </summary>
    Private Sub nicButton5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nicButton5.KeyPress

        Dim lngXrPointMax As Long
        Dim lngXrPointMin As Long
        Dim lngSample As Long

        Select Case e.KeyChar
            Case "="c
                nicButton5.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.ZoomXY
            Case "-"c
                nicButton5.UndoZoomPan()
            Case "p"c
                nicButton5.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.PanXY
            Case "0"c
                nicButton5.ResetZoomPan()
            Case "d"c
                nicButton5.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.None
            Case "c"c
                ' Toggles the cursor and keeps the menu check mark in step with it, so that the
                ' menu handler and this key agree on the state.
                If ShowCursorToolStripMenuItem.Checked = True Then
                    curButton5.Visible = False
                    ShowCursorToolStripMenuItem.Checked = False
                Else
                    lngXrPointMax = XAxis5.Range.Maximum()
                    lngXrPointMin = XAxis5.Range.Minimum()
                    ' The axis limits are rounded to whole numbers when stored in Long, and the
                    ' midpoint is rounded again. For example, a min of 100 and a max of 301 give
                    ' 100 + 100.5 = 200.5, which is stored as 200 because VB rounds halves to
                    ' even.
                    lngSample = lngXrPointMin + (lngXrPointMax - lngXrPointMin) / 2
                    curButton5.XPosition = lngSample
                    curButton5.Visible = True
                    ShowCursorToolStripMenuItem.Checked = True
                End If
            Case "h"c
                ' The cursor's X position is used directly as a grid row index, so the cursor must
                ' sit within 0 to RowCount - 1. The shared fields remember the last highlighted
                ' sample and colour.
                lngHighlightDataSample = curButton5.XPosition
                colHighlightedLineColor = ScatterPlot5.LineColor
                fpTimingDataB5.Sheets(0).Cells(lngHighlightDataSample, 0).BackColor = colHighlightedLineColor

                ' Makes the highlighted row the active cell and scrolls the grid to it, so the
                ' user sees which sample the cursor points at.
                fpTimingDataB5.Sheets(0).SetActiveCell(lngHighlightDataSample, 0)
                fpTimingDataB5.ShowActiveCell(lngHighlightDataSample, 0)
        End Select

    End Sub

    Private Sub ShowCursorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowCursorToolStripMenuItem.Click

        Dim lngXrPointMax As Long
        Dim lngXrPointMin As Long
        Dim lngSample As Long

        ' Reads the check state as it stands when the handler runs. Showing the cursor always
        ' recentres it on the visible X range, using the same midpoint arithmetic as the 'c' key.
        If ShowCursorToolStripMenuItem.Checked = True Then
            lngXrPointMax = XAxis5.Range.Maximum()
            lngXrPointMin = XAxis5.Range.Minimum()
            lngSample = lngXrPointMin + (lngXrPointMax - lngXrPointMin) / 2
            curButton5.XPosition = lngSample
            curButton5.Visible = True
        Else
            curButton5.Visible = False
        End If

    End Sub

    Private Sub ShowButtonPlotToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowButtonPlotToolStripMenuItem.Click

        ' The plot's visibility follows the menu check state, so the two cannot drift apart.
        ScatterPlot5.Visible = ShowButtonPlotToolStripMenuItem.Checked

    End Sub

    Private Sub HighlightDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighlightDataToolStripMenuItem.Click


        ' Does the same as the 'h' key in nicButton5_KeyPress; any change to one should be made to
        ' the other.
        lngHighlightDataSample = curButton5.XPosition
        colHighlightedLineColor = ScatterPlot5.LineColor
        fpTimingDataB5.Sheets(0).Cells(lngHighlightDataSample, 0).BackColor = colHighlightedLineColor
        fpTimingDataB5.Sheets(0).SetActiveCell(lngHighlightDataSample, 0)
        fpTimingDataB5.ShowActiveCell(lngHighlightDataSample, 0)


    End Sub

    ''' <summary>
    ''' Toggles a highlight on a column-0 cell. A cell already painted in the plot's line colour is
    ''' returned to white and the cursor is hidden. Otherwise, the cursor moves to (row, cell value)
    ''' and the cell is painted. The active cell is used rather than the event arguments.
    ''' </summary>
    Private Sub fpTimingDataB5_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fpTimingDataB5.CellDoubleClick

        Dim lngRowNumber As Long
        Dim intCursorYPosition As Integer
        Dim intColumnNumber As Integer

        lngRowNumber = fpTimingDataB5.Sheets(0).ActiveRowIndex
        intColumnNumber = fpTimingDataB5.Sheets(0).ActiveColumnIndex

        If intColumnNumber = 0 Then

            ' A highlight is recognised only by colour equality with the current line colour. If
            ' the line colour has changed since the cell was painted, the cell is treated as not
            ' highlighted.
            If (fpTimingDataB5.Sheets(0).Cells(lngRowNumber, intColumnNumber).BackColor = ScatterPlot5.LineColor) Then
                fpTimingDataB5.Sheets(0).Cells(lngRowNumber, intColumnNumber).BackColor = System.Drawing.Color.White
                curButton5.Visible = False
                ShowCursorToolStripMenuItem.Checked = False
            Else
                ' The value is converted to Integer, so a force of 12.5 places the cursor at Y 12,
                ' and an empty cell gives 0.
                intCursorYPosition = fpTimingDataB5.Sheets(0).Cells(lngRowNumber, intColumnNumber).Value
                curButton5.YPosition = intCursorYPosition
                curButton5.XPosition = lngRowNumber
                curButton5.Visible = True
                ShowCursorToolStripMenuItem.Checked = True
                fpTimingDataB5.Sheets(0).Cells(lngRowNumber, intColumnNumber).BackColor = ScatterPlot5.LineColor

            End If

        End If


    End Sub

    Private Sub nicButton5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nicButton5.MouseUp

        ' Returns the graph to no interaction after every mouse release, ending any zoom or pan
        ' mode chosen from a menu or key.
        nicButton5.InteractionModeDefault = NationalInstruments.UI.GraphDefaultInteractionMode.None

    End Sub

    Private Sub ClearAllHighlightsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAllHighlightsToolStripMenuItem.Click

        ClearAllHighLights()

    End Sub

    Private Sub ClearAllHighLights()

        Dim lngHighlight As Long

        ' The status label is repainted and DoEvents is run before the loop, so the message
        ' appears before the UI thread is busy with the work.
        frmPSLAnalysisMDI.ShowWaitCursor()
        frmPSLAnalysisMDI.lblStatusUpdate.Text = "Clearing highlights..."
        frmPSLAnalysisMDI.lblStatusUpdate.Invalidate()
        Application.DoEvents()

        With fpTimingDataB5.Sheets(0)

            ' The upper bound is the last row index; with zero rows it is -1 and the loop body
            ' never runs.
            Dim lngHighlightMax As Long = .RowCount - 1

            For lngHighlight = 0 To lngHighlightMax

                frmPSLAnalysisMDI.MainProgressBar(lngHighlight, lngHighlightMax)
                ' Only column 0 is reset, since that is the only column any highlight path
                ' colours.
                .Cells(lngHighlight, 0).BackColor = System.Drawing.Color.White

            Next lngHighlight

        End With

        ' Forces the bar to full on completion; the main form's timer then hides it.
        frmPSLAnalysisMDI.prgProgressBar.Value = 100
        frmPSLAnalysisMDI.prgProgressBar.Invalidate()
        Application.DoEvents()
        frmPSLAnalysisMDI.tmrHideProgressBar.Enabled = True
        frmPSLAnalysisMDI.ShowCursor()


    End Sub

    Private Sub fpTimingDataB5_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fpTimingDataB5.CellClick

    End Sub

    Private Sub fpTimingDataB5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fpTimingDataB5.KeyDown

        Select Case e.KeyCode
            ' Delete clears every highlight, not just the one in the active cell.
            Case Keys.Delete
                ClearAllHighLights()
            Case Keys.Back
        End Select

    End Sub


    ''' <summary>
    ''' Asks for a file name, then writes one tab-separated header line followed by one line per
    ''' grid row, updating the main form's progress bar as it goes. Any exception closes the writer,
    ''' shows the error with its stack trace, and returns the status label and progress bar to their
    ''' idle state.
    ''' </summary>
    Public Sub ExportSpreadsheetToTabFile()

        ' Save file dialog box
        ' Writes tab delimited data

        ' Declare variables
        Dim lngRow As Integer

        Dim intColumn As Integer

        Dim intColumnCount As Integer
        Dim lngRowCount As Long
        Dim file As System.IO.StreamWriter = Nothing

        Try

            Dim saveFileDialog1 As New SaveFileDialog()
            saveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            saveFileDialog1.Filter = "Tab Delimited Files (*.txt)|*.txt|All Files (*.*)|*.*"
            If saveFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                Dim strFileName As String = saveFileDialog1.FileName
                ' An empty name skips the export without touching the status display.
                If Len(strFileName) > 0 Then

                    frmPSLAnalysisMDI.ShowWaitCursor()
                    frmPSLAnalysisMDI.lblStatusUpdate.Text = "Exporting..."
                    frmPSLAnalysisMDI.lblStatusUpdate.Invalidate()
                    Application.DoEvents()

                    Dim fs1 As System.IO.FileStream

                    ' FileMode.Create replaces any existing file of the same name.
                    fs1 = New System.IO.FileStream(strFileName, System.IO.FileMode.Create, System.IO.FileAccess.Write)
                    file = New System.IO.StreamWriter(fs1)
                    ' Both counts hold last indices rather than sizes, so the loops run
                    ' inclusively and a tab is added only between columns, never after the last.
                    lngRowCount = fpTimingDataB5.Sheets(0).RowCount - 1
                    intColumnCount = fpTimingDataB5.Sheets(0).ColumnCount - 1

                    Dim strHeader As String = ""
                    Dim strRowEntry As String = ""
                    Dim strCellEntry As String
                    Dim strCellHeader As String


                    For intColumn = 0 To intColumnCount

                        strCellHeader = fpTimingDataB5.Sheets(0).ColumnHeader.Cells(0, intColumn).Text
                        strHeader = strHeader & strCellHeader
                        If intColumn < intColumnCount Then
                            strHeader = strHeader & vbTab
                        End If

                    Next intColumn

                    ' Header texts containing a line break are joined with spaces, so the header
                    ' stays on a single line of the file.
                    strHeader = Replace(strHeader, vbNewLine, " ")
                    file.WriteLine(strHeader)

                    For lngRow = 0 To lngRowCount
                        frmPSLAnalysisMDI.MainProgressBar(lngRow, lngRowCount)
                        strRowEntry = ""

                        For intColumn = 0 To intColumnCount

                            ' Each cell value is converted to text and trimmed. An empty cell
                            ' gives an empty field between tabs, so every line keeps the same
                            ' number of columns.
                            strCellEntry = CStr(fpTimingDataB5.Sheets(0).Cells(lngRow, intColumn).Value)
                            strRowEntry = strRowEntry & Trim(strCellEntry)

                            If intColumn < intColumnCount Then
                                strRowEntry = strRowEntry & vbTab

                            End If

                        Next intColumn

                        file.WriteLine(strRowEntry)

                    Next lngRow

                    ' Closing the writer flushes the buffered text before the file stream is
                    ' closed.
                    file.Close()
                    fs1.Close()


                    frmPSLAnalysisMDI.prgProgressBar.Value = 100
                    frmPSLAnalysisMDI.prgProgressBar.Invalidate()
                    Application.DoEvents()
                    frmPSLAnalysisMDI.tmrHideProgressBar.Enabled = True
                    frmPSLAnalysisMDI.ShowCursor()

                End If
            End If
        Catch ex As Exception
            ' Closing the writer closes the file stream too.
            If file IsNot Nothing Then file.Close()

            MessageBox.Show("Cannot export. File may be be locked, corrupt or not " & _
            "the correct version for " & _
            "this software. Please try " & _
            "another file." & vbNewLine & vbNewLine & "Error message:" & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & ex.StackTrace & "", "Pressure Sensitive Log Analysis", _
            MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            ' Returns the main form's cursor, status label and progress bar to their idle state,
            ' so a failed export does not leave the wait cursor showing.
            frmPSLAnalysisMDI.ShowCursor()
            frmPSLAnalysisMDI.lblStatusUpdate.Text = "Ready"
            frmPSLAnalysisMDI.lblStatusUpdate.Invalidate()
            frmPSLAnalysisMDI.prgProgressBar.Value = 0
            frmPSLAnalysisMDI.prgProgressBar.Invalidate()
            frmPSLAnalysisMDI.tmrHideProgressBar.Enabled = True
            Exit Sub
        End Try
    End Sub

End Class
