' Plots the raw data sheet as five scatter plots and routes the parent window's menu and toolbar
' clicks to routines on the experiment, raw data and graph child forms. Graph_Data reads sheet
' columns 3 through 7 of the raw data grid into one pair of arrays and sends each column to its
' own scatter plot, moving the progress bar in steps of 20. The status label, progress bar and
' tmrHideProgressBar are shared between routines: Graph_Data and every failed export enable the
' timer, and its Tick handler puts the status bar back to its idle state. The timelock and graph
' commands go ahead only when both spreadsheets hold at least two rows.
Partial Public Class frmTimeLockMDI
    Inherits System.Windows.Forms.Form

#Region " Variable Declarations "

#End Region

#Region " Routines "

    ''' <summary>
    ''' Show graphs
    ''' </summary>
    Private Sub Graph_Data()

        ' Any failure in the block, such as a cell value that cannot be converted to Double, goes
        ' to the Catch, which restores the cursor and the status bar.
        Try

            ' Free RAM for use
            Free_RAM()

            ' Get cursor ready for action
            ShowWaitCursor()

            ' Update status bar
            lblStatusUpdate.Text = "Plotting button forces..."
            ' The plotting loops run on the UI thread, so the label is invalidated and DoEvents is
            ' called to repaint it before the work starts.
            lblStatusUpdate.Invalidate()
            Application.DoEvents()

            ' These starting sizes are not kept: the ReDim lines below replace both arrays without
            ' Preserve.
            Dim x(10000) As Double
            Dim y(10000) As Double

            Dim lRow As Integer

            ' Row count of the first sheet of the raw data grid sets the size of the point arrays.
            lRow = frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).RowCount
            ' The arrays get lRow + 1 elements (indices 0 to lRow), and the loops fill indices 1
            ' to lRow. For example, 3 rows give x = {0, 0, 1, 2} and y = {0, cell(0,3), cell(1,3),
            ' cell(2,3)}, so element 0 of each array stays zero.
            ReDim x(lRow)
            ReDim y(lRow)

            ' *************************** bu1
            ' read file
            For i As Integer = 0 To lRow - 1
                ' The x value is the zero-based row number, so each row's sample is plotted
                ' against its position in the sheet.
                x(i + 1) = i
                ' Value is assigned to a Double through implicit conversion. An empty cell becomes
                ' 0, and text that is not numeric throws, which is handled by the Catch.
                y(i + 1) = frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(i, 3).Value
            Next
            ' Column 3 goes to ScatterPlot1. The same arrays are reused for the next four plots,
            ' with x rewritten to the same values and y overwritten from the next column.
            frmTimeLockGraphMDI.ScatterPlot1.PlotXY(x, y)
            MainProgressBar(20, 100)

            ' *************************** bu2
            ' read file
            lRow = frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).RowCount
            ' Columns 4 to 7 repeat the same fill into the existing arrays. The row count is read
            ' again, but the arrays are not resized.
            For i As Integer = 0 To lRow - 1
                x(i + 1) = i
                y(i + 1) = frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(i, 4).Value
            Next
            frmTimeLockGraphMDI.ScatterPlot2.PlotXY(x, y)
            MainProgressBar(40, 100)

            ' *************************** bu3
            ' read file
            lRow = frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).RowCount
            For i As Integer = 0 To lRow - 1
                x(i + 1) = i
                y(i + 1) = frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(i, 5).Value
            Next
            frmTimeLockGraphMDI.ScatterPlot3.PlotXY(x, y)
            MainProgressBar(60, 100)

            ' *************************** bu4
            ' read file
            lRow = frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).RowCount
            For i As Integer = 0 To lRow - 1
                x(i + 1) = i
                y(i + 1) = frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(i, 6).Value
            Next
            frmTimeLockGraphMDI.ScatterPlot4.PlotXY(x, y)
            MainProgressBar(80, 100)

            ' *************************** bu5
            ' read file
            lRow = frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).RowCount
            For i As Integer = 0 To lRow - 1
                x(i + 1) = i
                y(i + 1) = frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(i, 7).Value
            Next
            frmTimeLockGraphMDI.ScatterPlot5.PlotXY(x, y)
            MainProgressBar(100, 100)

            ' Update progress bar
            prgProgressBar.Value = 100
            prgProgressBar.Invalidate()
            Application.DoEvents()

            ' Hide progress bar after 1 second
            tmrHideProgressBar.Enabled = True

            ' Finish
            ShowCursor()

        Catch ex As Exception

            ' The caption and the OKCancel buttons are shown, but the result is not read. The
            ' message includes the exception text and stack trace.
            MessageBox.Show("Cannot graph PSL file. File may be be corrupt, not the correct version for this software or locked. Please try another file." & vbNewLine & _
            vbNewLine & "Error message:" & vbNewLine & vbNewLine & ex.Message + vbNewLine + vbNewLine + ex.StackTrace + "", "Timelock Experiment Data to QUARORIX Log File", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)

            ' This puts the UI back to idle right away. Enabling the timer after this resets the
            ' same controls again when it ticks.
            ShowCursor()
            lblStatusUpdate.Text = "Ready"
            lblStatusUpdate.Invalidate()
            prgProgressBar.Value = 0
            prgProgressBar.Invalidate()

            ' Hide progress bar after 1 second
            tmrHideProgressBar.Enabled = True

        End Try


    End Sub

#End Region

#Region " General sub routines "

    ''' <summary>
    ''' Hide the progress bar and reset the status bar.
    ''' </summary>
    Private Sub tmrHideProgressBar_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrHideProgressBar.Tick

        ' Stop timer
        tmrHideProgressBar.Enabled = False

        ' Reset status bar
        prgProgressBar.Value = 0
        ' The Tick handler clears the status bar after a graph run or a failed export.
        prgProgressBar.Invalidate()

        ' The RAM/CPU label is reset to its placeholder text here, even though nothing in this
        ' class writes it.
        lblRAMCPU.Text = "RAM: - / CPU: -"
        lblRAMCPU.Invalidate()

        lblStatusUpdate.Text = "Ready"
        lblStatusUpdate.Invalidate()
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Opening the CSV file is handed to the experiment child form. The toolbar button further down
    ''' does the same.
    ''' </summary>
    Private Sub OpenToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click

        frmTimeLockExpGenMDI.Open_CSV_File()

    End Sub

    ''' <summary>
    ''' Opening the PSL file is handed to the raw data child form. ToolStripButtonOpenPSLFile does
    ''' the same.
    ''' </summary>
    Private Sub OpenPSURPLFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenPSURPLFileToolStripMenuItem.Click

        frmTimeLockQUARORIXDataMDI.Open_PSL_File()

    End Sub

    Private Sub ToolStripButtonTimeLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonTimeLock.Click

        ' Or (not OrElse) evaluates both row counts. Fewer than two rows in either sheet counts as
        ' "not loaded", so a sheet with only one row is refused as well.
        If (frmTimeLockExpGenMDI.fpExpGen.Sheets(0).RowCount < 2 Or frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).RowCount < 2) Then

            MessageBox.Show("Please ensure you load both an Experiment Data file (CSV) and a Pressure Sensitive Log file (PSL) before you try to timelock the data.", "Timelock Experiment Data to QUARORIX Log File", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk)

        Else

            ' Call sub routine to timelock the data
            TimelockData()

        End If

    End Sub

    ''' <summary>
    ''' Only the row counts are checked before plotting. Whether TimelockData has already run is not
    ''' checked, and Graph_Data reads only the raw data sheet.
    ''' </summary>
    Private Sub ToolStripGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripGraph.Click

        ' Check Exp file
        ' Check Psl file
        If (frmTimeLockExpGenMDI.fpExpGen.Sheets(0).RowCount < 2 Or frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).RowCount < 2) Then

            MessageBox.Show("Please ensure you load both an Experiment Data file (CSV) and a Pressure Sensitive Log file (PSL) and timelock them before you try to graph the data.", "Timelock Experiment Data to QUARORIX Log File", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk)

            Exit Sub

        End If


        ' Otherwise call Graph Data sub routine
        Graph_Data()

    End Sub

    ''' <summary>
    ''' Copy and export commands call routines that belong to the child forms holding the data.
    ''' </summary>
    Private Sub CopyExperimentDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyExperimentDataToolStripMenuItem.Click

        frmTimeLockExpGenMDI.Copy_ExpGen_Data()

    End Sub

    Private Sub CopyGraphToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyGraphToolStripMenuItem.Click

        frmTimeLockGraphMDI.Copy_Graph()

    End Sub

    Private Sub CopyQUARORIXLogTimelockedDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyQUARORIXLogTimelockedDataToolStripMenuItem.Click

        frmTimeLockExpGenMDI.Copy_QUARORIX_Data()

    End Sub

    Private Sub ExportExperimentSpreadsheetToTABToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportExperimentSpreadsheetToTABToolStripMenuItem.Click

        frmTimeLockExpGenMDI.ExportExperimentSpreadsheetToTabFile()

    End Sub

    Private Sub ExportToCSVFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToCSVFileToolStripMenuItem.Click

        ' This menu item exports the raw data spreadsheet through the child form's tab-file
        ' routine.
        frmTimeLockQUARORIXDataMDI.ExportQUARORIXSpreadsheetToTabFile()

    End Sub

    ''' <summary>
    ''' This menu path uses the same row-count check and the same TimelockData call as the toolbar
    ''' button.
    ''' </summary>
    Private Sub TimelockExperimentDataToQUARORIXLogFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimelockExperimentDataToQUARORIXLogFileToolStripMenuItem.Click

        If (frmTimeLockExpGenMDI.fpExpGen.Sheets(0).RowCount < 2 Or frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).RowCount < 2) Then

            MessageBox.Show("Please ensure you load both an Experiment Data file (CSV) and a Pressure Sensitive Log file (PSL) before you try to timelock the data.", "Timelock Experiment Data to QUARORIX Log File", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk)

        Else

            ' Call sub routine to timelock the data
            TimelockData()

        End If
    End Sub

    ''' <summary>
    ''' This menu path uses the same check and the same Graph_Data call as ToolStripGraph.
    ''' </summary>
    Private Sub ButtonForceActivityPlottedAgainstQUARORIXLogSampleNumberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonForceActivityPlottedAgainstQUARORIXLogSampleNumberToolStripMenuItem.Click

        ' Check Exp file
        ' Check Psl file
        If (frmTimeLockExpGenMDI.fpExpGen.Sheets(0).RowCount < 2 Or frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).RowCount < 2) Then

            MessageBox.Show("Please ensure you load both an Experiment Data file (CSV) and a Pressure Sensitive Log file (PSL) and timelock them before you try to graph the data.", "Timelock Experiment Data to QUARORIX Log File", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk)

            Exit Sub

        End If


        ' Otherwise call Graph Data sub routine
        Graph_Data()

    End Sub

    Private Sub ExportToExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToExcelToolStripMenuItem.Click

        Try

            ' The filter limits the dialog to .xlsx, which matches the UseOOXMLFormat flag passed
            ' to SaveExcel.
            Dim fd As SaveFileDialog = New SaveFileDialog()

            fd.Filter = "Excel File (.xlsx)|*.xlsx"

            If fd.ShowDialog() = DialogResult.OK Then

                Dim myStream As System.IO.Stream
                ' OpenFile opens the path the user chose for writing, creating the file or
                ' overwriting it.
                myStream = fd.OpenFile()

                ' The raw data grid is written straight to the stream. NoFormulas is among the
                ' combined flags, along with filtered and as-viewed saving in OOXML format.
                frmTimeLockQUARORIXDataMDI.fpRawData.SaveExcel(myStream, FarPoint.Excel.ExcelSaveFlags.NoFormulas _
                                              Or FarPoint.Excel.ExcelSaveFlags.SaveAsFiltered _
                                              Or FarPoint.Excel.ExcelSaveFlags.SaveAsViewed _
                                              Or FarPoint.Excel.ExcelSaveFlags.UseOOXMLFormat _
                                              )
                myStream.Close()

            End If

            fd.Dispose()

        Catch ex As Exception

            MessageBox.Show("Cannot export. File may be be locked, corrupt or not the correct version for this software. Please try another file." & vbNewLine & _
            vbNewLine & "Error message:" & vbNewLine & vbNewLine & ex.Message + vbNewLine + vbNewLine + ex.StackTrace + "", "Timelock Experiment Data to QUARORIX Log File", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)

            ' The status bar is reset and the hide timer is armed, so a failed export leaves the
            ' UI in the same state as a failed graph run.
            ShowCursor()
            lblStatusUpdate.Text = "Ready"
            lblStatusUpdate.Invalidate()
            prgProgressBar.Value = 0
            prgProgressBar.Invalidate()

            ' Hide progress bar after 1 second
            tmrHideProgressBar.Enabled = True

        End Try

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' This handler does the same as ExportToExcelToolStripMenuItem_Click, but saves the experiment
    ''' grid (fpExpGen) instead.
    ''' </summary>
    Private Sub ExportExperimentSpreadsheetToExcelFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportExperimentSpreadsheetToExcelFileToolStripMenuItem.Click

        Try

            Dim fd As SaveFileDialog = New SaveFileDialog()

            fd.Filter = "Excel File (.xlsx)|*.xlsx"

            If fd.ShowDialog() = DialogResult.OK Then

                Dim myStream As System.IO.Stream
                myStream = fd.OpenFile()

                frmTimeLockExpGenMDI.fpExpGen.SaveExcel(myStream, FarPoint.Excel.ExcelSaveFlags.NoFormulas _
                                              Or FarPoint.Excel.ExcelSaveFlags.SaveAsFiltered _
                                              Or FarPoint.Excel.ExcelSaveFlags.SaveAsViewed _
                                              Or FarPoint.Excel.ExcelSaveFlags.UseOOXMLFormat _
                                              )
                myStream.Close()

            End If

            fd.Dispose()

        Catch ex As Exception

            MessageBox.Show("Cannot export. File may be be locked, corrupt or not the correct version for this software. Please try another file." & vbNewLine & _
            vbNewLine & "Error message:" & vbNewLine & vbNewLine & ex.Message + vbNewLine + vbNewLine + ex.StackTrace + "", "Timelock Experiment Data to QUARORIX Log File", MessageBoxButtons.OKCancel, MessageBoxIcon.Error)

            ShowCursor()
            lblStatusUpdate.Text = "Ready"
            lblStatusUpdate.Invalidate()
            prgProgressBar.Value = 0
            prgProgressBar.Invalidate()

            ' Hide progress bar after 1 second
            tmrHideProgressBar.Enabled = True

        End Try

    End Sub

    Private Sub ToolStripButtonOpenPSLFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonOpenPSLFile.Click

        frmTimeLockQUARORIXDataMDI.Open_PSL_File()

    End Sub

    ''' <summary>
    ''' MdiParent is set before Show so the three forms open inside this window rather than as
    ''' top-level windows.
    ''' </summary>
    Private Sub DefaultPositonsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultPositonsToolStripMenuItem.Click

        ' Set the child forms parent to be the mdi parent
        frmTimeLockQUARORIXDataMDI.MdiParent = Me
        frmTimeLockExpGenMDI.MdiParent = Me
        frmTimeLockGraphMDI.MdiParent = Me

        ' Set to normal (not maximised)
        frmTimeLockGraphMDI.WindowState = FormWindowState.Normal
        ' Each child is set back to Normal before tiling, because a maximised child would take up
        ' the whole client area instead of its own tile.
        frmTimeLockQUARORIXDataMDI.WindowState = FormWindowState.Normal
        frmTimeLockExpGenMDI.WindowState = FormWindowState.Normal

        ' Show the child form
        frmTimeLockGraphMDI.Show()
        frmTimeLockQUARORIXDataMDI.Show()
        frmTimeLockExpGenMDI.Show()

        ' Line them up.
        Me.LayoutMdi(MdiLayout.TileHorizontal)

    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click
        'Close all child forms of the parent.
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrangeIconsToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub ToolStripButtonOpenExperimentFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonOpenExperimentFile.Click

        frmTimeLockExpGenMDI.Open_CSV_File()

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' ShowDialog opens the About form modally and blocks the parent until it is closed.
        frmAbout.ShowDialog()
    End Sub

#End Region

End Class
