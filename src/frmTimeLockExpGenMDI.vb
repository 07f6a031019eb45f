' Backs the experiment-data window built around the fpExpGen spreadsheet: it lets the user pick a
' CSV file, copies sheet contents or a graph to the clipboard, and exports the sheet as
' tab-delimited text. It works through other forms' default instances rather than its own state.
' frmTimeLockMDI supplies the shared open dialog, the loading routine, the status label, the
' progress bar and the cursor helpers. frmTimeLockGraphMDI and frmTimeLockQUARORIXDataMDI are only
' read from, for copying. When opening, the chosen path is put in txtCSVFilename before
' Load_Exp_Gen_Data is called.
Option Explicit On
Imports System.IO
Imports NationalInstruments
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms

Public Class frmTimeLockExpGenMDI

    Public Sub Open_CSV_File()

        Dim iIndex As Integer
        Dim strPath As String
        Dim strWorkingWorkBookName As String = ""

        Free_RAM()
        ' The open dialog belongs to the main form and is reused, so its folder, file name and
        ' filter are reset on every call.
        frmTimeLockMDI.OpenFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        frmTimeLockMDI.OpenFileDialog.FileName = ""
        frmTimeLockMDI.OpenFileDialog.Filter = "Exp Gen Data File (*.csv)|*.csv|All files (*.*)|*.*"
        If (frmTimeLockMDI.OpenFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            strPath = frmTimeLockMDI.OpenFileDialog.FileName()

            'get filename only
            iIndex = InStrRev(strPath, "\")
            ' InStrRev returns 0 when the path has no backslash, leaving the name empty. For
            ' example, "C:\Data\run1.csv" gives iIndex 8, and Right takes 16 - 8 = 8 characters,
            ' "run1.csv".
            If (iIndex <> 0) Then
                strWorkingWorkBookName = Strings.Right(strPath, Len(strPath) - iIndex)
            End If
            Me.Text = "Experiment Data - " & strWorkingWorkBookName
            ' DoEvents lets the new title repaint before the load, which may take a while.
            System.Windows.Forms.Application.DoEvents()

            txtCSVFilename.Text = strPath
            frmTimeLockMDI.Load_Exp_Gen_Data()

        End If
        ' Runs whether or not the dialog was confirmed; on cancel the cursor was never changed.
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub ToolStripMenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem33.Click
        ' Copies the graph on the graph window using the Measurement Studio control's own
        ' clipboard method.
        frmTimeLockGraphMDI.nicButtonGraph.ToClipboard()
    End Sub

    Private Sub ToolStripMenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem34.Click
        Copy_QUARORIX_Data()
    End Sub
    Public Sub Copy_QUARORIX_Data()
        ' Selects from column 0 across the sheet's full row and column counts so the clipboard
        ' copy covers the whole sheet. The selection is cleared afterwards so the user's view is
        ' left unselected.
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).AddSelection(-1, 0, frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).RowCount, frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnCount)
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ClipboardCopy(FarPoint.Win.Spread.ClipboardCopyOptions.All)
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ClipboardCopy()
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ClearSelection()
    End Sub

    Private Sub CopyExperimentDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyExperimentDataToolStripMenuItem.Click
        Copy_ExpGen_Data()
    End Sub
    Public Sub Copy_ExpGen_Data()
        ' Same whole-sheet select, copy and clear sequence as Copy_QUARORIX_Data, applied to this
        ' window's own sheet.
        fpExpGen.Sheets(0).AddSelection(-1, 0, fpExpGen.Sheets(0).RowCount, fpExpGen.Sheets(0).ColumnCount)
        fpExpGen.Sheets(0).ClipboardCopy(FarPoint.Win.Spread.ClipboardCopyOptions.All)
        fpExpGen.Sheets(0).ClipboardCopy()
        fpExpGen.Sheets(0).ClearSelection()
    End Sub

    ''' <summary>
    ''' Writes one header line taken from the column header cells, then one line per sheet row with
    ''' each cell's value trimmed. Cells are joined by tabs, and progress is reported on the main
    ''' form as it goes.
    ''' </summary>
    Public Sub ExportExperimentSpreadsheetToTabFile()
        Dim iCol As Integer
        Dim iRow As Integer
        Dim iCol_Count As Integer
        Dim lRow_Count As Long
        Dim dlgSave As System.Windows.Forms.SaveFileDialog
        Dim strLine As String
        Dim strCell As String
        Dim strFilename As String
        Dim strResults As String
        Dim swFile As StreamWriter
        Dim fsOutput As FileStream

        Try
            dlgSave = New SaveFileDialog
            dlgSave.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            dlgSave.Filter = "Tab Delimited Files (*.txt)|*.txt|All Files (*.*)|*.*"
            If (dlgSave.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then
                strFilename = dlgSave.FileName()
                If Len(strFilename) > 0 Then
                    frmTimeLockMDI.ShowWaitCursor()
                    frmTimeLockMDI.lblStatusUpdate.Text = "Exporting..."
                    frmTimeLockMDI.lblStatusUpdate.Invalidate()
                    System.Windows.Forms.Application.DoEvents()
                    ' FileMode.Create replaces any existing file with the same name.
                    fsOutput = New FileStream(strFilename, FileMode.Create, FileAccess.Write)
                    swFile = New StreamWriter(fsOutput)
                    ' Both counts hold the last index, not the size. An empty sheet gives -1, so
                    ' only the header line is written.
                    lRow_Count = fpExpGen.Sheets(0).RowCount - 1
                    iCol_Count = fpExpGen.Sheets(0).ColumnCount - 1

                    strLine = ""
                    For iCol = 0 To iCol_Count
                        strCell = fpExpGen.Sheets(0).ColumnHeader.Cells(0, iCol).Text()
                        strLine = strLine & strCell
                        ' A tab goes only between cells, so three columns give "A<tab>B<tab>C"
                        ' with no trailing tab.
                        If (iCol < iCol_Count) Then
                            strLine = strLine & vbTab
                        End If
                    Next
                    'replace crlf with space
                    strLine = Replace(strLine, vbCrLf, " ")
                    ' Header text can contain CR LF line breaks, which are replaced before this
                    ' line so the header stays on one line; other line endings are left as they
                    ' are.
                    swFile.WriteLine(strLine)

                    For iRow = 0 To lRow_Count
                        ' Reports the current row against the last row index.
                        frmTimeLockMDI.MainProgressBar(iRow, lRow_Count)
                        strLine = ""
                        For iCol = 0 To iCol_Count
                            strCell = fpExpGen.Sheets(0).Cells(iRow, iCol).Value
                            strLine = strLine & Trim(strCell)
                            If (iCol < iCol_Count) Then
                                strLine = strLine & vbTab
                            End If
                        Next
                        swFile.WriteLine(strLine)
                    Next

                    ' The writer is closed before the stream so its buffered text is flushed to
                    ' the file.
                    swFile.Close()
                    fsOutput.Close()

                    ' The bar is shown full, and the timer is then enabled so it can be hidden
                    ' later.
                    frmTimeLockMDI.prgProgressBar.Value = 100
                    frmTimeLockMDI.prgProgressBar.Invalidate()
                    System.Windows.Forms.Application.DoEvents()
                    frmTimeLockMDI.tmrHideProgressBar.Enabled = True

                    frmTimeLockMDI.ShowCursor()
                End If
            End If
        Catch ex As Exception
            ' The message includes the exception text and stack trace.
            strResults = "Cannot export. File may be be locked, corrupt or not the correct version for this software. Please try another file." _
                         & vbCrLf & vbCrLf & "Error message:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & _
                         vbCrLf & ex.StackTrace & ""
            MessageBox.Show(strResults, "Timelock Experiment Data to QUARORIX Log File", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            'clean up
            If swFile IsNot Nothing Then swFile.Close()
            ' Closes whichever of the writer and stream had been opened when the error occurred.
            If fsOutput IsNot Nothing Then fsOutput.Close()
            frmTimeLockMDI.ShowCursor()
            ' Puts the status label and progress bar back to their idle state so the main form
            ' doesn't stay at "Exporting...".
            frmTimeLockMDI.lblStatusUpdate.Text = "Ready"
            frmTimeLockMDI.lblStatusUpdate.Invalidate()
            frmTimeLockMDI.prgProgressBar.Value = 0
            frmTimeLockMDI.prgProgressBar.Invalidate()
            frmTimeLockMDI.tmrHideProgressBar.Enabled = True
        End Try
    End Sub
End Class
