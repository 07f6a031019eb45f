' Handles the menu commands and window layout of the parent window. Five timing windows and one
' metadata window are its child windows. The window commands tile or cascade them. The copy
' commands put a grid or a chart on the clipboard. The export commands write a grid to an Excel
' file or a tab-delimited text file. The export handlers share the status label, the progress bar
' and tmrHideProgressBar. Each failure path resets the first two and then enables the timer, and
' the timer's tick clears the status area again. Each child needs MdiParent set to this form
' before LayoutMdi can place it.
Imports System.IO


Partial Public Class frmPSLAnalysisMDI
    Inherits System.Windows.Forms.Form

#Region "ProgressBar"

#End Region

    ''' <summary>
    ''' Adopts all six windows as children, returns them to the Normal state and shows them before
    ''' tiling. The state reset matters because a maximized child would fill the parent and hide the
    ''' tiled layout. The windows are shown from button 5 down to the metadata window. Show
    ''' activates each form, so the metadata window ends up active.
    ''' </summary>
    Private Sub ReArrangeWindows()
        frmPSLMetaDataMDI.MdiParent = Me
        frmButton1MDI.MdiParent = Me
        frmButton2MDI.MdiParent = Me
        frmButton3MDI.MdiParent = Me
        frmButton4MDI.MdiParent = Me
        frmButton5MDI.MdiParent = Me

        frmButton5MDI.WindowState = FormWindowState.Normal
        frmButton4MDI.WindowState = FormWindowState.Normal
        frmButton3MDI.WindowState = FormWindowState.Normal
        frmButton2MDI.WindowState = FormWindowState.Normal
        frmButton1MDI.WindowState = FormWindowState.Normal
        frmPSLMetaDataMDI.WindowState = FormWindowState.Normal


        frmButton5MDI.Show()
        frmButton4MDI.Show()
        frmButton3MDI.Show()
        frmButton2MDI.Show()
        frmButton1MDI.Show()
        frmPSLMetaDataMDI.Show()

        LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    ''' <summary>
    ''' Resize fires many times while the user drags a border, so it re-tiles only when the parent
    ''' has just been maximized. A drag is handled once, when it finishes, by the ResizeEnd handler
    ''' below.
    ''' </summary>
    Private Sub frmPSLAnalysisMDI_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Maximized Then
            ReArrangeWindows()
        End If
    End Sub

    ''' <summary>
    ''' Re-tiles once after the user finishes moving or resizing the parent, so the children always
    ''' fill the new client area.
    ''' </summary>
    Private Sub frmPSLAnalysisMDI_ResizeEnd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        ReArrangeWindows()
    End Sub

    ''' <summary>
    ''' Acts as a one-shot reset. It disables itself first, so each enabling gives exactly one tick.
    ''' It then puts the progress bar, the RAM/CPU label and the status text back to idle values.
    ''' DoEvents lets the cleared controls repaint at once.
    ''' </summary>
    Private Sub tmrHideProgressBar_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrHideProgressBar.Tick
        tmrHideProgressBar.Enabled = False
        prgProgressBar.Value = 0
        prgProgressBar.Invalidate()
        lblRAMCPU.Text = "RAM: - / CPU: -"
        lblRAMCPU.Invalidate()
        lblStatusUpdate.Text = "Ready"
        lblStatusUpdate.Invalidate()
        Application.DoEvents()
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        Me.LayoutMdi(System.Windows.Forms.MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click
        Me.LayoutMdi(System.Windows.Forms.MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        Me.LayoutMdi(System.Windows.Forms.MdiLayout.TileHorizontal)
    End Sub

    ''' <summary>
    ''' MdiChildren returns an array of the children, so closing each form inside the loop does not
    ''' change the collection being walked.
    ''' </summary>
    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click
        Dim ChildForm As Form

        For Each ChildForm In Me.MdiChildren
            ChildForm.Close()
        Next ChildForm
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrangeIconsToolStripMenuItem.Click
        Me.LayoutMdi(System.Windows.Forms.MdiLayout.ArrangeIcons)
    End Sub

    ''' <summary>
    ''' Follows the same adopt, show and tile steps as ReArrangeWindows, but leaves each child's
    ''' WindowState unchanged.
    ''' </summary>
    Private Sub DefaultPositonsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultPositonsToolStripMenuItem.Click

        frmPSLMetaDataMDI.MdiParent = Me
        frmButton1MDI.MdiParent = Me
        frmButton2MDI.MdiParent = Me
        frmButton3MDI.MdiParent = Me
        frmButton4MDI.MdiParent = Me
        frmButton5MDI.MdiParent = Me


        frmButton5MDI.Show()
        frmButton4MDI.Show()
        frmButton3MDI.Show()
        frmButton2MDI.Show()
        frmButton1MDI.Show()
        frmPSLMetaDataMDI.Show()

        Me.LayoutMdi(System.Windows.Forms.MdiLayout.TileHorizontal)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Opens the dialog modally, so this handler returns only after the user closes it.
        Call frmAbout.ShowDialog()
    End Sub

    ''' <summary>
    ''' Selects the whole sheet by passing the sheet's RowCount and ColumnCount as the span of a
    ''' selection starting at row -1, column 0. It copies that selection with the All option and
    ''' then again with the default call. ClearSelection then drops the temporary selection, and any
    ''' selection the user had is cleared as well. The four handlers that follow repeat these steps
    ''' for the grids of the second to fifth windows.
    ''' </summary>
    Private Sub Button1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1ToolStripMenuItem.Click
        frmButton1MDI.fpTimingDataB1.Sheets(0).AddSelection(-1, 0, frmButton1MDI.fpTimingDataB1.Sheets(0).RowCount, frmButton1MDI.fpTimingDataB1.Sheets(0).ColumnCount)
        frmButton1MDI.fpTimingDataB1.Sheets(0).ClipboardCopy(FarPoint.Win.Spread.ClipboardCopyOptions.All)
        frmButton1MDI.fpTimingDataB1.Sheets(0).ClipboardCopy()
        frmButton1MDI.fpTimingDataB1.Sheets(0).ClearSelection()
    End Sub

    Private Sub Button2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2ToolStripMenuItem.Click
        frmButton2MDI.fpTimingDataB2.Sheets(0).AddSelection(-1, 0, frmButton2MDI.fpTimingDataB2.Sheets(0).RowCount, frmButton2MDI.fpTimingDataB2.Sheets(0).ColumnCount)
        frmButton2MDI.fpTimingDataB2.Sheets(0).ClipboardCopy(FarPoint.Win.Spread.ClipboardCopyOptions.All)
        frmButton2MDI.fpTimingDataB2.Sheets(0).ClipboardCopy()
        frmButton2MDI.fpTimingDataB2.Sheets(0).ClearSelection()
    End Sub

    Private Sub Button3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3ToolStripMenuItem.Click
        frmButton3MDI.fpTimingDataB3.Sheets(0).AddSelection(-1, 0, frmButton3MDI.fpTimingDataB3.Sheets(0).RowCount, frmButton3MDI.fpTimingDataB3.Sheets(0).ColumnCount)
        frmButton3MDI.fpTimingDataB3.Sheets(0).ClipboardCopy(FarPoint.Win.Spread.ClipboardCopyOptions.All)
        frmButton3MDI.fpTimingDataB3.Sheets(0).ClipboardCopy()
        frmButton3MDI.fpTimingDataB3.Sheets(0).ClearSelection()
    End Sub

    Private Sub Button4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4ToolStripMenuItem.Click
        frmButton4MDI.fpTimingDataB4.Sheets(0).AddSelection(-1, 0, frmButton4MDI.fpTimingDataB4.Sheets(0).RowCount, frmButton4MDI.fpTimingDataB4.Sheets(0).ColumnCount)
        frmButton4MDI.fpTimingDataB4.Sheets(0).ClipboardCopy(FarPoint.Win.Spread.ClipboardCopyOptions.All)
        frmButton4MDI.fpTimingDataB4.Sheets(0).ClipboardCopy()
        frmButton4MDI.fpTimingDataB4.Sheets(0).ClearSelection()
    End Sub

    Private Sub Button5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5ToolStripMenuItem.Click
        frmButton5MDI.fpTimingDataB5.Sheets(0).AddSelection(-1, 0, frmButton5MDI.fpTimingDataB5.Sheets(0).RowCount, frmButton5MDI.fpTimingDataB5.Sheets(0).ColumnCount)
        frmButton5MDI.fpTimingDataB5.Sheets(0).ClipboardCopy(FarPoint.Win.Spread.ClipboardCopyOptions.All)
        frmButton5MDI.fpTimingDataB5.Sheets(0).ClipboardCopy()
        frmButton5MDI.fpTimingDataB5.Sheets(0).ClearSelection()
    End Sub

    ''' <summary>
    ''' These five handlers copy each window's chart through its own ToClipboard call. The
    ''' Button3ToolStripMenuItem2 item copies the chart of the fourth window.
    ''' </summary>
    Private Sub Button1ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1ToolStripMenuItem1.Click
        frmButton1MDI.nicButton1.ToClipboard()
    End Sub

    Private Sub Button2ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2ToolStripMenuItem1.Click
        frmButton2MDI.nicButton2.ToClipboard()
    End Sub

    Private Sub Button3ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3ToolStripMenuItem1.Click
        frmButton3MDI.nicButton3.ToClipboard()
    End Sub

    Private Sub Button3ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3ToolStripMenuItem2.Click
        frmButton4MDI.nicButton4.ToClipboard()
    End Sub

    Private Sub Button5ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5ToolStripMenuItem1.Click
        frmButton5MDI.nicButton5.ToClipboard()
    End Sub

    ''' <summary>
    ''' These five handlers pass the tab-file export to the matching child window's own
    ''' ExportSpreadsheetToTabFile method. The file dialog and the file writing happen there.
    ''' </summary>
    Private Sub Button1ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1ToolStripMenuItem2.Click
        frmButton1MDI.ExportSpreadsheetToTabFile()
    End Sub

    Private Sub Button2ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2ToolStripMenuItem2.Click
        frmButton2MDI.ExportSpreadsheetToTabFile()
    End Sub

    Private Sub Button3ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3ToolStripMenuItem3.Click
        frmButton3MDI.ExportSpreadsheetToTabFile()
    End Sub

    Private Sub Button4ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4ToolStripMenuItem1.Click
        frmButton4MDI.ExportSpreadsheetToTabFile()
    End Sub

    Private Sub Button5ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5ToolStripMenuItem2.Click
        frmButton5MDI.ExportSpreadsheetToTabFile()
    End Sub

    ''' <summary>
    ''' Saves the first timing grid as an .xlsx workbook. If the user cancels, ShowDialog returns
    ''' something other than OK, so no file is opened and only the dialog is disposed. OpenFile
    ''' creates or overwrites the chosen file. SaveExcel writes the workbook into that stream with
    ''' the Open XML flag, which matches the .xlsx filter.
    ''' </summary>
    Private Sub Buttn1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttn1ToolStripMenuItem.Click
        Try
            Dim saveFile As New SaveFileDialog()
            saveFile.Filter = "Excel File (.xlsx)|*.xlsx"
            Dim r As Boolean = saveFile.ShowDialog() = DialogResult.OK
            If r <> False Then
                Dim stream1 As IO.Stream = saveFile.OpenFile()
                frmButton1MDI.fpTimingDataB1.SaveExcel(stream1, FarPoint.Excel.ExcelSaveFlags.UseOOXMLFormat)
                stream1.Close()
            End If
            saveFile.Dispose()
        Catch ex As Exception
            MessageBox.Show("Cannot export. File may be be locked, corrupt or not the correct version for this software. Please try another file." + vbCrLf + vbCrLf + "Error message:" + vbCrLf + vbCrLf + ex.Message + vbCrLf + vbCrLf + ex.StackTrace + "", "Pressure Sensitive Log Analysis", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            ShowCursor()
            lblStatusUpdate.Text = "Ready"
            lblStatusUpdate.Invalidate()
            prgProgressBar.Value = 0
            prgProgressBar.Invalidate()
            tmrHideProgressBar.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Same .xlsx export and failure handling as the first grid, applied to the second window's
    ''' grid.
    ''' </summary>
    Private Sub Button2ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2ToolStripMenuItem3.Click
        Try
            Dim saveFile As New SaveFileDialog()
            saveFile.Filter = "Excel File (.xlsx)|*.xlsx"
            Dim r As Boolean = saveFile.ShowDialog() = DialogResult.OK
            If r <> False Then
                Dim stream1 As IO.Stream = saveFile.OpenFile()
                frmButton2MDI.fpTimingDataB2.SaveExcel(stream1, FarPoint.Excel.ExcelSaveFlags.UseOOXMLFormat)
                stream1.Close()
            End If
            saveFile.Dispose()
        Catch ex As Exception
            MessageBox.Show("Cannot export. File may be be locked, corrupt or not the correct version for this software. Please try another file." + vbCrLf + vbCrLf + "Error message:" + vbCrLf + vbCrLf + ex.Message + vbCrLf + vbCrLf + ex.StackTrace + "", "Pressure Sensitive Log Analysis", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            ShowCursor()
            lblStatusUpdate.Text = "Ready"
            lblStatusUpdate.Invalidate()
            prgProgressBar.Value = 0
            prgProgressBar.Invalidate()
            tmrHideProgressBar.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Same .xlsx export and failure handling as the first grid, applied to the third window's
    ''' grid.
    ''' </summary>
    Private Sub Button3ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3ToolStripMenuItem4.Click
        Try
            Dim saveFile As New SaveFileDialog()
            saveFile.Filter = "Excel File (.xlsx)|*.xlsx"
            Dim r As Boolean = saveFile.ShowDialog() = DialogResult.OK
            If r <> False Then
                Dim stream1 As IO.Stream = saveFile.OpenFile()
                frmButton3MDI.fpTimingDataB3.SaveExcel(stream1, FarPoint.Excel.ExcelSaveFlags.UseOOXMLFormat)
                stream1.Close()
            End If
            saveFile.Dispose()
        Catch ex As Exception
            MessageBox.Show("Cannot export. File may be be locked, corrupt or not the correct version for this software. Please try another file." + vbCrLf + vbCrLf + "Error message:" + vbCrLf + vbCrLf + ex.Message + vbCrLf + vbCrLf + ex.StackTrace + "", "Pressure Sensitive Log Analysis", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            ShowCursor()
            lblStatusUpdate.Text = "Ready"
            lblStatusUpdate.Invalidate()
            prgProgressBar.Value = 0
            prgProgressBar.Invalidate()
            tmrHideProgressBar.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Same .xlsx export and failure handling as the first grid, applied to the fourth window's
    ''' grid.
    ''' </summary>
    Private Sub Button4ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4ToolStripMenuItem2.Click
        Try
            Dim saveFile As New SaveFileDialog()
            saveFile.Filter = "Excel File (.xlsx)|*.xlsx"
            Dim r As Boolean = saveFile.ShowDialog() = DialogResult.OK
            If r <> False Then
                Dim stream1 As IO.Stream = saveFile.OpenFile()
                frmButton4MDI.fpTimingDataB4.SaveExcel(stream1, FarPoint.Excel.ExcelSaveFlags.UseOOXMLFormat)
                stream1.Close()
            End If
            saveFile.Dispose()
        Catch ex As Exception
            MessageBox.Show("Cannot export. File may be be locked, corrupt or not the correct version for this software. Please try another file." + vbCrLf + vbCrLf + "Error message:" + vbCrLf + vbCrLf + ex.Message + vbCrLf + vbCrLf + ex.StackTrace + "", "Pressure Sensitive Log Analysis", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            ShowCursor()
            lblStatusUpdate.Text = "Ready"
            lblStatusUpdate.Invalidate()
            prgProgressBar.Value = 0
            prgProgressBar.Invalidate()
            tmrHideProgressBar.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Same .xlsx export and failure handling as the first grid, applied to the fifth window's
    ''' grid.
    ''' </summary>
    Private Sub Button5ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5ToolStripMenuItem3.Click
        Try
            Dim saveFile As New SaveFileDialog()
            saveFile.Filter = "Excel File (.xlsx)|*.xlsx"
            Dim r As Boolean = saveFile.ShowDialog() = DialogResult.OK
            If r <> False Then
                Dim stream1 As IO.Stream = saveFile.OpenFile()
                frmButton5MDI.fpTimingDataB5.SaveExcel(stream1, FarPoint.Excel.ExcelSaveFlags.UseOOXMLFormat)
                stream1.Close()
            End If
            saveFile.Dispose()
        Catch ex As Exception
            MessageBox.Show("Cannot export. File may be be locked, corrupt or not the correct version for this software. Please try another file." + vbCrLf + vbCrLf + "Error message:" + vbCrLf + vbCrLf + ex.Message + vbCrLf + vbCrLf + ex.StackTrace + "", "Pressure Sensitive Log Analysis", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            ShowCursor()
            lblStatusUpdate.Text = "Ready"
            lblStatusUpdate.Invalidate()
            prgProgressBar.Value = 0
            prgProgressBar.Invalidate()
            tmrHideProgressBar.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Writes the metadata grid as tab-delimited text. The first line holds the column header
    ''' texts. Each following line is one grid row, with cell values trimmed and separated by tabs
    ''' and no tab after the last column.
    ''' </summary>
    Private Sub ExportPSLFileMetaDataSettingsToTABFiletxtToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportPSLFileMetaDataSettingsToTABFiletxtToolStripMenuItem.Click
        ' Declared outside the Try so that the Catch block can still reach the writer if a write
        ' fails partway.
        Dim file As System.IO.StreamWriter = Nothing
        Try
            Dim SFD As New SaveFileDialog
            SFD.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            SFD.Filter = "Tab Delimited Files (*.txt)|*.txt|All Files (*.*)|*.*"
            If SFD.ShowDialog(Me) = DialogResult.OK Then
                Dim filename As String = SFD.FileName
                ' Guards against an empty file name even after the user has confirmed the dialog.
                If Len(filename) > 0 Then
                    Dim i As Integer
                    Dim j As Integer

                    Dim k As Long
                    Dim l As Integer

                    ' The wait cursor and the "Exporting..." text are set first, and DoEvents
                    ' repaints them before the loops run, which can take a while.
                    ShowWaitCursor()

                    lblStatusUpdate.Text = "Exporting..."
                    lblStatusUpdate.Invalidate()
                    Application.DoEvents()
                    ' FileMode.Create replaces any existing file of that name, so an earlier
                    ' export to the same path is overwritten.
                    Dim fs As New System.IO.FileStream(filename, IO.FileMode.Create, IO.FileAccess.Write)
                    file = New System.IO.StreamWriter(fs)

                    ' k and l are the last row index and the last column index, not counts. A
                    ' sheet with 0 rows gives k = -1, so the row loop never runs and only the
                    ' header line is written.
                    k = (frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).RowCount - 1)
                    l = (frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).ColumnCount - 1)

                    Dim CurrentLine As String = ""
                    Dim RowLine As String
                    Dim CurrentText As String
                    ' Builds the header from row 0 of the column header area. For headers "Time",
                    ' "Force" and "Id", l is 2, so tabs go after index 0 and index 1 only, giving
                    ' "Time<tab>Force<tab>Id".
                    For i = 0 To l
                        CurrentText = frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).ColumnHeader.Cells(0, i).Text
                        CurrentLine = CurrentLine & CurrentText
                        If i < l Then
                            CurrentLine = CurrentLine & Chr(9)
                        End If
                    Next
                    ' Header texts can contain a line break. Each CRLF becomes a space so that the
                    ' whole header stays on one text line and the columns keep lining up with the
                    ' data rows.
                    CurrentLine = Replace(CurrentLine, vbCrLf, " ", , , vbBinaryCompare)
                    file.WriteLine(CurrentLine)

                    ' j runs from 0 to k. Each pass reports the current row and the last row index
                    ' to MainProgressBar before that row is built.
                    For j = 0 To CInt((k))
                        ' !!! Update progress bar !!!
                        MainProgressBar(j, k)
                        '-----------------------------
                        RowLine = ""
                        For i = 0 To l
                            ' CStr turns an empty cell into an empty string, so blank cells still
                            ' produce a field between their tabs. Trim then removes leading and
                            ' trailing spaces from each value.
                            CurrentText = CStr(frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).Cells(j, i).Value)
                            RowLine = RowLine & Trim(CurrentText)
                            If i < l Then
                                RowLine = RowLine & Chr(9)
                            End If
                        Next
                        file.WriteLine(RowLine)
                    Next
                    ' The writer is closed first so its buffer is written out to the stream. The
                    ' FileStream is then closed.
                    file.Close()
                    fs.Close()

                    ' After the last row the bar is forced to 100 so it shows as complete. The
                    ' hide timer then resets it to idle on its next tick.
                    prgProgressBar.Value = 100
                    prgProgressBar.Invalidate()
                    Application.DoEvents()
                    tmrHideProgressBar.Enabled = True

                    ShowCursor()

                End If
            End If
        Catch ex As Exception
            ' Any failure while writing ends up here. The status and progress bar are put back the
            ' same way as for the Excel exports. Closing the writer closes the file stream too.
            If file IsNot Nothing Then file.Close()
            MessageBox.Show("Cannot export. File may be be locked, corrupt or not the correct version for this software. Please try another file." + vbCrLf + vbCrLf + "Error message:" + vbCrLf + vbCrLf + ex.Message + vbCrLf + vbCrLf + ex.StackTrace + "", "Pressure Sensitive Log Analysis", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            ShowCursor()
            lblStatusUpdate.Text = "Ready"
            lblStatusUpdate.Invalidate()
            prgProgressBar.Value = 0
            prgProgressBar.Invalidate()
            tmrHideProgressBar.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Saves the metadata grid as an .xlsx workbook. It uses the same dialog, stream and failure
    ''' handling as the timing-grid exports above.
    ''' </summary>
    Private Sub ExportPSLFileMetaDataSettingsToExcelFilexlsxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportPSLFileMetaDataSettingsToExcelFilexlsxToolStripMenuItem.Click
        Try
            Dim saveFile As New SaveFileDialog()
            saveFile.Filter = "Excel File (.xlsx)|*.xlsx"
            Dim r As Boolean = saveFile.ShowDialog() = DialogResult.OK
            If r <> False Then
                Dim stream1 As IO.Stream = saveFile.OpenFile()
                frmPSLMetaDataMDI.fpPSLMetaData.SaveExcel(stream1, FarPoint.Excel.ExcelSaveFlags.UseOOXMLFormat)
                stream1.Close()
            End If
            saveFile.Dispose()
        Catch ex As Exception
            MessageBox.Show("Cannot export. File may be be locked, corrupt or not the correct version for this software. Please try another file." + vbCrLf + vbCrLf + "Error message:" + vbCrLf + vbCrLf + ex.Message + vbCrLf + vbCrLf + ex.StackTrace + "", "Pressure Sensitive Log Analysis", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)
            ShowCursor()
            lblStatusUpdate.Text = "Ready"
            lblStatusUpdate.Invalidate()
            prgProgressBar.Value = 0
            prgProgressBar.Invalidate()
            tmrHideProgressBar.Enabled = True
        End Try
    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub cmdFreeMemory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFreeMemory.Click
        Free_RAM()
    End Sub

    ''' <summary>
    ''' Copies the whole metadata sheet with the same select, copy twice and clear steps used for
    ''' the timing grids.
    ''' </summary>
    Private Sub CopyPSLFileMetaDataSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyPSLFileMetaDataSettingsToolStripMenuItem.Click
        frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).AddSelection(-1, 0, frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).RowCount, frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).ColumnCount)
        frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).ClipboardCopy(FarPoint.Win.Spread.ClipboardCopyOptions.All)
        frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).ClipboardCopy()
        frmPSLMetaDataMDI.fpPSLMetaData.Sheets(0).ClearSelection()
    End Sub

End Class
