' Drives a National Instruments graph of five scatter plots and five cursors from menu items and
' keys. Zoom and pan items set the graph's default interaction mode, and the mouse-up handler sets
' it back to None, so each chosen mode lasts for one mouse gesture. Cursor items either place a
' cursor at the middle of XAxis1's current range or hide it. A second set of items treats a
' cursor's X position as a row in the raw-data sheet, colours that cell with the matching plot's
' line colour and scrolls to it. Other items show or hide each plot, or put the graph or a whole
' data sheet on the clipboard.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Math
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports NationalInstruments
Imports Microsoft.VisualBasic.ApplicationServices

''' <summary>
''' Graph window whose menu reaches into the sheets of frmTimeLockExpGenMDI and
''' frmTimeLockQUARORIXDataMDI through their default instances, so those forms must be loaded before
''' their items are used.
''' </summary>
Public Class frmTimeLockGraphMDI

    Private Sub CopyLogicAnalyserToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyLogicAnalyserToClipboardToolStripMenuItem.Click
        ' Delegates to Copy_Graph so that the menu and any outside caller copy the graph the same
        ' way.
        Copy_Graph()
    End Sub

    ''' <summary>
    ''' Public so that other forms can copy the graph without going through this form's menu.
    ''' </summary>
    Public Sub Copy_Graph()
        nicButtonGraph.ToClipboard()
    End Sub

    Private Sub CopyExperimentDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyExperimentDataToolStripMenuItem.Click
        ' Selects a range sized by the sheet's current RowCount and ColumnCount so that the copy
        ' covers every filled row and column.
        frmTimeLockExpGenMDI.fpExpGen.Sheets(0).AddSelection(-1, 0, frmTimeLockExpGenMDI.fpExpGen.Sheets(0).RowCount, frmTimeLockExpGenMDI.fpExpGen.Sheets(0).ColumnCount)
        Call frmTimeLockExpGenMDI.fpExpGen.Sheets(0).ClipboardCopy(FarPoint.Win.Spread.ClipboardCopyOptions.All)
        Call frmTimeLockExpGenMDI.fpExpGen.Sheets(0).ClipboardCopy()
        ' Clears the selection again so the temporary highlight made for the copy is not left on
        ' the experiment sheet.
        frmTimeLockExpGenMDI.fpExpGen.Sheets(0).ClearSelection()
    End Sub

    Private Sub ExportLogicAnalyserPlotToImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportLogicAnalyserPlotToImageToolStripMenuItem.Click
        ' Takes the same select, copy and clear steps as the experiment copy, but on the first
        ' sheet of the raw-data grid.
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).AddSelection(-1, 0, frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).RowCount, frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ColumnCount)
        Call frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ClipboardCopy(FarPoint.Win.Spread.ClipboardCopyOptions.All)
        Call frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ClipboardCopy()
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).ClearSelection() 'clear temporary highlight
    End Sub

    Private Sub ZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomIn.Click
        ' The mode covers both axes; the "=" key instead picks a Y-only zoom.
        nicButtonGraph.InteractionModeDefault = GraphDefaultInteractionMode.ZoomXY
    End Sub

    Private Sub ZoomOutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomOutToolStripMenuItem.Click
        ' Steps back one zoom or pan at a time, unlike Zoom All, which returns to the full
        ' original view.
        nicButtonGraph.UndoZoomPan()
    End Sub

    Private Sub PanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanToolStripMenuItem.Click
        nicButtonGraph.InteractionModeDefault = GraphDefaultInteractionMode.PanX
    End Sub

    Private Sub UnPanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnPanToolStripMenuItem.Click
        ' Shares UndoZoomPan with Zoom Out, so this also undoes the latest zoom, not only the
        ' latest pan.
        nicButtonGraph.UndoZoomPan()
    End Sub

    Private Sub ZoomAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomAllToolStripMenuItem.Click
        ' Discards the whole zoom and pan history in one step.
        nicButtonGraph.ResetZoomPan()
    End Sub

    Private Sub DefaultInteractionModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultInteractionModeToolStripMenuItem.Click
        nicButtonGraph.InteractionModeDefault = GraphDefaultInteractionMode.None
    End Sub

    Private Sub nicButtonGraph_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles nicButtonGraph.KeyPress
        ' Keyboard shortcuts that mirror the menu: "=" zooms Y only, "-" undoes, "p" pans along X,
        ' "0" resets and "d" clears the mode.
        Select Case e.KeyChar
            Case "="c
                nicButtonGraph.InteractionModeDefault = GraphDefaultInteractionMode.ZoomY
            Case "-"c
                nicButtonGraph.UndoZoomPan()
            Case "p"c
                nicButtonGraph.InteractionModeDefault = GraphDefaultInteractionMode.PanX
            Case "0"c
                nicButtonGraph.ResetZoomPan()
            Case "d"c
                nicButtonGraph.InteractionModeDefault = GraphDefaultInteractionMode.None
            Case "h"c
                If curButton1.Visible = True Then
                End If
        End Select
    End Sub

    Private Sub Button1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1ToolStripMenuItem.Click
        Dim lngMaxXPosition As Long
        Dim lngMinXPosition As Long
        Dim lngMidXPosition As Long

        ' Reads the item's Checked state at click time: checked places and shows the cursor,
        ' unchecked only hides it and keeps its old position.
        If Button1ToolStripMenuItem.Checked = True Then
            ' Range bounds are Doubles and the locals are Long, so each bound is rounded to the
            ' nearest whole number, with halves going to the even neighbour.
            lngMaxXPosition = XAxis1.Range.Maximum
            lngMinXPosition = XAxis1.Range.Minimum
            ' The division gives a Double that is rounded again on assignment. For example, range
            ' 0 to 5 gives 2.5 and stores 2, while range 0 to 7 gives 3.5 and stores 4, so the
            ' cursor always starts on a whole sample.
            lngMidXPosition = lngMinXPosition + (lngMaxXPosition - lngMinXPosition) / 2
            ' Re-centres on the range as it is now, so after a zoom the cursor appears in the
            ' middle of the visible part.
            curButton1.XPosition = lngMidXPosition
            curButton1.Visible = True
        Else
            curButton1.Visible = False
        End If


    End Sub

    Private Sub Button2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2ToolStripMenuItem.Click
        Dim lngMaxXPosition As Long
        Dim lngMinXPosition As Long
        Dim lngMidXPosition As Long
        ' Same centring and rounding as cursor 1, applied to curButton2.
        If Button2ToolStripMenuItem.Checked = True Then
            lngMaxXPosition = XAxis1.Range.Maximum
            lngMinXPosition = XAxis1.Range.Minimum
            lngMidXPosition = lngMinXPosition + (lngMaxXPosition - lngMinXPosition) / 2
            curButton2.XPosition = lngMidXPosition
            curButton2.Visible = True
        Else
            curButton2.Visible = False
        End If
    End Sub

    Private Sub Button3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3ToolStripMenuItem.Click
        Dim lngMaxXPosition As Long
        Dim lngMinXPosition As Long
        Dim lngMidXPosition As Long
        ' Same centring and rounding as cursor 1, applied to curButton3.
        If Button3ToolStripMenuItem.Checked = True Then
            lngMaxXPosition = XAxis1.Range.Maximum
            lngMinXPosition = XAxis1.Range.Minimum
            lngMidXPosition = lngMinXPosition + (lngMaxXPosition - lngMinXPosition) / 2
            curButton3.XPosition = lngMidXPosition
            curButton3.Visible = True
        Else
            curButton3.Visible = False
        End If
    End Sub

    Private Sub Button4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4ToolStripMenuItem.Click
        Dim lngMaxXPosition As Long
        Dim lngMinXPosition As Long
        Dim lngMidXPosition As Long
        ' Same centring and rounding as cursor 1, applied to curButton4.
        If Button4ToolStripMenuItem.Checked = True Then
            lngMaxXPosition = XAxis1.Range.Maximum
            lngMinXPosition = XAxis1.Range.Minimum
            lngMidXPosition = lngMinXPosition + (lngMaxXPosition - lngMinXPosition) / 2
            curButton4.XPosition = lngMidXPosition
            curButton4.Visible = True
        Else
            curButton4.Visible = False
        End If
    End Sub

    Private Sub Button5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5ToolStripMenuItem.Click
        Dim lngMaxXPosition As Long
        Dim lngMinXPosition As Long
        Dim lngMidXPosition As Long
        ' Same centring and rounding as cursor 1, applied to curButton5.
        If Button5ToolStripMenuItem.Checked = True Then
            lngMaxXPosition = XAxis1.Range.Maximum
            lngMinXPosition = XAxis1.Range.Minimum
            lngMidXPosition = lngMinXPosition + (lngMaxXPosition - lngMinXPosition) / 2
            curButton5.XPosition = lngMidXPosition
            curButton5.Visible = True
        Else
            curButton5.Visible = False
        End If

    End Sub


    Private Sub nicButtonGraph_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nicButtonGraph.MouseUp
        ' Runs after every mouse release on the graph, so a zoom or pan mode must be chosen again
        ' before the next gesture.
        nicButtonGraph.InteractionModeDefault = GraphDefaultInteractionMode.None
    End Sub

    Private Sub Button1ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1ToolStripMenuItem1.Click
        ' The cursor's X position is used directly as the sheet row, so X values must line up with
        ' raw-data row numbers.
        lngHighlightDataSample = curButton1.XPosition
        ' The colour comes from the plot that matches this cursor, tying the highlighted cell to
        ' the trace the user was looking at.
        colHighlightedLineColor = ScatterPlot1.LineColor
        ' Cursor n maps to sheet column n + 2, so cursor 1 uses column 3 and cursor 5 uses column
        ' 7. Earlier highlights stay coloured, since nothing here resets them.
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(lngHighlightDataSample, 3).BackColor = colHighlightedLineColor 'Highlight raw QUARORIX data 
        ' Makes the cell active and then scrolls it into view, so the raw-data form shows the row
        ' even when it is far from the current scroll position.
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).SetActiveCell(lngHighlightDataSample, 3)
        frmTimeLockQUARORIXDataMDI.fpRawData.ShowActiveCell(lngHighlightDataSample, 3)
    End Sub

    Private Sub Button2ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2ToolStripMenuItem1.Click
        ' Same as cursor 1, but reads curButton2 and uses ScatterPlot2's colour on column 4.
        lngHighlightDataSample = curButton2.XPosition
        colHighlightedLineColor = ScatterPlot2.LineColor
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(lngHighlightDataSample, 4).BackColor = colHighlightedLineColor 'Highlight raw QUARORIX data 
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).SetActiveCell(lngHighlightDataSample, 4)
        frmTimeLockQUARORIXDataMDI.fpRawData.ShowActiveCell(lngHighlightDataSample, 4)
    End Sub

    Private Sub Button3ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3ToolStripMenuItem1.Click
        ' Same as cursor 1, but reads curButton3 and uses ScatterPlot3's colour on column 5.
        lngHighlightDataSample = curButton3.XPosition
        colHighlightedLineColor = ScatterPlot3.LineColor
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(lngHighlightDataSample, 5).BackColor = colHighlightedLineColor 'Highlight raw QUARORIX data 
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).SetActiveCell(lngHighlightDataSample, 5)
        frmTimeLockQUARORIXDataMDI.fpRawData.ShowActiveCell(lngHighlightDataSample, 5)
    End Sub

    Private Sub Button4ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4ToolStripMenuItem1.Click
        ' Same as cursor 1, but reads curButton4 and uses ScatterPlot4's colour on column 6.
        lngHighlightDataSample = curButton4.XPosition
        colHighlightedLineColor = ScatterPlot4.LineColor
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(lngHighlightDataSample, 6).BackColor = colHighlightedLineColor 'Highlight raw QUARORIX data 
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).SetActiveCell(lngHighlightDataSample, 6)
        frmTimeLockQUARORIXDataMDI.fpRawData.ShowActiveCell(lngHighlightDataSample, 6)
    End Sub

    Private Sub Button5ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5ToolStripMenuItem1.Click
        ' Same as cursor 1, but reads curButton5 and uses ScatterPlot5's colour on column 7.
        lngHighlightDataSample = curButton5.XPosition
        colHighlightedLineColor = ScatterPlot5.LineColor
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).Cells(lngHighlightDataSample, 7).BackColor = colHighlightedLineColor 'Highlight raw QUARORIX data 
        frmTimeLockQUARORIXDataMDI.fpRawData.Sheets(0).SetActiveCell(lngHighlightDataSample, 7)
        frmTimeLockQUARORIXDataMDI.fpRawData.ShowActiveCell(lngHighlightDataSample, 7)
    End Sub

    Private Sub Button1ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1ToolStripMenuItem2.Click
        ' Plot visibility follows the item's check state after the click, so the two stay in step
        ' as long as only this item changes the plot.
        If Button1ToolStripMenuItem2.CheckState = CheckState.Checked Then
            ScatterPlot1.Visible = True
        Else
            ScatterPlot1.Visible = False
        End If
    End Sub

    Private Sub Button2ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2ToolStripMenuItem2.Click
        ' Same rule as plot 1, applied to ScatterPlot2.
        If Button2ToolStripMenuItem2.CheckState = CheckState.Checked Then
            ScatterPlot2.Visible = True
        Else
            ScatterPlot2.Visible = False
        End If
    End Sub

    Private Sub Button3ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3ToolStripMenuItem2.Click
        ' Same rule as plot 1, applied to ScatterPlot3.
        If Button3ToolStripMenuItem2.CheckState = CheckState.Checked Then
            ScatterPlot3.Visible = True
        Else
            ScatterPlot3.Visible = False
        End If
    End Sub

    Private Sub Button4ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4ToolStripMenuItem2.Click
        ' Same rule as plot 1, applied to ScatterPlot4.
        If Button4ToolStripMenuItem2.CheckState = CheckState.Checked Then
            ScatterPlot4.Visible = True
        Else
            ScatterPlot4.Visible = False
        End If
    End Sub

    Private Sub Button5ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5ToolStripMenuItem2.Click
        ' Same rule as plot 1, applied to ScatterPlot5.
        If Button5ToolStripMenuItem2.CheckState = CheckState.Checked Then
            ScatterPlot5.Visible = True
        Else
            ScatterPlot5.Visible = False
        End If
    End Sub

    Private Sub HighlightDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighlightDataToolStripMenuItem.Click

    End Sub

    Private Sub nicButtonGraph_PlotDataChanged(sender As Object, e As XYPlotDataChangedEventArgs) Handles nicButtonGraph.PlotDataChanged

    End Sub
End Class
