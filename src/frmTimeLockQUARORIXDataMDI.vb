' Shows the loaded log data in the fpRawData sheet and offers the user actions on it. It can load
' a .psl file through the main MDI form, copy the sheet to the clipboard, and export it as
' tab-delimited text. Double-clicking a cell in columns 3 to 7 toggles a highlight and moves the
' matching cursor on the graph form. F5/F6 search backward and forward through column 11, and
' F7/F8 do the same through column 13, for non-empty cells. The searches share lngActiveRow with
' the mouse-up handler and keep their last match in intFirstKeyDownSearchPointer and
' intAllKeysUpSearchPointer. Status text, progress bar and cursor feedback all go through
' frmTimeLockMDI.
Imports FarPoint.Win.Spread
Public Class frmTimeLockQUARORIXDataMDI
    ''' <summary>
    ''' Row where the next search starts. Mouse-up sets it to the clicked row. A forward search
    ''' leaves it one past the row it stopped on, and a backward search leaves it on that row, so
    ''' pressing the same key again keeps moving through the sheet.
    ''' </summary>
    Dim lngActiveRow As Long

    ''' <summary>
    ''' Borrows the main form's open dialog and puts the chosen path into txtPSLFilename. The
    ''' parsing itself is done by frmTimeLockMDI.Load_Data. If the dialog is cancelled, only
    ''' Free_RAM has run.
    ''' </summary>
    Public Sub Open_PSL_File()
        Try
            Dim intPointer As Integer
            Dim strTempPath As String
            Dim strFileName As String = ""
            ' Runs before the dialog opens, so it happens even when the user then cancels.
            Call Free_RAM()
            frmTimeLockMDI.OpenFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            frmTimeLockMDI.OpenFileDialog.FileName = ""
            frmTimeLockMDI.OpenFileDialog.Filter = "Pressure Sensitive Logs (*.psl)|*.psl|All files (*.*)|*.*"
            If frmTimeLockMDI.OpenFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                strTempPath = frmTimeLockMDI.OpenFileDialog.FileName
                ' Takes the file name after the last backslash for the title. For
                ' "C:\Logs\run1.psl", InStrRev gives 8 and the length is 16, so Right keeps 8
                ' characters: "run1.psl". With no backslash, strFileName stays empty.
                intPointer = InStrRev(strTempPath, "\")
                If intPointer <> 0 Then strFileName = Microsoft.VisualBasic.Right(strTempPath, Len(strTempPath) - intPointer)
                Me.Text = "QUARORIX Log & Timelocked Data - " & strFileName
                ' Lets the new title repaint before the load, which may take a while.
                Application.DoEvents()

                ' The path is in the text box before Load_Data is called.
                txtPSLFilename.Text = strTempPath
                Call frmTimeLockMDI.Load_Data()
            End If

        Catch ex As Exception
            ' Any exception from the dialog or the load leaves the sheet with a single empty row,
            ' so no half-loaded data stays on screen.
            fpRawData.Sheets(0).Rows.Clear()
            fpRawData.Sheets(0).Rows.Add(0, 1)
            Call ShowCursor()
            Application.DoEvents()

            'Fix wrong cursor bug after user cancels successive warning messages
            Me.Cursor = Cursors.Default
            ' Puts the main form's status label and progress bar back to idle, and starts the
            ' timer that hides the bar.
            frmTimeLockMDI.lblStatusUpdate.Text = "Ready"
            frmTimeLockMDI.lblStatusUpdate.Invalidate()
            frmTimeLockMDI.prgProgressBar.Value = 0
            frmTimeLockMDI.prgProgressBar.Invalidate()
            frmTimeLockMDI.tmrHideProgressBar.Enabled = True
            Application.DoEvents()

            ' The OK/Cancel result is not read, so either button just closes the message.
            MessageBox.Show("Cannot load PSL file. File may be be corrupt, not the correct version for this software or locked. Please try another file." & vbCrLf & vbCrLf & "Error message:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & ex.StackTrace & "", "Timelock Experiment Data to QUARORIX Log File", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)

            Exit Sub
        End Try
    End Sub

    Private Sub CopyExperimentDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyExperimentDataToolStripMenuItem.Click
        ' Copying the experiment data is handled by frmTimeLockExpGenMDI, not by this form.
        Call frmTimeLockExpGenMDI.Copy_ExpGen_Data()
    End Sub
    Public Sub Copy_QUARORIX_Data()
        ' Selects the whole sheet so the clipboard copy takes every row and column. The selection
        ' is cleared right after, so the user's view stays as it was.
        fpRawData.Sheets(0).AddSelection(-1, 0, fpRawData.Sheets(0).RowCount, fpRawData.Sheets(0).ColumnCount)
        fpRawData.Sheets(0).ClipboardCopy(ClipboardCopyOptions.All)
        fpRawData.Sheets(0).ClipboardCopy()
        fpRawData.Sheets(0).ClearSelection()
    End Sub
    Private Sub ToolStripMenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem34.Click
        Call Copy_QUARORIX_Data()
    End Sub
    Public Sub ShowWaitCursor()
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Restores the default cursor on both the main form and this form.
    ''' </summary>
    Public Sub ShowCursor()
        Call frmTimeLockMDI.ShowCursor()
        Me.Cursor = Cursors.Default
        Application.DoEvents()
    End Sub
    Private Sub ToolStripMenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem33.Click
        Call frmTimeLockGraphMDI.Copy_Graph()
    End Sub
    ''' <summary>
    ''' Writes one header line of column header texts, then one line per sheet row of trimmed cell
    ''' values, all tab-separated. The main form's progress bar advances per row. A write error
    ''' lands in the Catch, which closes the writer and resets the status display.
    ''' </summary>
    Public Sub ExportQUARORIXSpreadsheetToTabFile()
        Dim swStreamWriter As System.IO.StreamWriter = Nothing
        Try
            Dim strHeaderLine As String
            Dim strRowLine As String
            Dim strCell As String
            Dim strFilePath As String
            Dim lngTotalRows As Long
            Dim objSaveFileDialog1 As New Windows.Forms.SaveFileDialog()
            objSaveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            objSaveFileDialog1.Filter = "Tab Delimited Files (*.txt)|*.txt|All Files (*.*)|*.*"
            If objSaveFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                strFilePath = objSaveFileDialog1.FileName
                ' Guards against an empty path even after the dialog returns OK.
                If Len(strFilePath) > 0 Then

                    Call frmTimeLockMDI.ShowWaitCursor()
                    frmTimeLockMDI.lblStatusUpdate.Text = "Exporting..."
                    frmTimeLockMDI.lblStatusUpdate.Invalidate()
                    Application.DoEvents()
                    ' FileMode.Create overwrites an existing file of the same name.
                    Dim fsStreamOut As New System.IO.FileStream(strFilePath, IO.FileMode.Create, IO.FileAccess.Write)
                    swStreamWriter = New System.IO.StreamWriter(fsStreamOut)

                    Dim intRows As Integer
                    Dim intCol As Integer
                    ' This is the last row index. With zero rows it is -1, the row loop never
                    ' runs, and only the header line is written.
                    lngTotalRows = fpRawData.Sheets(0).RowCount - 1
                    Dim intTotalCols As Integer = fpRawData.Sheets(0).ColumnCount - 1
                    strHeaderLine = ""

                    For intCol = 0 To intTotalCols
                        strCell = fpRawData.Sheets(0).ColumnHeader.Cells(0, intCol).Text
                        strHeaderLine = strHeaderLine & strCell
                        ' Tabs go only between cells, so three columns give "A<tab>B<tab>C" with
                        ' no trailing tab.
                        If intCol < intTotalCols Then strHeaderLine = strHeaderLine & vbTab
                    Next intCol
                    ' Header texts can hold line breaks. Replacing them with spaces keeps the
                    ' header on one line, so the columns stay aligned with the data lines.
                    strHeaderLine = Replace(strHeaderLine, vbCrLf, " ")
                    swStreamWriter.WriteLine(strHeaderLine)

                    For intRows = 0 To lngTotalRows
                        Call frmTimeLockMDI.MainProgressBar(intRows, lngTotalRows)
                        strRowLine = ""
                        For intCol = 0 To intTotalCols
                            ' An empty cell's Value is Nothing, and Trim of Nothing gives "", so
                            ' empty cells export as empty fields between tabs.
                            strCell = fpRawData.Sheets(0).Cells(intRows, intCol).Value
                            strRowLine = strRowLine & Trim(strCell)
                            If intCol < intTotalCols Then strRowLine = strRowLine & vbTab
                        Next intCol
                        swStreamWriter.WriteLine(strRowLine)
                    Next intRows

                    ' Closing the writer flushes the buffered text to the file.
                    swStreamWriter.Close()
                    fsStreamOut.Close()
                    ' Shows the bar as full, then lets the timer hide it.
                    frmTimeLockMDI.prgProgressBar.Value = 100
                    frmTimeLockMDI.prgProgressBar.Invalidate()
                    Application.DoEvents()
                    frmTimeLockMDI.tmrHideProgressBar.Enabled = True
                    Call frmTimeLockMDI.ShowCursor()
                End If
            End If
        Catch ex As Exception
            ' Closing the writer closes the file stream too.
            If swStreamWriter IsNot Nothing Then swStreamWriter.Close()
            MessageBox.Show("Cannot export. File may be be locked, corrupt or not the correct version for this software. Please try another file." & vbCrLf & vbCrLf & "Error message:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & ex.StackTrace & "", "Timelock Experiment Data to QUARORIX Log File", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            Call ShowCursor()
            frmTimeLockMDI.lblStatusUpdate.Text = "Ready"
            frmTimeLockMDI.lblStatusUpdate.Invalidate()
            frmTimeLockMDI.prgProgressBar.Value = 0
            frmTimeLockMDI.prgProgressBar.Invalidate()
            frmTimeLockMDI.tmrHideProgressBar.Enabled = True
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Columns 3 to 7 are tied in order to ScatterPlot1 through ScatterPlot5 and curButton1 through
    ''' curButton5. The cell's back colour doubles as the toggle state. If it already equals the
    ''' plot's line colour, the cell goes white and the cursor is hidden. Otherwise the cursor moves
    ''' to X = row, Y = cell value, and the cell takes the line colour. Each column has one cursor,
    ''' so highlighting a second cell in a column moves the cursor there while the first cell keeps
    ''' its colour.
    ''' </summary>
    Private Sub fpRawData_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fpRawData.CellDoubleClick
        Dim lngRow As Long
        Dim intCol As Integer
        Dim int1YChartPosition As Integer
        ' The row and column come from the sheet's active cell, not from the event arguments.
        lngRow = fpRawData.Sheets(0).ActiveRowIndex
        intCol = fpRawData.Sheets(0).ActiveColumnIndex
        If intCol = 3 Then
            If fpRawData.Sheets(0).Cells(lngRow, intCol).BackColor = frmTimeLockGraphMDI.ScatterPlot1.LineColor Then
                fpRawData.Sheets(0).Cells(lngRow, intCol).BackColor = Color.White
                frmTimeLockGraphMDI.curButton1.Visible = False
            Else
                ' The value is converted to Integer for the cursor, so 12.6 becomes 13.
                int1YChartPosition = fpRawData.Sheets(0).Cells(lngRow, intCol).Value
                frmTimeLockGraphMDI.curButton1.YPosition = int1YChartPosition
                frmTimeLockGraphMDI.curButton1.Visible = True
                frmTimeLockGraphMDI.curButton1.XPosition = lngRow
                fpRawData.Sheets(0).Cells(lngRow, intCol).BackColor = frmTimeLockGraphMDI.ScatterPlot1.LineColor
            End If
        End If
        If intCol = 4 Then
            If fpRawData.Sheets(0).Cells(lngRow, intCol).BackColor = frmTimeLockGraphMDI.ScatterPlot2.LineColor Then
                fpRawData.Sheets(0).Cells(lngRow, intCol).BackColor = Color.White
                frmTimeLockGraphMDI.curButton2.Visible = False
            Else
                int1YChartPosition = fpRawData.Sheets(0).Cells(lngRow, intCol).Value
                frmTimeLockGraphMDI.curButton2.YPosition = int1YChartPosition
                frmTimeLockGraphMDI.curButton2.Visible = True
                frmTimeLockGraphMDI.curButton2.XPosition = lngRow
                fpRawData.Sheets(0).Cells(lngRow, intCol).BackColor = frmTimeLockGraphMDI.ScatterPlot2.LineColor
            End If
        End If
        If intCol = 5 Then
            If fpRawData.Sheets(0).Cells(lngRow, intCol).BackColor = frmTimeLockGraphMDI.ScatterPlot3.LineColor Then
                fpRawData.Sheets(0).Cells(lngRow, intCol).BackColor = Color.White
                frmTimeLockGraphMDI.curButton3.Visible = False
            Else
                int1YChartPosition = fpRawData.Sheets(0).Cells(lngRow, intCol).Value
                frmTimeLockGraphMDI.curButton3.YPosition = int1YChartPosition
                frmTimeLockGraphMDI.curButton3.Visible = True
                frmTimeLockGraphMDI.curButton3.XPosition = lngRow
                fpRawData.Sheets(0).Cells(lngRow, intCol).BackColor = frmTimeLockGraphMDI.ScatterPlot3.LineColor
            End If
        End If
        If intCol = 6 Then
            If fpRawData.Sheets(0).Cells(lngRow, intCol).BackColor = frmTimeLockGraphMDI.ScatterPlot4.LineColor Then
                fpRawData.Sheets(0).Cells(lngRow, intCol).BackColor = Color.White
                frmTimeLockGraphMDI.curButton4.Visible = False
            Else
                int1YChartPosition = fpRawData.Sheets(0).Cells(lngRow, intCol).Value
                frmTimeLockGraphMDI.curButton4.YPosition = int1YChartPosition
                frmTimeLockGraphMDI.curButton4.Visible = True
                frmTimeLockGraphMDI.curButton4.XPosition = lngRow
                fpRawData.Sheets(0).Cells(lngRow, intCol).BackColor = frmTimeLockGraphMDI.ScatterPlot4.LineColor
            End If
        End If
        If intCol = 7 Then
            If fpRawData.Sheets(0).Cells(lngRow, intCol).BackColor = frmTimeLockGraphMDI.ScatterPlot5.LineColor Then
                fpRawData.Sheets(0).Cells(lngRow, intCol).BackColor = Color.White
                frmTimeLockGraphMDI.curButton5.Visible = False
            Else
                int1YChartPosition = fpRawData.Sheets(0).Cells(lngRow, intCol).Value
                frmTimeLockGraphMDI.curButton5.YPosition = int1YChartPosition
                frmTimeLockGraphMDI.curButton5.Visible = True
                frmTimeLockGraphMDI.curButton5.XPosition = lngRow
                fpRawData.Sheets(0).Cells(lngRow, intCol).BackColor = frmTimeLockGraphMDI.ScatterPlot5.LineColor
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scans column 11 downward from lngActiveRow for the first non-empty cell. It makes that cell
    ''' active, scrolls it into view and records its row in intFirstKeyDownSearchPointer.
    ''' </summary>
    Private Sub JumpToNextFirstKeyDown()
        Dim intPointer As Integer
        Dim intTotalRows As Integer
        Dim strText As String
        Call frmTimeLockMDI.ShowWaitCursor()
        frmTimeLockMDI.lblStatusUpdate.Text = "Searching..."
        frmTimeLockMDI.lblStatusUpdate.Invalidate()
        Application.DoEvents()
        intTotalRows = fpRawData.Sheets(0).RowCount - 1
        If lngActiveRow < 0 Then lngActiveRow = 0
        ' Kept so the pointer can be put back if the scan finds nothing.
        Dim intLastMatch As Integer = intFirstKeyDownSearchPointer
        ' Inside the loop the pointer is only the progress value. A match overwrites it, and no
        ' match restores intLastMatch.
        If intFirstKeyDownSearchPointer > 0 And intFirstKeyDownSearchPointer < intTotalRows Then intFirstKeyDownSearchPointer = intFirstKeyDownSearchPointer + 1
        For intPointer = lngActiveRow To intTotalRows
            Call frmTimeLockMDI.MainProgressBar(intFirstKeyDownSearchPointer, intTotalRows)
            ' A Nothing value compares equal to "", so truly empty cells are skipped.
            strText = fpRawData.Sheets(0).Cells(intPointer, 11).Value
            If strText <> "" Then
                intFirstKeyDownSearchPointer = intPointer
                fpRawData.Sheets(0).SetActiveCell(intPointer, 11)
                fpRawData.ShowActiveCell(VerticalPosition.Nearest, HorizontalPosition.Nearest)
                Exit For
            End If
        Next intPointer
        ' With no match the pointer goes back to the last match, the backward search's bound.
        If intPointer > intTotalRows Then intFirstKeyDownSearchPointer = intLastMatch

        ' After a match at row 40, the next forward search starts at 41. With no match, intPointer
        ' is RowCount and this sets lngActiveRow past the end. Further forward searches then scan
        ' nothing until a mouse-up or a backward search moves it back.
        lngActiveRow = intPointer + 1

        frmTimeLockMDI.prgProgressBar.Value = 100
        frmTimeLockMDI.prgProgressBar.Invalidate()
        Application.DoEvents()
        frmTimeLockMDI.tmrHideProgressBar.Enabled = True
        Call frmTimeLockMDI.ShowCursor()
    End Sub
    Private Sub JumpToNextFirstKeyDownToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JumpToNextFirstKeyDownToolStripMenuItem.Click
        Call JumpToNextFirstKeyDown()
    End Sub

    ''' <summary>
    ''' Scans column 11 upward for the nearest non-empty cell above both lngActiveRow and the last
    ''' match in intFirstKeyDownSearchPointer.
    ''' </summary>
    Private Sub JumpToPreviousFirstKeyDown()
        Dim intPointer As Integer
        Dim intTotalRows As Integer
        Dim strText As String
        Call frmTimeLockMDI.ShowWaitCursor()
        frmTimeLockMDI.lblStatusUpdate.Text = "Searching..."
        frmTimeLockMDI.lblStatusUpdate.Invalidate()
        Application.DoEvents()
        ' Used only as the progress bar's maximum.
        intTotalRows = intFirstKeyDownSearchPointer - 1
        If lngActiveRow < 0 Then lngActiveRow = 0
        ' Clamps the start to the last match. With the pointer at 40 and lngActiveRow at 41, the
        ' start becomes 40 and then 39, so F5 right after F6 finds the match before row 40.
        If lngActiveRow > intFirstKeyDownSearchPointer Then lngActiveRow = intFirstKeyDownSearchPointer
        lngActiveRow = lngActiveRow - 1
        For intPointer = lngActiveRow To 0 Step -1
            Call frmTimeLockMDI.MainProgressBar(intFirstKeyDownSearchPointer, intTotalRows)
            strText = fpRawData.Sheets(0).Cells(intPointer, 11).Value
            If strText <> "" Then
                intFirstKeyDownSearchPointer = intPointer
                fpRawData.Sheets(0).SetActiveCell(intPointer, 11)
                fpRawData.ShowActiveCell(VerticalPosition.Nearest, HorizontalPosition.Nearest)
                Exit For
            End If
        Next intPointer

        ' With no match the loop leaves intPointer at -1. The next search clamps that back to 0,
        ' and the match pointer stays unchanged.
        lngActiveRow = intPointer

        frmTimeLockMDI.prgProgressBar.Value = 100
        frmTimeLockMDI.prgProgressBar.Invalidate()
        Application.DoEvents()
        frmTimeLockMDI.tmrHideProgressBar.Enabled = True
        Call frmTimeLockMDI.ShowCursor()
    End Sub
    Private Sub JumpToPreviousFirstKeyDownToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JumpToPreviousFirstKeyDownToolStripMenuItem.Click
        Call JumpToPreviousFirstKeyDown()
    End Sub


    ''' <summary>
    ''' F5/F6 move backward/forward through column 11, F7/F8 do the same through column 13, and
    ''' Delete clears the highlights in columns 3 to 7.
    ''' </summary>
    Private Sub fpRawData_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fpRawData.KeyDown
        Select Case e.KeyCode
            Case Keys.F5
                Call JumpToPreviousFirstKeyDown()
            Case Keys.F6
                Call JumpToNextFirstKeyDown()
            Case Keys.F7
                Call JumpToPreviousAllKeysUp()
            Case Keys.F8
                Call GoToNextAllKeysUp()
            Case Keys.Delete
                Call ClearAllHighLights()
        End Select
    End Sub
    ''' <summary>
    ''' Same backward search as F5, but over column 13, bounded by and recording into
    ''' intAllKeysUpSearchPointer.
    ''' </summary>
    Private Sub JumpToPreviousAllKeysUp()
        Dim intPointer As Integer
        Dim intTotalRows As Integer
        Dim strText As String
        Call frmTimeLockMDI.ShowWaitCursor()
        frmTimeLockMDI.lblStatusUpdate.Text = "Searching..."
        frmTimeLockMDI.lblStatusUpdate.Invalidate()
        Application.DoEvents()
        intTotalRows = intAllKeysUpSearchPointer - 1
        If lngActiveRow < 0 Then lngActiveRow = 0
        ' Clamps the start to the last column 13 match, so the scan begins just above it.
        If lngActiveRow > intAllKeysUpSearchPointer Then lngActiveRow = intAllKeysUpSearchPointer
        lngActiveRow = lngActiveRow - 1
        For intPointer = lngActiveRow To 0 Step -1
            Call frmTimeLockMDI.MainProgressBar(intAllKeysUpSearchPointer, intTotalRows)
            strText = fpRawData.Sheets(0).Cells(intPointer, 13).Value
            If strText <> "" Then
                intAllKeysUpSearchPointer = intPointer
                fpRawData.Sheets(0).SetActiveCell(intPointer, 13)
                fpRawData.ShowActiveCell(VerticalPosition.Nearest, HorizontalPosition.Nearest)
                Exit For
            End If
        Next intPointer

        ' A -1 left here by an empty scan is clamped back to 0 by the next search.
        lngActiveRow = intPointer

        frmTimeLockMDI.prgProgressBar.Value = 100
        frmTimeLockMDI.prgProgressBar.Invalidate()
        Application.DoEvents()
        frmTimeLockMDI.tmrHideProgressBar.Enabled = True
        Call frmTimeLockMDI.ShowCursor()
    End Sub
    Private Sub JumpToPreviousAllKeysUpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JumpToPreviousAllKeysUpToolStripMenuItem.Click
        Call JumpToPreviousAllKeysUp()
    End Sub
    ''' <summary>
    ''' Same forward search as F6, but over column 13, using intAllKeysUpSearchPointer.
    ''' </summary>
    Private Sub GoToNextAllKeysUp()
        Dim intPointer As Integer
        Dim intTotalRows As Integer
        Dim strText As String
        Call frmTimeLockMDI.ShowWaitCursor()
        frmTimeLockMDI.lblStatusUpdate.Text = "Searching..."
        frmTimeLockMDI.lblStatusUpdate.Invalidate()
        Application.DoEvents()
        intTotalRows = fpRawData.Sheets(0).RowCount - 1
        If lngActiveRow < 0 Then lngActiveRow = 0
        Dim intLastMatch As Integer = intAllKeysUpSearchPointer
        ' As in the column 11 search, this increment only feeds the progress bar until a match or
        ' the restore below replaces it.
        If intAllKeysUpSearchPointer > 0 And intAllKeysUpSearchPointer < intTotalRows Then intAllKeysUpSearchPointer = intAllKeysUpSearchPointer + 1

        For intPointer = lngActiveRow To intTotalRows
            Call frmTimeLockMDI.MainProgressBar(intAllKeysUpSearchPointer, intTotalRows)
            strText = fpRawData.Sheets(0).Cells(intPointer, 13).Value
            If strText <> "" Then
                intAllKeysUpSearchPointer = intPointer
                fpRawData.Sheets(0).SetActiveCell(intPointer, 13)
                fpRawData.ShowActiveCell(VerticalPosition.Nearest, HorizontalPosition.Nearest)
                Exit For
            End If
        Next intPointer
        ' With no match, the pointer returns to the last real match so the backward search keeps
        ' its bound.
        If intPointer > intTotalRows Then intAllKeysUpSearchPointer = intLastMatch

        ' Sets up the next F8 to start just after the row it stopped on.
        lngActiveRow = intPointer + 1

        frmTimeLockMDI.prgProgressBar.Value = 100
        frmTimeLockMDI.prgProgressBar.Invalidate()
        Application.DoEvents()
        frmTimeLockMDI.tmrHideProgressBar.Enabled = True
        Call frmTimeLockMDI.ShowCursor()
    End Sub
    Private Sub GoToNextAllKeysUpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoToNextAllKeysUpToolStripMenuItem.Click
        Call GoToNextAllKeysUp()
    End Sub
    Private Sub ClearAllCallHighlightsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAllCallHighlightsToolStripMenuItem.Click
        Call ClearAllHighLights()
    End Sub

    ''' <summary>
    ''' Sets columns 3 to 7 back to white on every row. It does not touch the graph cursors, so any
    ''' visible curButton stays where it is.
    ''' </summary>
    Private Sub ClearAllHighLights()
        Dim lngRowPointer As Long
        Dim lngTotalRows As Long
        Call frmTimeLockMDI.ShowWaitCursor()
        frmTimeLockMDI.lblStatusUpdate.Text = "Clearing highlights..."
        frmTimeLockMDI.lblStatusUpdate.Invalidate()
        Application.DoEvents()
        lngTotalRows = fpRawData.Sheets(0).RowCount - 1
        For lngRowPointer = 0 To lngTotalRows
            Call frmTimeLockMDI.MainProgressBar(lngRowPointer, lngTotalRows)
            ' White is what the double-click handler treats as not highlighted, so the next
            ' double-click on any of these cells shows its cursor again.
            fpRawData.Sheets(0).Cells(lngRowPointer, 3).BackColor = Color.White
            fpRawData.Sheets(0).Cells(lngRowPointer, 4).BackColor = Color.White
            fpRawData.Sheets(0).Cells(lngRowPointer, 5).BackColor = Color.White
            fpRawData.Sheets(0).Cells(lngRowPointer, 6).BackColor = Color.White
            fpRawData.Sheets(0).Cells(lngRowPointer, 7).BackColor = Color.White
        Next lngRowPointer
        frmTimeLockMDI.prgProgressBar.Value = 100
        frmTimeLockMDI.prgProgressBar.Invalidate()
        Application.DoEvents()
        frmTimeLockMDI.tmrHideProgressBar.Enabled = True
        Call frmTimeLockMDI.ShowCursor()
    End Sub

    ''' <summary>
    ''' Clicking a cell sets where the next F5 to F8 search starts.
    ''' </summary>
    Private Sub fpRawData_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fpRawData.MouseUp
        lngActiveRow = fpRawData.Sheets(0).ActiveRowIndex
    End Sub
End Class
